''' <summary>
''' Drives the calibration screen through ScreenHost, mostly one tab per test: reference location
''' (tab 0), deck locations (1), devices (2), arrays (3), point sequences (4) and XYZ limits (5),
''' plus jogging and undo. The XYZ boxes and record buttons suffixed _0 to _4 belong to the tab of
''' that index. Each test checks both the text shown and the calibration objects behind it. Message
''' texts are read from host.Messages in the order the boxes appeared, with answers queued
''' beforehand whenever a box needs something other than the default.
''' </summary>
Public Class ScreenTests

    <Fact>
    Public Sub OpenShowsTheReferenceTheListsAndAConnectedJog()
        Using host As New ScreenHost
            Assert.Equal("A1", host.Text("txtDeckRefLocDesc"))
            ' A1 is the default reference location; its shown coordinates 300.5, 603, -99 are the
            ' base that the offsets in later tests are measured from.
            Assert.Equal({"300.5", "603", "-99"}, host.XYZ(0))
            Dim teachHead = host.Find(Of ComboBox)("cmbTeachHead")
            ' The teach head choices come from the array head types, with Unknown selected on a
            ' fresh file.
            Assert.Equal({"HVH", "LVH", "NL100", "Unknown"}, teachHead.Items.Cast(Of String))
            Assert.Equal("Unknown", teachHead.Text)
            Dim devices = host.Find(Of ListBox)("_lstChoices_0").Items.Cast(Of String).ToList()
            Assert.Contains("Z-8:Z8Shucker", devices)
            Assert.Contains("L1-BulkReagent:Lower", devices)
            Assert.Contains("Right-Gripper:Center", devices)
            Dim arrays = host.Find(Of ListBox)("_lstChoices_1").Items.Cast(Of String).ToList()
            Assert.Contains("MainArray:HVH-96 Disposable Tips", arrays)
            Assert.Contains("MainArray:PressStation", arrays)
            Dim sequences = host.Find(Of ListBox)("lstAvailPointSeqs")
            Assert.Equal(28, sequences.Items.Count)
            Assert.Equal(0, sequences.SelectedIndex)
            ' The gantry communication and the jog control are both expected to be connected once
            ' the form is shown.
            Assert.True(host.Calib.VextaComm.IsConnected)
            Assert.True(host.Find(Of MileVia.Maestro.JogGantryControl.GantryJogControl)("Jog").IsConnected)
        End Using
    End Sub

    <Fact>
    Public Sub DeviceAndArrayListsFollowTheInstrumentHeadTypes()
        ' Runs once with LV heads and once without: the LVH array and the PosPressure:PressStation
        ' device must appear only when the head types contain LV, while the HVH array shows in
        ' both runs.
        For Each headTypes In {"HVH, LVH", "HVH"}
            Dim prepare = Sub(calib As CSetupCalibration)
                              ' The attribute and the extra head element are set in prepare,
                              ' before the screen exists, so the lists are built from them.
                              calib.DeckArrangement.SetInstrumentAttribute(HOCExample.ExampleHost.INSTRUMENT, "HeadTypes", headTypes)
                              Heads(calib).AddHeadElement(NewHeadElement("PosPressure", "PressStation", 0, 0, 0))
                          End Sub
            Using host As New ScreenHost(prepare:=prepare)
                Dim devices = host.Find(Of ListBox)("_lstChoices_0").Items.Cast(Of String).ToList()
                Dim arrays = host.Find(Of ListBox)("_lstChoices_1").Items.Cast(Of String).ToList()
                Assert.Contains("MainArray:HVH-96 Disposable Tips", arrays)
                Assert.Equal(headTypes.Contains("LV"), arrays.Contains("MainArray:LVH-96 Disposable Tips"))
                Assert.Equal(headTypes.Contains("LV"), devices.Contains("PosPressure:PressStation"))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AScreenWithoutAMainArrayOpensWithoutTheArrayHeadTypes()
        ' Without a MainArray, the teach head list falls back to Unknown alone and a warning box
        ' is shown, but the point-sequence tab must still work.
        Using host As New ScreenHost(prepare:=Sub(calib) calib.MainArraySetupCalib = Nothing)
            Assert.Equal({"Unknown"}, host.Find(Of ComboBox)("cmbTeachHead").Items.Cast(Of String))
            Assert.Equal(28, host.Find(Of ListBox)("lstAvailPointSeqs").Items.Count)
            Assert.Contains("MainArray is missing. Please check your configuration.", host.Messages)
            host.SelectTab(4)
            host.SetText("txtPointSeqDesc", "Mine")
            host.Click("cmdAddPointSeq")
            Assert.Equal("Mine", host.Find(Of ListBox)("lstAvailPointSeqs").SelectedItem)
        End Using
    End Sub

    <Fact>
    Public Sub ReferenceLocationChangesAreConfirmedRecordedAndChecked()
        Using host As New ScreenHost
            ' Queued so the box confirming the new reference location is answered Yes instead of
            ' the default.
            host.Answer("Yes")
            host.ClickMap(0, "B2")
            Assert.StartsWith("You have chosen a new Reference Location", host.Messages.Single())
            Assert.Equal("B2", host.Deck.ReferenceLoc)
            Assert.Equal({"200.68", "459.2", "-99"}, host.XYZ(0))
            ' Other locations are kept as offsets from the reference: A1 keeps its absolute 300.5,
            ' 603, -99, so against B2 at 200.68, 459.2, -99 its offset is 99.82, 143.8, 0.
            Assert.Equal({99.82, 143.8, 0.0}, Offset(host.Deck("A1").TeachPoint))

            host.SetXYZ(0, "201", "460", "-98")
            ' Recording on the reference tab stores the absolute coordinates on B2 and the
            ' reference X in GantrySetupCalib.
            host.Click("_cmdRecord_0")
            Assert.Equal("Offsets changed for ref loc: B2", host.LastChange)
            Assert.Equal({201.0, 460.0, -98.0}, Offset(host.Deck("B2").TeachPoint))
            ' A1 keeps its offset, so its absolute X follows the reference: 201 + 99.82 = 300.82.
            Assert.Equal(300.82, host.Deck("A1").TeachPoint.Xaxis)
            Assert.Equal(201.0F, host.Calib.GantrySetupCalib.RefLocX)
            host.Find(Of ComboBox)("_cmbDeckPushDir_0").SelectedIndex = 1
            Assert.Equal(enumPlatePushDirections.eUpperRightA24, host.Deck("B2").PushDirection)

            ' D0 and C3 are both refused as reference locations; each gives the same message and
            ' the reference stays B2.
            For Each invalid In {"D0", "C3"}
                host.ClickMap(0, invalid)
            Next
            Assert.Equal(Enumerable.Repeat("Please select a valid reference location for your instrument", 2), host.Messages.Skip(1))
            Assert.Equal("B2", host.Deck.ReferenceLoc)

            ' Choosing a teach head stores its enum value as a Short in THeadTyp.
            host.Find(Of ComboBox)("cmbTeachHead").SelectedItem = "HVH"
            Assert.Equal(CShort(enumHeadTypes.HVH), host.Deck.THeadTyp)
        End Using
    End Sub

    <Fact>
    Public Sub DeckLocationsShowAndRecordTheirPositionThroughTheTeachingDevice()
        Using host As New ScreenHost
            host.SelectTab(1)
            Assert.Equal("A2", host.Text("txtDeckLocDesc"))
            Assert.Equal({"300.5", "459.2", "-99"}, host.XYZ(1))
            host.SetXYZ(1, "301", "460", "-98")
            host.Click("_cmdRecord_1")
            ' Deck offsets are taken against the reference A1 at 300.5, 603, -99: 301 - 300.5 =
            ' 0.5, 460 - 603 = -143, -98 - (-99) = 1.
            Assert.Equal({0.5, -143.0, 1.0}, Offset(host.Deck("A2").TeachPoint))
            Assert.Equal("Deck location offsets changed.", host.LastChange)

            ' D0 is taught through the Z-8 device, so the label names it.
            host.ClickMap(1, "D0")
            Assert.Equal("Z-8", host.Text("lblTeachDevice"))
            Assert.Equal({"-22.55", "615.25", "-58.02"}, host.XYZ(1))

            ' A1 is left to the reference tab, and A5 needs Barcode:BarcodeRead taught first;
            ' after a refusal the boxes show question marks.
            host.ClickMap(1, "A1")
            host.ClickMap(1, "A5")
            Assert.Equal({"Please use the Reference Location tab to teach position A1",
                          "Barcode:BarcodeRead is not taught.  Please teach the teaching device before teaching this location."}, host.Messages)
            Assert.Equal({"?", "?", "?"}, host.XYZ(1))

            ' C5 brings up the special location box, and checking it sets the deck's PressStation
            ' flag.
            host.ClickMap(1, "C5")
            Assert.True(host.Find(Of GroupBox)("gbSpecialLocation").Visible)
            host.Find(Of CheckBox)("chkSpecialLocation").CheckState = CheckState.Checked
            Assert.True(host.Deck.PressStation)
        End Using
    End Sub

    <Fact>
    Public Sub DevicesShowAndRecordOffsetsAndTipHeights()
        Using host As New ScreenHost
            host.SelectTab(2)
            ' Recording with no device selected only shows a message.
            host.Click("_cmdRecord_2")
            Assert.Equal("Please select a Device, then try again.", host.Messages.Single())

            host.SelectItem("_lstChoices_0", "Z-8:Lower")
            ' The shown values equal the reference plus an offset of -21.55, -131.75, 40.98: 300.5
            ' - 21.55 = 278.95, 603 - 131.75 = 471.25, -99 + 40.98 = -58.02.
            Assert.Equal({"278.95", "471.25", "-58.02"}, host.XYZ(2))
            ' The tip height frame shows for Z-8:Lower and is hidden for Z-8:Raise.
            Assert.True(host.Find(Of GroupBox)("_FrameTeachTip_2").Visible)
            host.SetXYZ(2, "280", "470", "-60")
            host.Click("_cmdRecord_2")
            ' 280 - 300.5 = -20.5, 470 - 603 = -133, -60 - (-99) = 39.
            Assert.Equal({-20.5, -133.0, 39.0}, Offset(host.Heads("Z-8", "Lower").TeachPoint))
            Assert.Equal("Device offsets changed.", host.LastChange)

            ' A non-numeric tip height is refused with a message, and the next valid entry is
            ' stored as a Single.
            host.SetText("_txtTeachTip_2", "high")
            host.Click("_cmdTeachTip_2")
            host.SetText("_txtTeachTip_2", "50.5")
            host.Click("_cmdTeachTip_2")
            Assert.Equal("Tip Height is not numeric. Please adjust accordingly.", host.Messages(1))
            Assert.Equal(50.5F, host.Heads("Z-8", "Lower").TeachTipHeight)

            host.SelectItem("_lstChoices_0", "Z-8:Raise")
            Assert.False(host.Find(Of GroupBox)("_FrameTeachTip_2").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ArraysShowAndRecordOffsetsAndTipHeights()
        Using host As New ScreenHost
            host.SelectTab(3)
            ' PressStation has no tip height frame; the LVH tip array has one.
            host.SelectItem("_lstChoices_1", "MainArray:PressStation")
            Assert.Equal({"351.25", "267.65", "-43.13"}, host.XYZ(3))
            Assert.False(host.Find(Of GroupBox)("_FrameTeachTip_3").Visible)
            host.SelectItem("_lstChoices_1", "MainArray:LVH-96 Disposable Tips")
            Assert.True(host.Find(Of GroupBox)("_FrameTeachTip_3").Visible)
            host.SetXYZ(3, "310", "600", "-90")
            host.Click("_cmdRecord_3")
            ' 310 - 300.5 = 9.5, 600 - 603 = -3, -90 - (-99) = 9.
            Assert.Equal({9.5, -3.0, 9.0}, Offset(host.Heads("MainArray", "LVH-96 Disposable Tips").TeachPoint))
            Assert.Equal("Array offsets changed.", host.LastChange)
            host.SetText("_txtTeachTip_3", "33.5")
            host.Click("_cmdTeachTip_3")
            Assert.Equal(33.5F, host.Heads("MainArray", "LVH-96 Disposable Tips").TeachTipHeight)
        End Using
    End Sub

    <Fact>
    Public Sub PointSequencesAreAddedCopiedEditedAndDeleted()
        Using host As New ScreenHost
            host.SelectTab(4)
            Dim sequences = host.Find(Of ListBox)("lstAvailPointSeqs")
            Dim points = host.Find(Of ListBox)("lstPoints")
            ' A name already in the list is rejected, so a new sequence needs an unused name.
            host.SetText("txtPointSeqDesc", "LoadTips_Approach")
            host.Click("cmdAddPointSeq")
            Assert.Equal("Please enter a new Point Sequence name.", host.Messages.Single())

            host.SetText("txtPointSeqDesc", "Mine")
            host.Click("cmdAddPointSeq")
            Assert.Equal("Mine", sequences.SelectedItem)
            Assert.True(host.Find(Of Button)("cmdDeletePointSeq").Enabled)
            ' A new sequence starts with one point; adding one makes two and leaves the second
            ' selected, which the next record writes to.
            host.Click("cmdAddPoint")
            Assert.Equal(2, host.Calib.GetPointSequenceByName("Mine").Count)

            host.SetXYZ(4, "1", "2", "3")
            ' A non-numeric speed stops the record with a message.
            host.SetText("txtSpeed", "fast")
            host.Click("_cmdRecord_4")
            Assert.Equal("Speed is not numeric. Please adjust accordingly.", host.Messages(1))
            host.SetText("txtSpeed", "7")
            host.Click("_cmdRecord_4")
            Dim recorded = host.Calib.GetPointSequenceByName("Mine").GetChoreographPoint(1)
            Assert.Equal({1.0F, 2.0F, 3.0F, 7.0F}, {recorded.X, recorded.Y, recorded.Z, recorded.Speed})
            ' XRel, YRel and ZRel hold the entry plus the reference coordinates: 1 + 300.5 =
            ' 301.5, 2 + 603 = 605, 3 - 99 = -96.
            Assert.Equal({301.5F, 605.0F, -96.0F}, {recorded.XRel, recorded.YRel, recorded.ZRel})
            Assert.Equal("Point Sequence offsets changed.", host.LastChange)

            ' Up moves the selected point one place and the selection follows it; down moves it
            ' back to index 1.
            host.Click("cmdUp")
            Assert.Equal(0, points.SelectedIndex)
            Assert.Equal(7.0F, host.Calib.GetPointSequenceByName("Mine").GetChoreographPoint(0).Speed)
            host.Click("cmdDown")
            Assert.Equal(7.0F, host.Calib.GetPointSequenceByName("Mine").GetChoreographPoint(1).Speed)
            ' With nothing selected, up, down and delete leave the speed-7 point at index 1.
            points.SelectedIndex = -1
            host.Click("cmdUp")
            host.Click("cmdDown")
            host.Click("cmdDeletePoint")
            Assert.Equal(7.0F, host.Calib.GetPointSequenceByName("Mine").GetChoreographPoint(1).Speed)
            ' Points can be deleted down to one, and the last one is refused with a message.
            host.Click("cmdDeletePoint")
            host.Click("cmdDeletePoint")
            Assert.Equal("The one remaining point in the sequence cannot be deleted.", host.Messages(2))
            Assert.Equal(1, host.Calib.GetPointSequenceByName("Mine").Count)

            ' Predefined sequences cannot be deleted; copying one under a new name copies its four
            ' points.
            sequences.SelectedItem = "EjectTips_Z8Approach"
            Assert.False(host.Find(Of Button)("cmdDeletePointSeq").Enabled)
            host.SetText("txtPointSeqDesc", "Copied")
            host.Click("cmdCopyPaste")
            Assert.Equal(4, host.Calib.GetPointSequenceByName("Copied").Count)
            Assert.Equal(-90.0F, host.Calib.GetPointSequenceByName("Copied").GetChoreographPoint(0).Y)

            sequences.SelectedItem = "Mine"
            ' After a delete, the selection moves to another sequence, here Copied.
            host.Click("cmdDeletePointSeq")
            Assert.Null(host.Calib.GetPointSequenceByName("Mine"))
            Assert.Equal("Copied", sequences.SelectedItem)
        End Using
    End Sub

    <Fact>
    Public Sub XYZLimitsAreShownRoundedRecordedSentAndRangeChecked()
        Using host As New ScreenHost
            host.SelectTab(5)
            Assert.Equal("450", host.Text("txtXMax"))
            host.Find(Of RadioButton)("optYMin").Checked = True
            ' Only the text box of the checked radio button is enabled.
            Assert.Equal({False, False, False, True, False, False},
                         {"txtXMax", "txtXMin", "txtYMax", "txtYMin", "txtZMax", "txtZMin"}.Select(Function(n) host.Find(Of TextBox)(n).Enabled))
            host.SetText("txtYMin", "-12.345")
            host.Click("cmdRecordLimit")
            ' Entries are rounded to two decimals: -12.345 becomes -12.35 in the box, in the Y
            ' axis calibration and in the limit sent to VextaComm.
            Assert.Equal("-12.35", host.Text("txtYMin"))
            Assert.Equal(-12.35F, host.Calib.GantrySetupCalib.YAxisCalib.MinAbsoluteInMM)
            Assert.Equal(-12.35F, host.Calib.VextaComm.PositionMin(1))
            Assert.Equal("Y Axis Min Limit Changed", host.LastChange)

            Dim box = host.Find(Of TextBox)("txtYMin")
            ' -1000.5 is out of range and "low" is not numeric; each fails validation, and a
            ' failed validation keeps the tab at 5.
            For Each entry In {"-1000.5", "low"}
                box.Text = entry
                Assert.False(host.Screen.ValidateChildren(ValidationConstraints.Enabled Or ValidationConstraints.Visible))
                host.SelectTab(0)
                Assert.Equal(5, host.Find(Of TabControl)("TabControlMain").SelectedIndex)
            Next
            Assert.Equal("The value is out of range. Please adjust accordingly", host.Messages.First())
            Assert.Equal("Y is not numeric. Please adjust accordingly.", host.Messages.Last())
            ' -1000 passes validation, so it lies inside the range, and the tab switch then goes
            ' through.
            box.Text = "-1000"
            Assert.True(host.Screen.ValidateChildren(ValidationConstraints.Enabled Or ValidationConstraints.Visible))
            host.SelectTab(0)
            Assert.Equal(0, host.Find(Of TabControl)("TabControlMain").SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub JogMovesTheGantryAndCaptureRecordsItsPosition()
        Using host As New ScreenHost
            Dim jog = host.Find(Of MileVia.Maestro.JogGantryControl.GantryJogControl)("Jog")
            ' The taught-position button sends the gantry to A1's absolute 300.5, 603, -99.
            host.Click("_cmdTaughtPos_0")
            Assert.Equal({300.5F, 603.0F, -99.0F}, {host.Calib.VextaComm.Position(0), host.Calib.VextaComm.Position(1), host.Calib.VextaComm.Position(2)})

            ' Jogging X by 2 and capturing on the reference tab brings up a caution box, answered
            ' Yes, and A1 is stored at 302.5.
            jog.Jog(0, 2)
            host.Answer("Yes")
            jog.CaptureLocation()
            Assert.StartsWith("*** CAUTION ***", host.Messages.Single())
            Assert.Equal(302.5, host.Deck("A1").TeachPoint.Xaxis)

            host.SelectTab(2)
            jog.CaptureLocation()
            ' On the device tab, a capture with no device selected is refused with a message.
            Assert.Equal("Please select a device to teach.", host.Messages(1))
            host.SelectItem("_lstChoices_0", "Left-Gripper:Lower")
            jog.Jog(2, 10)
            jog.CaptureLocation()
            ' The gantry at 302.5, 603, -89 against the reference, now at 302.5, 603, -99, gives
            ' an offset of 0, 0, 10.
            Assert.Equal({0.0, 0.0, 10.0}, Offset(host.Heads("Left-Gripper", "Lower").TeachPoint))

            host.SelectTab(5)
            host.Find(Of RadioButton)("optZMax").Checked = True
            jog.CaptureLocation()
            ' With Z max chosen, capture stores the current Z of -89 as the limit.
            Assert.Equal(-89.0F, host.Calib.GantrySetupCalib.ZAxisCalib.MaxAbsoluteInMM)
        End Using
    End Sub

    <Fact>
    Public Sub UndoPutsBackWhatWasSavedAndANewStartShowsIt()
        Dim file As String
        Using host As New ScreenHost
            file = host.File
            host.SelectTab(2)
            host.SelectItem("_lstChoices_0", "Z-8:Lower")
            host.SetXYZ(2, "280", "470", "-60")
            host.Click("_cmdRecord_2")
            host.SetText("_txtTeachTip_2", "50.5")
            host.Click("_cmdTeachTip_2")
            host.Click("Save")
            host.SetXYZ(2, "1", "2", "3")
            host.Click("_cmdRecord_2")
            ' Undo puts back the values from the last Save, drops the later 1, 2, 3 record,
            ' returns to tab 0 and clears ChangesMade.
            host.Click("Undo")
            Assert.Equal({-20.5, -133.0, 39.0}, Offset(host.Heads("Z-8", "Lower").TeachPoint))
            Assert.Equal(0, host.Find(Of TabControl)("TabControlMain").SelectedIndex)
            Assert.False(host.Calib.ChangesMade)
            ' The file is copied because Dispose deletes it; the second host opens the copy to
            ' check the saved values.
            IO.File.Copy(file, file & ".saved")
        End Using
        Using host As New ScreenHost(file & ".saved")
            host.SelectTab(2)
            host.SelectItem("_lstChoices_0", "Z-8:Lower")
            Assert.Equal({"280", "470", "-60"}, host.XYZ(2))
            ' The taught tip height of 50.5 reaches Z8SetupCalib.TipLength in the reopened
            ' calibration.
            Assert.Equal(50.5F, host.Calib.Z8SetupCalib.TipLength)
        End Using
    End Sub
End Class
