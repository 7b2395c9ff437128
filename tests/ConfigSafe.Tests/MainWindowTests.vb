''' <summary>
''' The main window's setup, view, compare and help, through the form's own handlers with the engine stand-in.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' Releases the boxes answered during the test while the drawing library is still loaded.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ReleaseForms()
    End Sub


    <Fact>
    Public Sub FirstRunSetupWritesInstallerDataAndBatchAndReadsVersionBack()
        Dim folder As String = NewDataFolder()
        Dim form As FrmIntrusionIdentikit = NewMainForm(folder)
        ' Points the install and binary paths into the temp folder, so setup writes its files
        ' there.
        SetPrivate(form, "CSV8path", folder & Path.DirectorySeparatorChar)
        SetPrivate(form, "CSV8bin", FrmIntrusionIdentikit.ObjPath)
        ' Puts the info file's path in the status box before setup runs, matching the state the
        ' setup runs in.
        form.TxtStatus.Text = FrmIntrusionIdentikit.ObjPath & "CS2007Info.xml"

        CallPrivate(form, "CreateInstallerXml")

        Assert.Contains("<InstallerData>", File.ReadAllText(Path.Combine(folder, "CS2007Info.xml")))
        Assert.Contains("CSBPEPlugin.exe", File.ReadAllText(Path.Combine(folder, "ConfigSafeV8.bat")))
        ' The version is read back after the write, so this checks that writing and reading agree.
        Assert.Equal("8.6.3", CallPrivate(form, "getVerNum"))
    End Sub

    <Fact>
    Public Sub ViewRegistryListsSnapshotsElementsKeysAndValues()
        Dim folder As String = NewDataFolder()
        SetTestKey("Blue")
        Dim engine = NewEngine()
        TakeSnapshot(engine, "Monday")
        Dim form As FrmIntrusionIdentikit = NewMainForm(folder)

        CallPrivate(form, "ViewRegistry")

        ' The live system heads the list ahead of stored snapshots. It gets an empty time entry
        ' while the snapshot shows its time.
        Assert.Equal({"Current System", "Monday"}, form.LstSnapshotList.Items.Cast(Of String)().ToArray())
        Assert.Equal("", form.LstSnapshotTime.Items(0))
        Assert.NotEqual("", form.LstSnapshotTime.Items(1))
        ' Selecting Monday fills the element list through the list's selection event. The only
        ' element is the watched key.
        form.LstSnapshotList.SelectedIndex = 1
        Assert.Equal({TestKey}, form.LstViewRegistryElemrnts.Items.Cast(Of String)().ToArray())

        form.LstViewRegistryElemrnts.SelectedIndex = 0
        Dim root As TreeNode = form.ViewRegistryTree.Nodes(0)
        Assert.Equal(TestKey, root.Text)
        ' The root is the watched key and its first child is Sub. The handler is then called
        ' directly with the tree as sender so the value list fills.
        form.ViewRegistryTree.SelectedNode = root.Nodes(0)
        CallPrivate(form, "ViewRegistryTree_AfterSelect", form.ViewRegistryTree, Nothing)

        ' Each value row holds the name first and its data in the next column.
        Assert.Equal("Color", form.ListViewValueSet.Items(0).Text)
        Assert.Equal("Blue", form.ListViewValueSet.Items(0).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub ViewShowsTheKeyTreeOfElementDataThatHoldsText()
        Dim folder As String = NewDataFolder()
        SetTestKey("Blue")
        Dim engine = NewEngine()
        TakeSnapshot(engine, "Monday")
        ' Group 3 matches the element type NewEngine passed to AddPolicyElement. Element 0 is the
        ' test key, the only one watched.
        Dim dataFile As String = engine.CreateSnapshotInstance("Monday", 0).CreateElementGroupInstance(3).CreateElementInstanceByIdx(0).GetDataFile()
        ' Gives the element's data file a permission list holding text, so the tree must show it
        ' as a "Content:" node.
        File.WriteAllText(dataFile, File.ReadAllText(dataFile).Replace("<PermissionList />", "<PermissionList>none</PermissionList>"))
        Dim form As FrmIntrusionIdentikit = NewMainForm(folder)
        CallPrivate(form, "ViewRegistry")

        form.LstSnapshotList.SelectedIndex = 1
        form.LstViewRegistryElemrnts.SelectedIndex = 0

        Assert.Equal(TestKey, form.ViewRegistryTree.Nodes(0).Text)
        Assert.Contains("Content: none", form.ViewRegistryTree.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(node) node.Text))
    End Sub

    <Fact>
    Public Sub CompareListsResultFilesNamingTheChangedValue()
        Dim folder As String = NewDataFolder()
        ' The returned path is where the fake opener records each file it is handed.
        Dim opened As String = FakeOpener(folder)
        SetTestKey("Blue")
        Dim engine = NewEngine()
        TakeSnapshot(engine, "Monday")
        ' Monday holds Color=Blue and Tuesday holds Red.
        SetTestKey("Red")
        TakeSnapshot(engine, "Tuesday")
        Dim form As FrmIntrusionIdentikit = NewMainForm(folder)

        CallPrivate(form, "CompareDifferences")
        form.LstSnapshotList.SelectedIndex = form.LstSnapshotList.FindStringExact("Monday")
        ' With Monday on the left, the compare list offers the live system and the remaining
        ' snapshot, Tuesday.
        Assert.Equal({"Current System", "Tuesday"}, form.CmbSysRpeCompare.Items.Cast(Of String)().ToArray())
        form.CmbSysRpeCompare.SelectedIndex = 1
        ' Ticks the first element under the first group, the test key.
        form.TreeViewSysRptCompare.Nodes(0).Nodes(0).Checked = True
        CallPrivate(form, "BtnSysRptCompare_Click", form, EventArgs.Empty)

        Assert.Equal({TestKey}, form.LstDifferences.Items.Cast(Of String)().ToArray())
        Dim results As String() = Directory.GetFiles(Path.Combine(folder, "csworkingdir", "Difference"))
        Assert.Single(results)
        Dim result As String = File.ReadAllText(results(0))
        ' The result records the changed value with its new and old data: Red from Tuesday against
        ' Blue from Monday.
        Assert.Contains("status=""changed"" data=""Red"" olddata=""Blue""", result)
        ' The result file is handed to the opener. WaitForText gives the fake script up to five
        ' seconds to record it.
        Assert.Contains(Path.GetFileName(results(0)), WaitForText(opened))

        ' Deleting the record lets the next wait see only what the double click opens.
        File.Delete(opened)
        form.LstDifferences.SelectedIndex = 0
        CallPrivate(form, "LstDifferences_DoubleClick", form, EventArgs.Empty)
        Assert.Contains(Path.GetFileName(results(0)), WaitForText(opened))
    End Sub

    <Fact>
    Public Sub CompareWithTheFirstEntryComparesAgainstTheLiveSystem()
        Dim folder As String = NewDataFolder()
        FakeOpener(folder)
        SetTestKey("Blue")
        Dim engine = NewEngine()
        TakeSnapshot(engine, "Monday")
        SetTestKey("Red")
        Dim form As FrmIntrusionIdentikit = NewMainForm(folder)

        CallPrivate(form, "CompareDifferences")
        form.LstSnapshotList.SelectedIndex = form.LstSnapshotList.FindStringExact("Monday")
        ' Entry 0 is the live system, so Monday (Blue) is compared with the key as it is now
        ' (Red).
        form.CmbSysRpeCompare.SelectedIndex = 0
        form.TreeViewSysRptCompare.Nodes(0).Nodes(0).Checked = True
        CallPrivate(form, "BtnSysRptCompare_Click", form, EventArgs.Empty)

        Dim results As String() = Directory.GetFiles(Path.Combine(folder, "csworkingdir", "Difference"))
        Assert.Single(results)
        Assert.Contains("status=""changed"" data=""Red"" olddata=""Blue""", File.ReadAllText(results(0)))
    End Sub

    <Fact>
    Public Sub CompareSkipsAnElementTheComparedSnapshotLacks()
        Dim folder As String = NewDataFolder()
        FakeOpener(folder)
        SetTestKey("Blue")
        Dim engine = NewEngine()
        ' Monday watches the key and its Sub. The policy is then rebuilt with only Sub, so Tuesday
        ' lacks the top element.
        engine.AddPolicyElement("Custom Policy", 3, TestKey & "\Sub")
        TakeSnapshot(engine, "Monday")
        engine.DeletePolicyElements("Custom Policy", 3)
        engine.AddPolicyElement("Custom Policy", 3, TestKey & "\Sub")
        TakeSnapshot(engine, "Tuesday")
        Dim form As FrmIntrusionIdentikit = NewMainForm(folder)

        CallPrivate(form, "CompareDifferences")
        form.LstSnapshotList.SelectedIndex = form.LstSnapshotList.FindStringExact("Monday")
        form.CmbSysRpeCompare.SelectedIndex = form.CmbSysRpeCompare.FindStringExact("Tuesday")
        ' Ticks the whole group, so every element Monday holds is compared.
        form.TreeViewSysRptCompare.Nodes(0).Checked = True
        CallPrivate(form, "BtnSysRptCompare_Click", form, EventArgs.Empty)

        ' Only Sub is listed: the element missing from Tuesday is skipped instead of stopping the
        ' compare.
        Assert.Equal({TestKey & "\Sub"}, form.LstDifferences.Items.Cast(Of String)().ToArray())
    End Sub

    <Fact>
    Public Sub CompareWithNothingTickedShowsItsMessage()
        Dim folder As String = NewDataFolder()
        SetTestKey("Blue")
        Dim engine = NewEngine()
        TakeSnapshot(engine, "Monday")
        Dim form As FrmIntrusionIdentikit = NewMainForm(folder)
        CallPrivate(form, "CompareDifferences")
        ' Both sides are chosen but no element is ticked, so the handler shows its message instead
        ' of comparing.
        form.LstSnapshotList.SelectedIndex = 0
        form.CmbSysRpeCompare.SelectedIndex = 0

        ' Presses OK on the message and returns its text for the assert.
        Dim shown As String = AnswerNextBox(DialogResult.OK, Sub() CallPrivate(form, "BtnSysRptCompare_Click", form, EventArgs.Empty))

        Assert.Contains("tick the registry elements", shown)
        ' Nothing was compared, so no differences are listed.
        Assert.Empty(form.LstDifferences.Items)
    End Sub

    <Fact>
    Public Sub HelpHandsTheHelpFileBesideTheModuleToTheOpener()
        Dim folder As String = NewDataFolder()
        Dim opened As String = FakeOpener(folder)
        Dim form As FrmIntrusionIdentikit = NewMainForm(folder)

        CallPrivate(form, "CSHelp_Click", form, EventArgs.Empty)

        ' The expected help file sits beside the engine assembly, wherever the run loads that
        ' assembly from.
        Dim engineFolder As String = Path.GetDirectoryName(GetType(CSComObject.SnapshotManager).Assembly.Location)
        ' Trim drops the newline that the script's echo adds.
        Assert.Equal(Path.Combine(engineFolder, "Configsafe.chm"), WaitForText(opened).Trim())
    End Sub

End Class
