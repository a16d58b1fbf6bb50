''' <summary>
''' Runs one CDeviceControl through its whole life: startup with a calibration, lookups by
''' designation and by instruction, a failing execute, then reset, abort and shutdown, which leaves
''' SetupCalibration as Nothing again.
''' </summary>
Public Class DeviceControlTests

    <Fact>
    Public Sub StartupLookupExecuteResetAbortShutdown()
        Dim calib As New CSetupCalibration
        Dim device As New CDeviceControl With {.Designation = "MaestroHOC"}
        device.Startup(calib)
        Assert.Same(calib, device.SetupCalibration)
        Assert.Same(device, device.LookupDeviceControlWithDesignation("MaestroHOC"))
        Assert.Null(device.LookupDeviceControlWithDesignation("Gantry"))
        Assert.False(device.IsExtendedSupportedInstruction(Nothing))
        Assert.Null(device.LookupDirectlySupportedInstruction("Move"))

        Dim raised = Assert.ThrowsAny(Of Exception)(Sub() device.ExecuteInstruction(Nothing, 1, Nothing))
        Assert.Equal("MaestroHOC - Unrecognized Instruction", raised.Message)
        ' The same failure is raised a second time so Err.Number can be read inside the Catch,
        ' where the test expects -3501.
        Try
            device.ExecuteInstruction(Nothing, 1, Nothing)
        Catch
            Assert.Equal(-3501, Err.Number)
        End Try

        device.Reset()
        Assert.Null(device.Abort())
        device.Shutdown()
        Assert.Null(device.SetupCalibration)
    End Sub
End Class
