Imports MileVia.Shared.GeneralInterfaces

''' <summary>
''' One calibration entry for a deck location: a teach point and the direction plates are pushed
''' on it. The designation is held on the teach point, not here.
''' </summary>
Public Class CDeckElement

    Private m_LocationTeaching As CTeachPoint
    Private m_ePushDirection As enumPlatePushDirections
    Private Const TAG_DECKELEMENT As String = "DEle"
    Private Const TAG_PUSHDIRECTION As String = "PDir"

    Private Sub ClassInitialize()
        m_LocationTeaching = New CTeachPoint
    End Sub

    Public Sub New()
        Call ClassInitialize()
    End Sub

    Public Property Designation() As String
        Get
            Designation = m_LocationTeaching.Designation
        End Get
        Set(ByVal Value As String)
            m_LocationTeaching.Designation = Value
        End Set
    End Property

    Public Property TeachPoint() As CTeachPoint
        Get
            TeachPoint = m_LocationTeaching
        End Get
        Set(ByVal Value As CTeachPoint)
            m_LocationTeaching = Value
        End Set
    End Property

    Public Property PushDirection() As enumPlatePushDirections
        Get
            PushDirection = m_ePushDirection
        End Get
        Set(ByVal Value As enumPlatePushDirections)
            m_ePushDirection = Value
        End Set
    End Property

    ''' <summary>
    ''' Entries are ordered by designation text, so A0 to A5 come before B0. Equal designations
    ''' return False. CDeckSetupCalib.AddDeckElement uses this to keep its list sorted.
    ''' </summary>
    Public Function IsGreater(ByRef objDeckElement As CDeckElement) As Boolean
        IsGreater = Designation > objDeckElement.Designation
    End Function

    ''' <summary>
    ''' The teach point is copied field by field into the target's own teach point, so the target
    ''' must already have one.
    ''' </summary>
    Public Sub CopyTo(ByRef AnotherDeckElement As CDeckElement)
        AnotherDeckElement.PushDirection = Me.PushDirection
        Me.TeachPoint.CopyTo(AnotherDeckElement.TeachPoint)
    End Sub

    ''' <summary>
    ''' The field order (push direction, teach point) must stay in step with Load.
    ''' </summary>
    Public Sub Save(ByRef aPersistObject As IGPersistObject)
        aPersistObject.BeginObjectSave(TAG_DECKELEMENT)
        aPersistObject.SaveIntegerField(TAG_PUSHDIRECTION, m_ePushDirection)
        m_LocationTeaching.Save(aPersistObject)
        aPersistObject.EndObjectSave(TAG_DECKELEMENT)
    End Sub

    Public Sub Load(ByRef aPersistObject As IGPersistObject)
        aPersistObject.BeginObjectLoad(TAG_DECKELEMENT, False)
        m_ePushDirection = aPersistObject.LoadIntegerField(TAG_PUSHDIRECTION)
        m_LocationTeaching.Load(aPersistObject)
        aPersistObject.EndObjectLoad(TAG_DECKELEMENT)
    End Sub

End Class
