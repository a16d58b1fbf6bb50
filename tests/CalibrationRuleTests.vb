''' <summary>
''' Checks with xUnit facts how deck and head calibrations order, merge and persist their elements,
''' and that ModUtilities.ReplaceString replaces each match once. Elements are built with the
''' CalibrationSupport helpers and read back through Offset. One fact round-trips a head calibration
''' through CXmlPersistObject inside a "Test" object.
''' </summary>
Public Class CalibrationRuleTests

    <Fact>
    Public Sub DeckAndHeadElementsKeepTheirSortOrder()
        Dim deckCalib As New CDeckSetupCalib
        ' The repeated A3 is expected to appear once, and the list to come out sorted whatever the
        ' order of adding.
        For Each location In {"C1", "A3", "B0", "A3"}
            deckCalib.AddRandomDeckElement(location)
        Next
        Assert.Equal({"A3", "B0", "C1"}, deckCalib.DeckElementsCol.Select(Function(e) e.Designation))

        Dim heads As New CHeadSetupCalib
        ' Six elements go in but five come out: the later Z-8 Raise, at 1,1,1, is expected to
        ' replace the first one.
        For Each element In {NewHeadElement("Z-8", "Raise", 0, 0, 0), NewHeadElement("MainArray", "LVH-96 Cannula", 0, 0, 0),
                             NewHeadElement("L1-BulkReagent", "Lower", 0, 0, 0), NewHeadElement("Z-8", "Lower", 0, 0, 0),
                             NewHeadElement("MainArray", "HVH-96 Disposable Tips", 0, 0, 0), NewHeadElement("Z-8", "Raise", 1, 1, 1)}
            heads.AddHeadElement(element)
        Next
        Assert.Equal({"L1-BulkReagent:Lower", "Z-8:Lower", "Z-8:Raise", "MainArray:HVH-96 Disposable Tips", "MainArray:LVH-96 Cannula"},
                     heads.HeadElementsCol.Select(Function(e) e.Designation & ":" & e.State))
        Assert.Equal(1.0, heads("Z-8", "Raise").TeachPoint.XaxisRel)
    End Sub

    <Fact>
    Public Sub AddRandomDeckElementComputesRelativeCoordinatesOnceAReferenceIsSet()
        Dim deckCalib As New CDeckSetupCalib
        deckCalib.AddRandomDeckElement("A1")
        Assert.Equal({0.0, 0.0, 0.0}, Offset(deckCalib("A1").TeachPoint))

        deckCalib.AddRandomDeckElement("A0")
        ' A0 and A1 are added again after ReferenceLoc is set, and only these later calls are
        ' expected to fill in relative coordinates.
        deckCalib.ReferenceLoc = "A0"
        deckCalib.AddRandomDeckElement("A0")
        deckCalib.AddRandomDeckElement("A1")
        deckCalib.AddRandomDeckElement("D5")
        Assert.Equal({300.5, 747.0, -99.0}, Offset(deckCalib("A0").TeachPoint))
        Assert.Equal({0.0, -144.0, 0.0}, Offset(deckCalib("A1").TeachPoint))
        Assert.Equal({-301.5, -718.1, 0.0}, Offset(deckCalib("D5").TeachPoint))
        ' E9 was never added, so the indexer is expected to give Nothing.
        Assert.Null(deckCalib("E9"))
    End Sub

    <Fact>
    Public Sub StoredLegacyTrayStatesAreDropped()
        Dim source As New CHeadSetupCalib
        ' Only LVH-Mandrel384 is expected to be dropped on load; Array96 survives.
        For Each state In {"LVH-Mandrel384", "Array96", "LVH-96 Cannula", "HVH-96 Disposable Tips"}
            source.AddHeadElement(NewHeadElement("MainArray", state, 0, 0, 0))
        Next
        source.AddHeadElement(NewHeadElement("Barcode", "", 0, 0, 0))
        Dim persist As New CXmlPersistObject
        persist.BeginObjectSave("Test")
        source.Save(persist)
        persist.EndObjectSave("Test")
        Dim loaded As New CHeadSetupCalib
        persist.BeginObjectLoad("Test")
        loaded.Load(persist)
        Assert.Equal({"MainArray:Array96", "MainArray:HVH-96 Disposable Tips", "MainArray:LVH-96 Cannula", "Barcode:"},
                     loaded.HeadElementsCol.Select(Function(e) e.Designation & ":" & e.State))
    End Sub

    <Fact>
    Public Sub ReplaceStringReplacesEachOccurrenceOnce()
        Dim replaceString = GetType(CSetupCalibration).Assembly.GetType("MileVia.Maestro.MaestroHOC.ModUtilities").GetMethod("ReplaceString")
        Assert.Equal("ShuckerShucker", replaceString.Invoke(Nothing, {"ShukkerShukker", "Shukker", "Shucker"}))
        Dim result As Object = Nothing
        ' The replacement contains the searched text, so rescanning the output would never end;
        ' the background thread and the ten-second Join make the fact fail instead of hanging the
        ' run.
        Dim worker As New Threading.Thread(Sub() result = replaceString.Invoke(Nothing, {"Z8Shukker", "Shukker", "Shukkers"})) With {.IsBackground = True}
        worker.Start()
        worker.Join(TimeSpan.FromSeconds(10))
        Assert.Equal("Z8Shukkers", result)
    End Sub
End Class
