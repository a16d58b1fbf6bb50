' Stand-ins for the other device components' calibrations (gantry, main array, Z-8, gripper) and the
' gantry's device control: the values the teaching component reads and writes.
Imports MileVia.Shared.DCCInterfaces

Namespace MileVia.Maestro.DCC.GantryDCC

    Public Class CAxisCalib
        Public Property MaxAbsoluteInMM As Single
        Public Property MinAbsoluteInMM As Single
        Public Property MaxSpeedInMMperSec As Single
    End Class

    Public Class CSetupCalibration
        Public ReadOnly Property XAxisCalib As New CAxisCalib
        Public ReadOnly Property YAxisCalib As New CAxisCalib
        Public ReadOnly Property ZAxisCalib As New CAxisCalib
        Public Property RefLocX As Single
        Public Property RefLocY As Single
        Public Property RefLocZ As Single
    End Class

    Public Class CDeviceControl
        Public Property TheActiveSpeed As Short
    End Class

End Namespace

Namespace MileVia.Maestro.DCC.MainArrayDCC
    Public Class CSetupCalibration
        Public Property platformType As enumPlatformTypes
        Public Property UsesUSB As Boolean
        Public Property LVH384TipLength As Single
        Public Property LVH96TipLength As Single
        Public Property HVH96TipLength As Single
    End Class
End Namespace

Namespace MileVia.Maestro.DCC.Z8DCC
    Public Class CSetupCalibration
        Public Property TipLength As Single
    End Class
End Namespace

Namespace MileVia.Maestro.DCC.GripperDCC
    Public Class CSetupCalibration
    End Class
End Namespace
