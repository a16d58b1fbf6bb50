Public Class CTeachPoint
    Private m_Xaxis As Double
    Private m_XaxisRel As Double
    Private m_Yaxis As Double
    Private m_YaxisRel As Double
    Private m_Zaxis As Double
    Private m_ZaxisRel As Double
    Private m_TeachingPointDesignation As String
    Private Const TAG_TEACHPOINT As String = "TPt"
    Private Const TAG_DESIGNATION As String = "Dgt"
    Private Const TAG_X As String = "X"
    Private Const TAG_Y As String = "Y"
    Private Const TAG_Z As String = "Z"
    Private Const DECIMALPRECISION As Short = 2
    Public Property Xaxis() As Double
        Get
            Return m_Xaxis
        End Get
        Set(ByVal Value As Double)
            m_Xaxis = Math.Round(Value, DECIMALPRECISION)
        End Set
    End Property
    Public Property XaxisRel() As Double
        Get
            Return m_XaxisRel
        End Get
        Set(ByVal Value As Double)
            m_XaxisRel = Math.Round(Value, DECIMALPRECISION)
        End Set
    End Property
    Public Property Yaxis() As Double
        Get
            Return m_Yaxis
        End Get
        Set(ByVal Value As Double)
            m_Yaxis = Math.Round(Value, DECIMALPRECISION)
        End Set
    End Property
    Public Property YaxisRel() As Double
        Get
            Return m_YaxisRel
        End Get
        Set(ByVal Value As Double)
            m_YaxisRel = Math.Round(Value, DECIMALPRECISION)
        End Set
    End Property
    Public Property Zaxis() As Double
        Get
            Return m_Zaxis
        End Get
        Set(ByVal Value As Double)
            m_Zaxis = Math.Round(Value, DECIMALPRECISION)
        End Set
    End Property
    Public Property ZaxisRel() As Double
        Get
            Return m_ZaxisRel
        End Get
        Set(ByVal Value As Double)
            m_ZaxisRel = Math.Round(Value, DECIMALPRECISION)
        End Set
    End Property
    Public Property Designation() As String
        Get
            Return m_TeachingPointDesignation
        End Get
        Set(ByVal Value As String)
            m_TeachingPointDesignation = Value
        End Set
    End Property
    Public Sub CopyTo(ByRef AnotherTeachingPoint As CTeachPoint)
        AnotherTeachingPoint.Designation = Designation
        AnotherTeachingPoint.Xaxis = Xaxis
        AnotherTeachingPoint.XaxisRel = XaxisRel
        AnotherTeachingPoint.Yaxis = Yaxis
        AnotherTeachingPoint.YaxisRel = YaxisRel
        AnotherTeachingPoint.Zaxis = Zaxis
        AnotherTeachingPoint.ZaxisRel = ZaxisRel
    End Sub
    Public Sub Save(ByRef aPersistObject As MileVia.[Shared].GeneralInterfaces.IGPersistObject)
        aPersistObject.BeginObjectSave(TAG_TEACHPOINT)
        aPersistObject.SaveStringField(TAG_DESIGNATION, m_TeachingPointDesignation)
        aPersistObject.SaveDoubleField(TAG_X, m_XaxisRel)
        aPersistObject.SaveDoubleField(TAG_Y, m_YaxisRel)
        aPersistObject.SaveDoubleField(TAG_Z, m_ZaxisRel)
        aPersistObject.EndObjectSave(TAG_TEACHPOINT)
    End Sub
    Public Sub Load(ByRef aPersistObject As MileVia.[Shared].GeneralInterfaces.IGPersistObject)
        aPersistObject.BeginObjectLoad(TAG_TEACHPOINT, False)
        m_TeachingPointDesignation = aPersistObject.LoadStringField(TAG_DESIGNATION)
        XaxisRel = aPersistObject.LoadDoubleField(TAG_X)
        YaxisRel = aPersistObject.LoadDoubleField(TAG_Y)
        ZaxisRel = aPersistObject.LoadDoubleField(TAG_Z)
        aPersistObject.EndObjectLoad(TAG_TEACHPOINT)
    End Sub
End Class
