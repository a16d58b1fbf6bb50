' Stand-in for the gantry controller of the controller program (a device). No port is opened:
' connecting records the connection, and the gantry is moved by setting its position, which stays
' within the limits it is given.
Namespace MileVia.Maestro.SysController.SysControllerInterfaces
    Public Interface IGantryMover
        Sub SetPositionMaxXYZ(ByVal sngX As Single, ByVal sngY As Single, ByVal sngZ As Single, ByVal blnX As Boolean, ByVal blnY As Boolean, ByVal blnZ As Boolean)
        Sub SetPositionMinXYZ(ByVal sngX As Single, ByVal sngY As Single, ByVal sngZ As Single, ByVal blnX As Boolean, ByVal blnY As Boolean, ByVal blnZ As Boolean)
    End Interface
End Namespace

Namespace MileVia.Maestro.SysController.SystemController

    Public Class CSysController
        Implements SysControllerInterfaces.IGantryMover

        Private ReadOnly m_sngPosition(2) As Single
        Private ReadOnly m_sngMax() As Single = {Single.MaxValue, Single.MaxValue, Single.MaxValue}
        Private ReadOnly m_sngMin() As Single = {Single.MinValue, Single.MinValue, Single.MinValue}

        Public ReadOnly Property ConnectionMode As Short
        Public ReadOnly Property Port As String
        Public ReadOnly Property IsConnected As Boolean

        Public Sub SetConnectionMode(ByVal nMode As Short)
            _ConnectionMode = nMode
        End Sub

        ''' <summary>
        ''' The last two arguments are passed as 0 by the teaching screen. A port must be named.
        ''' </summary>
        Public Sub Connect(ByVal strPort As String, ByVal lBaudRate As Integer, ByVal nOption1 As Integer, ByVal nOption2 As Integer)
            If String.IsNullOrEmpty(strPort) Then Throw New ArgumentException("no COM port is set")
            _Port = strPort
            _IsConnected = True
        End Sub

        Public Sub ConnectUsingUSB()
            _Port = "USB"
            _IsConnected = True
        End Sub

        ''' <summary>
        ''' Position on axis 0 (X), 1 (Y) or 2 (Z).
        ''' </summary>
        Public ReadOnly Property Position(ByVal nAxis As Integer) As Single
            Get
                Return m_sngPosition(nAxis)
            End Get
        End Property

        Public ReadOnly Property PositionMax(ByVal nAxis As Integer) As Single
            Get
                Return m_sngMax(nAxis)
            End Get
        End Property

        Public ReadOnly Property PositionMin(ByVal nAxis As Integer) As Single
            Get
                Return m_sngMin(nAxis)
            End Get
        End Property

        Public Sub MoveTo(ByVal sngX As Single, ByVal sngY As Single, ByVal sngZ As Single)
            Dim target() As Single = {sngX, sngY, sngZ}
            For nAxis As Integer = 0 To 2
                m_sngPosition(nAxis) = Math.Max(m_sngMin(nAxis), Math.Min(m_sngMax(nAxis), target(nAxis)))
            Next
        End Sub

        Private Shared Sub SetFlagged(ByVal limits() As Single, ByVal values() As Single, ByVal flags() As Boolean)
            For nAxis As Integer = 0 To 2
                If flags(nAxis) Then limits(nAxis) = values(nAxis)
            Next
        End Sub

        Public Sub SetPositionMaxXYZ(ByVal sngX As Single, ByVal sngY As Single, ByVal sngZ As Single, ByVal blnX As Boolean, ByVal blnY As Boolean, ByVal blnZ As Boolean) Implements SysControllerInterfaces.IGantryMover.SetPositionMaxXYZ
            SetFlagged(m_sngMax, {sngX, sngY, sngZ}, {blnX, blnY, blnZ})
        End Sub

        Public Sub SetPositionMinXYZ(ByVal sngX As Single, ByVal sngY As Single, ByVal sngZ As Single, ByVal blnX As Boolean, ByVal blnY As Boolean, ByVal blnZ As Boolean) Implements SysControllerInterfaces.IGantryMover.SetPositionMinXYZ
            SetFlagged(m_sngMin, {sngX, sngY, sngZ}, {blnX, blnY, blnZ})
        End Sub
    End Class

End Namespace
