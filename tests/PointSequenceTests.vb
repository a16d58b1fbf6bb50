''' <summary>
''' Checks the point-sequence collection. A new one holds the 28 predefined sequences in the same
''' order as DefChoreographyNames, and added sequences go to the end without joining that predefined
''' list. Load keeps the stored sequences and fills in the predefined ones that are missing.
''' </summary>
Public Class PointSequenceTests

    <Fact>
    Public Sub PreDefinedSequencesArePresentAndNewOnesCanBeAddedAndFound()
        Dim sequences = New CSetupCalibration().PointSequences
        Dim defaults = sequences.DefChoreographyNames.Select(Function(s) s.Name).ToList()
        Assert.Equal(28, defaults.Count)
        Assert.Equal(defaults, sequences.ColPointSequences.Select(Function(s) s.Name))
        Assert.Equal(4, sequences.SearchForChoreograph("EjectTips_Z8Approach").Count)

        sequences.AddPointSequence(New CPointSequence With {.Name = "Mine"})
        Assert.Equal("Mine", sequences.ColPointSequences.Last().Name)
        Assert.Same(sequences.ColPointSequences.Last(), sequences.GetChoreograph("Mine", enumTypeChoreograph.eChoreographApproach))
        Assert.DoesNotContain("Mine", sequences.DefChoreographyNames.Select(Function(s) s.Name))

        ' GetChoreograph does not return Nothing for an unknown name: it hands back an empty
        ' sequence with that name, while SearchForChoreograph returns Nothing.
        Dim missing = sequences.GetChoreograph("Missing", enumTypeChoreograph.eChoreographApproach)
        Assert.Equal("Missing", missing.Name)
        Assert.Equal(0, missing.Count)
        Assert.Null(sequences.SearchForChoreograph("Missing"))
    End Sub

    <Fact>
    Public Sub LoadKeepsStoredSequencesAndAddsTheMissingPreDefinedOnes()
        Dim stored As New CColPointSequences
        ' Only LoadTips_Approach is kept, with one of its points removed. After loading, its count
        ' of 1 shows the stored copy won over the predefined one, and the other 27 come back as
        ' defaults, giving 28.
        stored.ColPointSequences.RemoveAll(Function(s) s.Name <> "LoadTips_Approach")
        stored.ColPointSequences(0).RemoveChoreographyPoint(0)
        Dim persist As New CXmlPersistObject
        persist.BeginObjectSave("Test")
        stored.Save(persist)
        persist.EndObjectSave("Test")
        Dim loaded As New CColPointSequences
        persist.BeginObjectLoad("Test")
        loaded.Load(persist)
        Assert.Equal(28, loaded.ColPointSequences.Count)
        Assert.Equal("LoadTips_Approach", loaded.ColPointSequences(0).Name)
        Assert.Equal(1, loaded.ColPointSequences(0).Count)
    End Sub
End Class
