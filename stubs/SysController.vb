' Stand-in for the gantry controller of the controller program (a device): no port is opened.
Namespace MileVia.Maestro.SysController.SystemController
    Public Class CSysController
    End Class
End Namespace
