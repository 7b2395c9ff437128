''' <summary>
''' Rules of the engine that the main window's jobs rest on, through the engine as the program
''' makes it.
''' </summary>
Public Class EngineRulesTests

    <Fact>
    Public Sub SnapshotListStartsWithTheLiveSystemNewestFirstAndKeepsAtMostMax()
        NewDataFolder()
        SetTestKey("Blue")
        Dim engine = NewEngine()
        engine.SetProfileProperty("MaxShaphots", 2)
        For Each name As String In {"One", "Two", "Three"}
            TakeSnapshot(engine, name)
        Next

        Assert.Equal(3, engine.GetSnapshotCount())
        Assert.Equal({"Current System", "Three", "Two"}, Enumerable.Range(0, 3).Select(Function(i) CStr(engine.GetSnapshotName(i))).ToArray())
        Assert.Equal("0", engine.GetSnapshotProperty("Current System", "CreationTime"))
        Assert.Equal("Current System", engine.GetSnapshotAfter(0, "Two"))
        Assert.Equal("Three", engine.GetSnapshotAfter(1, "Two"))
        Assert.Equal("null", engine.GetSnapshotAfter(2, "Two"))
    End Sub

    <Fact>
    Public Sub DifferenceIsFoundOnlyWhenAValueChanged()
        Dim folder As String = NewDataFolder()
        SetTestKey("Blue")
        Dim engine = NewEngine()
        TakeSnapshot(engine, "Monday")
        Dim snapshot As CSCOMOBJECTLib.Snapshot = engine.CreateSnapshotInstance("Monday", 0)
        Dim element As CSCOMOBJECTLib.Element = snapshot.CreateElementGroupInstance(CSCOMOBJECTLib.ElementGroupTypeEnum.Reginfo).CreateElementInstanceByIdx(0)
        Dim result As String = Path.Combine(folder, "result.xml")

        Assert.False(element.SaveDifference(CSCOMOBJECTLib.ElementDataTypeEnum.Snapshotdata, CSCOMOBJECTLib.ElementDataTypeEnum.UserFile, element.GetDataFile(), result))
        Assert.False(element.SaveDifference(CSCOMOBJECTLib.ElementDataTypeEnum.Snapshotdata, CSCOMOBJECTLib.ElementDataTypeEnum.Newsysdata, "", result))

        SetTestKey("Red")
        Assert.True(element.SaveDifference(CSCOMOBJECTLib.ElementDataTypeEnum.Snapshotdata, CSCOMOBJECTLib.ElementDataTypeEnum.Newsysdata, "", result))
        Assert.Contains("data=""Red"" olddata=""Blue""", File.ReadAllText(result))
    End Sub

End Class
