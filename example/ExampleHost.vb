Imports MileVia.Maestro.DeckArrangement
Imports MileVia.Maestro.SysController.SystemController

''' <summary>
''' Example host: does, in order, what the instrument's controller program does to open the
''' teaching screen. Start: HOCExample.exe [calibration file], default MaestroHOC.xml.
''' </summary>
Public Module ExampleHost

    Public Const INSTRUMENT As String = "Sciclone"
    Public ReadOnly HeadArrayNames As String() = {"HVH-96 Disposable Tips", "LVH-96 Disposable Tips", "LVH-384 Disposable Tips",
                                                  "LVH-96 Cannula", "LVH-384 Cannula"}
    ''' <summary>
    ''' The devices configured on this instrument, each taught through its own head elements.
    ''' </summary>
    Public ReadOnly Devices As String() = {"MainArray", "Z-8", "L1-BulkReagent", "Left-Gripper", "Right-Gripper"}
    Public Const FIRST_REFERENCE As String = "A1"

    ''' <summary>
    ''' The deck: MainArray on most locations, the Z-8 on D0 and a bulk station on D5 (taught
    ''' through their Lower positions), a barcode reader on A5 that is not configured, and rows A
    ''' and B of columns 1 to 4 allowed as reference.
    ''' </summary>
    Public Function CreateDeckArrangement() As CDeckArrangement
        Dim deck As New CDeckArrangement
        For Each strRow As String In {"A", "B", "C", "D"}
            For nColumn As Integer = 0 To 5
                Dim strLocation As String = strRow & nColumn
                deck.SetLocation(strLocation, "MainArray", "", (strRow = "A" Or strRow = "B") And nColumn >= 1 And nColumn <= 4)
            Next
        Next
        deck.SetLocation("D0", "Z-8", "Lower")
        deck.SetLocation("D5", "L1-BulkReagent", "Lower")
        deck.SetLocation("A5", "Barcode", "BarcodeRead")
        deck.SetInstrumentAttribute(INSTRUMENT, "HeadTypes", "HVH,LVH,NL100")
        Return deck
    End Function

    Public Function CreateGantryCalibration() As GantryDCC.CSetupCalibration
        Dim gantry As New GantryDCC.CSetupCalibration
        For Each axis In {Tuple.Create(gantry.XAxisCalib, -50.0F, 450.0F), Tuple.Create(gantry.YAxisCalib, -50.0F, 800.0F),
                          Tuple.Create(gantry.ZAxisCalib, -150.0F, 100.0F)}
            axis.Item1.MinAbsoluteInMM = axis.Item2
            axis.Item1.MaxAbsoluteInMM = axis.Item3
            axis.Item1.MaxSpeedInMMperSec = 100
        Next
        Return gantry
    End Function

    ''' <summary>
    ''' Steps 1 and 2: the controller program's objects, handed to a new setup calibration, which
    ''' is loaded from the file or, on a first start, set up through the component's own calls.
    ''' </summary>
    Public Function CreateCalibration(ByVal strFile As String) As CSetupCalibration
        Dim calib As New CSetupCalibration
        calib.VextaComm = New CSysController
        calib.DeckArrangement = CreateDeckArrangement()
        calib.GantrySetupCalib = CreateGantryCalibration()
        calib.MainArraySetupCalib = New MainArrayDCC.CSetupCalibration With {.platformType = enumPlatformTypes.Maestro_HOC}
        calib.Z8SetupCalib = New Z8DCC.CSetupCalibration
        calib.GripperSetupCalib = New GripperDCC.CSetupCalibration
        calib.COMMport = "COM1"
        calib.VextaBaudRate = 9600
        calib.ScicloneMode = 0
        calib.HeadArrayNames = New List(Of String)(HeadArrayNames)

        If IO.File.Exists(strFile) Then
            Dim persist As New CXmlPersistObject
            persist.ReadFromFile(strFile)
            persist.BeginObjectLoad("ScHd")
            calib.Load(persist)
            persist.EndObjectLoad("ScDk")
            calib.PopulateTipLength()
        Else
            Dim deck As CDeckSetupCalib = CType(calib.DeckSetupCalib, CDeckSetupCalib)
            deck.ReferenceLoc = FIRST_REFERENCE
            deck.AddRandomDeckElement(FIRST_REFERENCE)
            For Each element As CDeckElement In deck.DeckElementsCol.ToArray()
                deck.AddRandomDeckElement(element.Designation)
            Next
            For Each strDevice As String In Devices
                calib.AddDefaultSetupCalibForHeadElement(strDevice)
            Next
        End If
        Return calib
    End Function

    ''' <summary>
    ''' Writes the calibration the same way CreateCalibration reads it.
    ''' </summary>
    Public Sub SaveCalibration(ByVal calib As CSetupCalibration, ByVal strFile As String)
        Dim persist As New CXmlPersistObject
        persist.BeginObjectSave("ScHd")
        calib.Save(persist)
        persist.EndObjectSave("ScDk")
        persist.WriteToFile(strFile)
        calib.ChangesMade = False
    End Sub

    ''' <summary>
    ''' Step 3: the device control, started with the calibration.
    ''' </summary>
    Public Function CreateDevice(ByVal calib As CSetupCalibration) As CDeviceControl
        Dim device As New CDeviceControl
        device.Designation = "MaestroHOC"
        device.OperationalMode = enumOperationalMode.NOOPERATION
        device.GantryDeviceControl = New GantryDCC.CDeviceControl
        device.Startup(calib)
        Return device
    End Function

    ''' <summary>
    ''' Step 4: the screen, attached to the device first and then to the calibration.
    ''' </summary>
    Public Function CreateScreen(ByVal device As CDeviceControl, ByVal calib As CSetupCalibration) As ControlGUI
        Dim screen As New ControlGUI
        screen.AttachTo(device)
        CType(screen, IDvSetupCalibrationGUI).AttachTo(calib)
        Return screen
    End Function

    Public Function CreateForm(ByVal screen As ControlGUI, ByVal calib As CSetupCalibration, ByVal strFile As String) As Form
        Dim form As New Form With {.Text = "Maestro HOC teaching", .ClientSize = New Size(screen.Width, screen.Height + 40)}
        Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40}
        screen.Dock = DockStyle.Top
        Dim save As New Button With {.Text = "Save", .Name = "Save"}
        Dim undo As New Button With {.Text = "Undo", .Name = "Undo"}
        Dim message As New Label With {.AutoSize = True, .Name = "lblChanges", .Margin = New Padding(8)}
        AddHandler save.Click, Sub() SaveCalibration(calib, strFile)
        AddHandler undo.Click, Sub() screen.UnDoChanges()
        AddHandler screen.ChangesToHOC, Sub(sender, e) message.Text = e.message
        panel.Controls.AddRange({save, undo, message})
        form.Controls.Add(screen)
        form.Controls.Add(panel)
        Return form
    End Function

    <STAThread>
    Public Sub Main(ByVal args As String())
        Dim strFile As String = If(args.Length > 0, args(0), "MaestroHOC.xml")
        Application.EnableVisualStyles()
        Dim calib As CSetupCalibration = CreateCalibration(strFile)
        Dim device As CDeviceControl = CreateDevice(calib)
        Application.Run(CreateForm(CreateScreen(device, calib), calib, strFile))
    End Sub

End Module
