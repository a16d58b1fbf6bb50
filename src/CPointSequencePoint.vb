Imports MileVia.Shared.GeneralInterfaces

''' <summary>
''' Class to store choreography point information
''' </summary>
Public Class CPointSequencePoint

    'Member variables for the new choreography point
    Private m_sngX As Single
    ''' <summary>
    ''' XRel, YRel and ZRel are carried by CopyTo but are neither written by Save nor read by
    ''' Load. A point that is constructed and then loaded therefore has them at 0.
    ''' </summary>
    Private m_sngXRel As Single
    Private m_sngY As Single
    Private m_sngYRel As Single
    Private m_sngZ As Single
    Private m_sngZRel As Single
    Private m_sngSpeed As Single

    'XML tags for recording/playback
    Const TAG_X As String = "X"
    ''' <summary>
    ''' These field names are the keys Load reads back. Save and Load must use the same set, and
    ''' renaming one stops stored points from loading.
    ''' </summary>
    Const TAG_Y As String = "Y"
    Const TAG_Z As String = "Z"
    Const TAG_SPEED As String = "SPD"

#Region "Initialisation"
    ''' <summary>
    ''' Initialises the class.
    ''' </summary>
    Private Sub ClassInitialize()

        'Initialise the member variables
        m_sngX = 0.0
        m_sngXRel = 0.0
        m_sngY = 0.0
        m_sngYRel = 0.0
        m_sngZ = 0.0
        m_sngZRel = 0.0
        m_sngSpeed = 0.0

    End Sub
    ''' <summary>
    ''' Default constructor.
    ''' </summary>
    Public Sub New()

        'Initialise the class
        Call ClassInitialize()

    End Sub

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Gets or sets the absolute X co-ordinate of the choreograph point.
    ''' </summary>
    Public Property X() As Single
        Get
            X = m_sngX
        End Get
        Set(ByVal Value As Single)
            'Set the value
            m_sngX = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the relative X co-ordinate of the choreograph point.
    ''' </summary>
    Public Property XRel() As Single
        Get
            XRel = m_sngXRel
        End Get
        Set(ByVal Value As Single)
            'Set the value
            m_sngXRel = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the absolute Y co-ordinate of the choreograph point.
    ''' </summary>
    Public Property Y() As Single
        Get
            Y = m_sngY
        End Get
        Set(ByVal Value As Single)
            'Set the value
            m_sngY = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the relative Y co-ordinate of the choreograph point.
    ''' </summary>
    Public Property YRel() As Single
        Get
            YRel = m_sngYRel
        End Get
        Set(ByVal Value As Single)
            'Set the value
            m_sngYRel = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the absolute ZUp co-ordinate of the choreograph point.
    ''' </summary>
    Public Property Z() As Single
        Get
            Z = m_sngZ
        End Get
        Set(ByVal Value As Single)
            'Set the value
            m_sngZ = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the relative Z Up co-ordinate of the choreograph point.
    ''' </summary>
    Public Property ZRel() As Single
        Get
            ZRel = m_sngZRel
        End Get
        Set(ByVal Value As Single)
            'Set the value
            m_sngZRel = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the speed of movement to the choreograph point.
    ''' </summary>
    Public Property Speed() As Single
        Get
            Speed = m_sngSpeed
        End Get
        Set(ByVal Value As Single)
            'Set the value
            m_sngSpeed = Value
        End Set
    End Property

#End Region

#Region "XML Functions"

    ''' <summary>
    ''' Saves the current choreography point to an XML node.
    ''' </summary>
    Public Sub Save(ByRef aPersistObject As IGPersistObject)

        'Save the axis positions for the choreograph point
        aPersistObject.SaveSingleField(TAG_X, m_sngX)
        ' Only the absolute coordinates and the speed are saved, and Load reads back the same
        ' four fields.
        aPersistObject.SaveSingleField(TAG_Y, m_sngY)
        aPersistObject.SaveSingleField(TAG_Z, m_sngZ)
        aPersistObject.SaveSingleField(TAG_SPEED, m_sngSpeed)

    End Sub
    ''' <summary>
    ''' Loads a choreography point from an XML node.
    ''' </summary>
    Public Sub Load(ByRef aPersistObject As IGPersistObject)

        'Load the axis positions for the choreograph point
        m_sngX = aPersistObject.LoadSingleField(TAG_X)
        ' The relative values are left as they were, so a newly constructed point keeps them
        ' at 0.
        m_sngY = aPersistObject.LoadSingleField(TAG_Y)
        m_sngZ = aPersistObject.LoadSingleField(TAG_Z)
        m_sngSpeed = aPersistObject.LoadSingleField(TAG_SPEED)

    End Sub

#End Region

    ''' <summary>
    ''' Sets both the physical location and speed for the choreography point.
    ''' </summary>
    Public Sub SetLocationAndSpeed(ByRef sngX As Single, ByRef sngY As Single, _
                                   ByRef sngZ As Single, ByRef sngSpeed As Single)

        ' Only the absolute positions and the speed are set, and the relative values are left
        ' untouched. The ByRef arguments are never assigned, so callers can pass literals, as
        ' CreateDefaultChoreograph does.
        Me.X = sngX
        Me.Y = sngY
        Me.Z = sngZ
        Me.Speed = sngSpeed

    End Sub
    ''' <summary>
    ''' Copies one choreography point to another.
    ''' </summary>
    Public Sub CopyTo(ByRef AnotherPointSequencePoint As CPointSequencePoint)

        ' All seven fields are copied, including the relative values that Save leaves out.
        ' Whatever the target held before is overwritten.
        AnotherPointSequencePoint.Speed = Me.Speed
        AnotherPointSequencePoint.X = Me.X
        AnotherPointSequencePoint.XRel = Me.XRel
        AnotherPointSequencePoint.Y = Me.Y
        AnotherPointSequencePoint.YRel = Me.YRel
        AnotherPointSequencePoint.Z = Me.Z
        AnotherPointSequencePoint.ZRel = Me.ZRel

    End Sub

End Class
