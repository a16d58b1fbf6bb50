Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the example host's set-up with a new calibration file (changed by prepare, if given,
''' before the device and screen are attached), shows its form and drives the
''' screen through its controls. Message boxes are answered with the queued answers ("OK", or "No"
''' where there is no OK, when none is queued) and their texts kept in Messages.
''' </summary>
Public Class ScreenHost
    Implements IDisposable

    Public ReadOnly File As String
    Public ReadOnly Calib As CSetupCalibration
    Public ReadOnly Screen As ControlGUI
    Public ReadOnly Form As Form
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly m_Answers As New Queue(Of String)
    ''' <summary>
    ''' Polls every 10 ms; its Tick keeps firing while a message box runs its modal loop, which is
    ''' how boxes opened by the screen get answered without blocking the test.
    ''' </summary>
    Private ReadOnly m_Timer As New Timer With {.Interval = 10}

    Public Sub New(Optional existingFile As String = Nothing, Optional prepare As Action(Of CSetupCalibration) = Nothing)
        ' With no file given, a temp path with a GUID name is used, so each host starts from its
        ' own new calibration file.
        File = If(existingFile, IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml"))
        AddHandler m_Timer.Tick, AddressOf AnswerMessageBoxes
        m_Timer.Start()
        ' prepare runs after the calibration is created and before the device and screen are, so
        ' its changes are what the screen sees when it first loads.
        Calib = HOCExample.ExampleHost.CreateCalibration(File)
        prepare?.Invoke(Calib)
        Screen = HOCExample.ExampleHost.CreateScreen(HOCExample.ExampleHost.CreateDevice(Calib), Calib)
        Form = HOCExample.ExampleHost.CreateForm(Screen, Calib, File)
        Form.Show()
        ' Lets the form's load and first layout run before the caller starts reading controls.
        Application.DoEvents()
    End Sub

    Public Sub Answer(ParamArray answers() As String)
        For Each answerText In answers
            m_Answers.Enqueue(answerText)
        Next
    End Sub

    Private Sub AnswerMessageBoxes()
        ' ToList takes a snapshot because clicking a button closes the box and changes OpenForms
        ' during the loop.
        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            ' The box's text is read by reflection from its non-public msgbox_text field.
            Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
            Dim buttons = box.Controls.OfType(Of Button)()
            ' A queued answer is used first; otherwise OK, or No when the box has no OK button.
            Dim text = If(m_Answers.Count > 0, m_Answers.Dequeue(), If(buttons.Any(Function(b) b.Text = "OK"), "OK", "No"))
            ' First throws if no button carries the chosen text, so a queued answer must match a
            ' button of the box that appears.
            buttons.First(Function(b) b.Text = text).PerformClick()
        Next
    End Sub

    Public Function Find(Of T As Control)(name As String) As T
        ' Searches all nested controls; Single throws when the name matches no control or more
        ' than one.
        Return CType(Form.Controls.Find(name, True).Single(), T)
    End Function

    Public Function Text(name As String) As String
        Return Find(Of Control)(name).Text
    End Function

    Public Sub SetText(name As String, value As String)
        Find(Of Control)(name).Text = value
    End Sub

    Public Sub Click(name As String)
        Find(Of Button)(name).PerformClick()
        ' Processes the events the click queued, so their effects are in place for the next
        ' assertion.
        Application.DoEvents()
    End Sub

    Public Sub SelectTab(index As Integer)
        Find(Of TabControl)("TabControlMain").SelectedIndex = index
        Application.DoEvents()
    End Sub

    Public Sub ClickMap(index As Integer, location As String)
        Find(Of MileVia.Maestro.DeckLayoutUI.ucLayout)("_ucLayout_" & index).SelectLocation(location)
    End Sub

    Public Sub SelectItem(listName As String, item As String)
        Dim list = Find(Of ListBox)(listName)
        ' IndexOf gives -1 for an item that is not in the list, which clears the selection rather
        ' than failing.
        list.SelectedIndex = list.Items.IndexOf(item)
    End Sub

    Public Function XYZ(index As Integer) As String()
        Return {Text("_txtX_" & index), Text("_txtY_" & index), Text("_txtZ_" & index)}
    End Function

    Public Sub SetXYZ(index As Integer, x As String, y As String, z As String)
        SetText("_txtX_" & index, x)
        SetText("_txtY_" & index, y)
        SetText("_txtZ_" & index, z)
    End Sub

    Public ReadOnly Property LastChange As String
        Get
            Return Text("lblChanges")
        End Get
    End Property

    Public ReadOnly Property Deck As CDeckSetupCalib
        Get
            Return CType(Calib.DeckSetupCalib, CDeckSetupCalib)
        End Get
    End Property

    Public ReadOnly Property Heads As CHeadSetupCalib
        Get
            Return CType(Calib.HeadSetupCalib, CHeadSetupCalib)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Stop()
        Form.Dispose()
        ' Deletes the file even when it was passed in as existingFile, so a caller that wants to
        ' keep a file passes a copy.
        IO.File.Delete(File)
    End Sub
End Class
