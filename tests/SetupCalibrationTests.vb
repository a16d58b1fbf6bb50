Imports MileVia.Maestro.DCC

Public Class SetupCalibrationTests

    <Fact>
    Public Sub NewCalibrationHoldsTheSortedDeckWithDefaultCoordinates()
        Dim elements = Deck(New CSetupCalibration).DeckElementsCol
        ' A new calibration holds 24 deck elements, A0 to D5, sorted by row letter and then by
        ' column.
        Assert.Equal({"A0", "A1", "A2", "A3", "A4", "A5", "B0", "B1", "B2", "B3", "B4", "B5",
                      "C0", "C1", "C2", "C3", "C4", "C5", "D0", "D1", "D2", "D3", "D4", "D5"},
                     elements.Select(Function(e) e.Designation))
        ' In that order, index 23 is D5 and index 8 is B2; B2's X of 200.68 is the value the
        ' reference tests start from.
        Dim d5 = elements(23).TeachPoint
        Assert.Equal({-1.0, 28.9, -99.0}, {d5.Xaxis, d5.Yaxis, d5.Zaxis})
        Assert.Equal(200.68, elements(8).TeachPoint.Xaxis)
    End Sub

    <Fact>
    Public Sub LoadBuildsHeadElementsAndAppliesStoredOnesOnTop()
        Dim source = NewCalibration()
        Heads(source).AddHeadElement(NewHeadElement("MainArray", "LVH-384 Cannula", 1, 2, 3))
        Heads(source).AddHeadElement(NewHeadElement("MainArray", "LVH-Array96", 4, 5, 6))
        Heads(source).AddHeadElement(NewHeadElement("iSciclone", "NL100-Array96", 7, 8, 9))

        ' The target is created with three array states, and loading the source on top of it is
        ' expected to give 14 elements.
        Dim target = NewCalibration("HVH-96 Disposable Tips", "LVH-384 Cannula", "NL100-Array96")
        LoadCalibration(target, SaveCalibration(source))

        Dim col = Heads(target).HeadElementsCol
        ' Expected: the iSciclone element comes first with zero offsets, and the stored LVH-384
        ' Cannula offsets 1, 2, 3 are applied. LVH-Array96, which is not among the target's
        ' states, is absent, and PressStation and FrontLoadPPParkingStation are present,
        ' PressStation with its default offset.
        Assert.Equal(14, col.Count)
        Assert.Equal("iSciclone:NL100-Array96", col(0).Designation & ":" & col(0).State)
        Assert.Equal({0.0, 0.0, 0.0}, Offset(col(0).TeachPoint))
        Assert.Equal({1.0, 2.0, 3.0}, Offset(Heads(target)("MainArray", "LVH-384 Cannula").TeachPoint))
        Assert.Null(Heads(target)("MainArray", "LVH-Array96"))
        Assert.Equal({50.75, -335.35, 55.87}, Offset(Heads(target)("MainArray", "PressStation").TeachPoint))
        Assert.NotNull(Heads(target)("MainArray", "FrontLoadPPParkingStation"))
        Assert.Equal(7, col.Where(Function(e) e.Designation = "MainArray" AndAlso e.State.StartsWith("NL100")).Count())
    End Sub

    <Fact>
    Public Sub LoadOnA96PlatformRemovesTheUnsupportedArrays()
        Dim target = NewCalibration("LVH-96 Cannula", "LVH-96 Cannula-a", "LVH-Generic Array1")
        ' On a 96 platform the "-a" variant and the generic array are removed during load, while
        ' LVH-96 Cannula stays.
        target.MainArraySetupCalib = New MainArrayDCC.CSetupCalibration With {.platformType = enumPlatformTypes.e96Platform}
        LoadCalibration(target, SaveCalibration(NewCalibration()))
        Assert.NotNull(Heads(target)("MainArray", "LVH-96 Cannula"))
        Assert.Null(Heads(target)("MainArray", "LVH-96 Cannula-a"))
        Assert.Null(Heads(target)("MainArray", "LVH-Generic Array1"))
    End Sub

    <Fact>
    Public Sub SaveThenLoadThroughAFileGivesEverythingBackAndSaveTakesTheSnapshot()
        Dim source = NewCalibration("HVH-96 Disposable Tips")
        Dim deckCalib = Deck(source)
        deckCalib.ReferenceLoc = "B2"
        deckCalib.AddRandomDeckElement("A1")
        deckCalib.DeckElementForLocation("A1").PushDirection = enumPlatePushDirections.eUpperRightA24
        deckCalib.PressStation = True
        deckCalib.THeadTyp = 2
        Dim head = NewHeadElement("Z-8", "Lower", 1.5, -2.25, 3)
        head.TeachTipHeight = 44.5F
        Heads(source).AddHeadElement(head)
        Dim sequence As New CPointSequence With {.Name = "MySequence"}
        Dim point As New CPointSequencePoint
        point.SetLocationAndSpeed(10, 20, 30, 5)
        sequence.AddChoreographPoint(point)
        source.PointSequences.AddPointSequence(sequence)
        source.GantrySetupCalib.XAxisCalib.MaxAbsoluteInMM = 600

        ' The round trip goes through a real temp file, which is deleted once it has been read
        ' back.
        Dim path = IO.Path.GetTempFileName()
        SaveCalibration(source).WriteToFile(path)
        Dim persist As New CXmlPersistObject
        persist.ReadFromFile(path)
        IO.File.Delete(path)
        Dim target = NewCalibration("HVH-96 Disposable Tips")
        LoadCalibration(target, persist)

        Dim loadedDeck = Deck(target)
        Assert.Equal("B2", loadedDeck.ReferenceLoc)
        Assert.True(loadedDeck.PressStation)
        Assert.Equal(2S, loadedDeck.THeadTyp)
        ' The offset 99.82, 143.8 equals A1's absolute 300.5, 603 less B2's 200.68, 459.2.
        Assert.Equal({99.82, 143.8, 0.0}, Offset(loadedDeck.DeckElementForLocation("A1").TeachPoint))
        Assert.Equal(enumPlatePushDirections.eUpperRightA24, loadedDeck.DeckElementForLocation("A1").PushDirection)
        Dim loadedHead = Heads(target)("Z-8", "Lower")
        Assert.Equal({1.5, -2.25, 3.0}, Offset(loadedHead.TeachPoint))
        Assert.Equal(44.5F, loadedHead.TeachTipHeight)
        Dim loadedSequence = target.GetPointSequenceByName("MySequence")
        Assert.Equal({10.0F, 20.0F, 30.0F, 5.0F}, {loadedSequence.GetChoreographPoint(0).X, loadedSequence.GetChoreographPoint(0).Y,
                                                   loadedSequence.GetChoreographPoint(0).Z, loadedSequence.GetChoreographPoint(0).Speed})

        ' Saving also takes a snapshot into the Original members; the gantry snapshot is a
        ' separate object, not the live one.
        Assert.Equal("B2", source.OriginalRefLocation)
        Assert.Equal(24, source.OriginalDeckElementsCol.Count)
        Assert.Equal(Heads(source).HeadElementsCol.Count, source.OriginalHeadElementsCol.Count)
        Assert.Contains(source.OriginalPointSequences, Function(s) s.Name = "MySequence" AndAlso s.Count = 1)
        Assert.Equal(600.0F, source.OriginalGantrySetupCalib.XAxisCalib.MaxAbsoluteInMM)
        Assert.NotSame(source.GantrySetupCalib, source.OriginalGantrySetupCalib)
    End Sub

    <Fact>
    Public Sub HeadElementStoredWithoutTipHeightLoadsItsDefault()
        ' Builds a stored file by hand in which each head element has only its St state and teach
        ' point, with no tip height field.
        Dim persist As New CXmlPersistObject
        persist.BeginObjectSave("ScHd")
        persist.BeginObjectSave("HCal")
        persist.SaveIntegerField("NoEl", 4)
        Dim stored = {NewHeadElement("Z-8", "Lower", 0, 0, 0), NewHeadElement("MainArray", "HVH-96 Disposable Tips", 0, 0, 0),
                      NewHeadElement("MainArray", "LVH-96 Disposable Tips", 0, 0, 0), NewHeadElement("MainArray", "LVH-384 Disposable Tips", 0, 0, 0)}
        ' Element groups are numbered from 1, HdEl1 to HdEl4, matching the NoEl count of 4.
        For i = 1 To stored.Length
            persist.BeginObjectSave("HdEl" & i)
            persist.BeginObjectSave("HEle")
            persist.SaveStringField("St", stored(i - 1).State)
            stored(i - 1).TeachPoint.Save(persist)
            persist.EndObjectSave("HEle")
            persist.EndObjectSave("HdEl" & i)
        Next
        persist.EndObjectSave("HCal")
        persist.EndObjectSave("ScHd")
        ' The deck section, holding a default deck and the point sequences, is written after the
        ' head section.
        persist.BeginObjectSave("ScDk")
        Deck(New CSetupCalibration).Save(persist)
        Call New CColPointSequences().Save(persist)
        persist.EndObjectSave("ScDk")

        Dim target = NewCalibration()
        LoadCalibration(target, persist)
        ' Without a stored tip height, Z-8 and the HVH array get 52.2 and the LVH arrays get 33.
        Assert.Equal(52.2F, Heads(target)("Z-8", "Lower").TeachTipHeight)
        Assert.Equal(52.2F, Heads(target)("MainArray", "HVH-96 Disposable Tips").TeachTipHeight)
        Assert.Equal(33.0F, Heads(target)("MainArray", "LVH-96 Disposable Tips").TeachTipHeight)
        Assert.Equal(33.0F, Heads(target)("MainArray", "LVH-384 Disposable Tips").TeachTipHeight)
    End Sub

    <Fact>
    Public Sub PopulateTipLengthCopiesTaughtTipHeights()
        Dim calib = NewCalibration()
        calib.MainArraySetupCalib = New MainArrayDCC.CSetupCalibration
        calib.Z8SetupCalib = New Z8DCC.CSetupCalibration
        For Each entry In {Tuple.Create("MainArray", "LVH-384 Disposable Tips", 31.0F), Tuple.Create("MainArray", "LVH-96 Disposable Tips", 32.0F),
                           Tuple.Create("MainArray", "HVH-96 Disposable Tips", 53.0F), Tuple.Create("Z-8", "Lower", 54.0F), Tuple.Create("Z-8", "Raise", 99.0F)}
            Dim element = NewHeadElement(entry.Item1, entry.Item2, 0, 0, 0)
            element.TeachTipHeight = entry.Item3
            Heads(calib).AddHeadElement(element)
        Next
        ' Z-8:Raise carries 99, but Z-8's TipLength ends up 54, the value taught on Lower.
        calib.PopulateTipLength()
        Assert.Equal({31.0F, 32.0F, 53.0F, 54.0F}, {calib.MainArraySetupCalib.LVH384TipLength, calib.MainArraySetupCalib.LVH96TipLength,
                                                  calib.MainArraySetupCalib.HVH96TipLength, calib.Z8SetupCalib.TipLength})
    End Sub

    <Fact>
    Public Sub AddDefaultSetupCalibForHeadElementReplacesADevicesElementsWithItsDefaults()
        Dim calib = NewCalibration()
        ' Z-8:Lower is added at 9, 9, 9 first; adding the defaults replaces it, so its offset
        ' becomes the default -21.55, -131.75, 40.98.
        Heads(calib).AddHeadElement(NewHeadElement("Z-8", "Lower", 9, 9, 9))
        For Each device In {"MainArray", "Left-Gripper", "Right-Gripper", "Z-8", "L1-BulkReagent", "R2-BulkReagent", "Barcode"}
            calib.AddDefaultSetupCalibForHeadElement(device)
        Next
        Dim col = Heads(calib).HeadElementsCol
        ' After the defaults for all seven devices: 25 MainArray states, two for Left-Gripper and
        ' three for Z-8.
        Assert.Equal(25, col.Where(Function(e) e.Designation = "MainArray").Count())
        Assert.Equal({"Lower", "Center"}, col.Where(Function(e) e.Designation = "Left-Gripper").Select(Function(e) e.State))
        Assert.Equal({"Lower", "Raise", "Z8Shukker"}, col.Where(Function(e) e.Designation = "Z-8").Select(Function(e) e.State))
        Assert.Equal({-21.55, -131.75, 40.98}, Offset(Heads(calib)("Z-8", "Lower").TeachPoint))
        Assert.Equal({79.45, 319.25, 8.48}, Offset(Heads(calib)("Z-8", "Z8Shukker").TeachPoint))
        Assert.Equal({-24.55, 114.25, -1.52}, Offset(Heads(calib)("Right-Gripper", "Center").TeachPoint))
        Assert.Equal({-24.55, -96.3, 49.48}, Offset(Heads(calib)("Left-Gripper", "Lower").TeachPoint))
        Assert.Equal({-26.55, -120.25, 18.98}, Offset(Heads(calib)("L1-BulkReagent", "Lower").TeachPoint))
        Assert.Equal({-2.7, 178.18, 16.18}, Offset(Heads(calib)("R2-BulkReagent", "Lower").TeachPoint))
        ' The Barcode element looked up without a state has the state BarcodeRead.
        Assert.Equal("BarcodeRead", Heads(calib)("Barcode").State)
        Assert.Equal({50.75, -335.35, 55.87}, Offset(Heads(calib)("MainArray", "PressStation").TeachPoint))
    End Sub

    <Fact>
    Public Sub LookUps()
        Dim calib = NewCalibration()
        calib.AddDefaultSetupCalibForHeadElement("Z-8")
        ' LoadArray_Retract is predefined, with its first point at Z 70.
        Assert.Equal(70.0F, calib.GetPointSequenceByName("LoadArray_Retract").GetChoreographPoint(0).Z)
        Assert.Null(calib.GetPointSequenceByName("Nothing here"))
        Assert.Equal(459.2, calib.GetDeckTeachPointForLocation("B2").Yaxis)
        ' The device lookup without a state returns a point whose YaxisRel matches Z-8:Lower's
        ' default of -131.75.
        Assert.Equal(-131.75, calib.GetHeadTeachPointForDevice("Z-8").YaxisRel)
        Assert.Equal(enumHeadDCCTeachStates.eZ8Shukker, calib.TranslateDeviceStateToEnum("Z8Shukker"))
        ' An unknown state name falls back to eZ8StateLower rather than failing.
        Assert.Equal(enumHeadDCCTeachStates.eZ8StateLower, calib.TranslateDeviceStateToEnum("not a state"))
        ' NewInstance through the interface gives a separate calibration with its own 24-element
        ' deck.
        Dim fresh = CType(CType(calib, IDvSetupCalibration).NewInstance(), CSetupCalibration)
        Assert.NotSame(calib, fresh)
        Assert.Equal(24, Deck(fresh).DeckElementsCol.Count)
    End Sub
End Class
