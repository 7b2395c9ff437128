Imports System.Reflection
Imports TaskScheduler

''' <summary>
''' The dialogs (take, restore and delete snapshot, schedule, delete schedule, settings, properties,
''' folder policy, file filters, about), each through its own handlers, from the main form's toolbar
''' where the program opens it there, with the engine and task scheduler stand-ins; and the rules
''' they rest on.
''' </summary>
Public Class DialogTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance of the class for each test and disposes it afterwards, so
    ''' ReleaseForms runs once after every test and forms a test opened do not carry into the next
    ''' one.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ReleaseForms()
    End Sub


    ''' <summary>
    ''' Turns a non-generic item collection, such as a ListBox's Items, into an array of the items'
    ''' ToString texts so Assert.Equal can compare text and order; Cast(Of Object) is needed because
    ''' IEnumerable has no element type. For example, list items "Current System" and "Monday"
    ''' become {"Current System", "Monday"}.
    ''' </summary>
    Private Shared Function Names(ByVal items As IEnumerable) As String()
        Return items.Cast(Of Object)().Select(Function(item) item.ToString()).ToArray()
    End Function

#Region "Snapshots"

    <Fact>
    Public Sub TakeSnapshotRefusesAnEmptyOrIllegalNameThenCreatesOneTheListShows()
        Dim folder As String = NewDataFolder()
        SetTestKey("Blue")
        Dim engine = NewEngine()
        Dim form As FrmIntrusionIdentikit = NewMainForm(folder)
        ' The tests that later check LstSnapshotList call ViewRegistry on the main form first.
        CallPrivate(form, "ViewRegistry")

        ' AnswerBoxes runs the action and hands each box that appears to the next handler in
        ' order. The first handler gets the create dialog, and its first two OK clicks (empty
        ' name, then "Mon<day") each raise a message that the next two handlers close with OK. The
        ' third click, with "Monday", creates the snapshot.
        Dim shown As String = AnswerBoxes(Sub() ClickOn(form, "ToolStripTakeSystemSnapshot_Click"),
                                          Sub(box)
                                              Dim dialog As DialogCreateSnapshot = box
                                              ClickOn(dialog, "OK_Button_Click")
                                              dialog.TxtSnapshotName.Text = "Mon<day"
                                              ClickOn(dialog, "OK_Button_Click")
                                              dialog.TxtSnapshotName.Text = "Monday"
                                              ClickOn(dialog, "OK_Button_Click")
                                          End Sub,
                                          Sub(box) box.DialogResult = DialogResult.OK,
                                          Sub(box) box.DialogResult = DialogResult.OK)

        Assert.Contains("Please type a name", shown)
        Assert.Contains("cannot contain", shown)
        Assert.Equal({"Current System", "Monday"}, Names(form.LstSnapshotList.Items))
        Assert.True(File.Exists(Path.Combine(engine.GetProfileProperty("DefStoreLocation"), "Monday", "Snapshot.xml")))
        ' No description is typed, yet the stored description is expected to be the policy name
        ' "Custom Policy".
        Assert.Equal("Custom Policy", engine.GetSnapshotProperty("Monday", "Description"))
    End Sub

    <Fact>
    Public Sub RestoreOffersOnlyStoredSnapshotsPreselectsTheLastViewedOneAndWritesItBack()
        Dim folder As String = NewDataFolder()
        SetTestKey("Blue")
        Dim engine = NewEngine()
        ' Each snapshot captures the test key in a different state: "Mon" holds Blue, "Monday"
        ' holds Green, and the live value is Red. Reading Blue back after the restore shows that
        ' "Mon" was written and not "Monday" or the current system.
        TakeSnapshot(engine, "Mon")
        SetTestKey("Green")
        TakeSnapshot(engine, "Monday")
        SetTestKey("Red")
        Dim form As FrmIntrusionIdentikit = NewMainForm(folder)
        ' The value is set on the project's default form instance, which is where the restore path
        ' reads it in this test.
        Dim program As FrmIntrusionIdentikit = Global.ConfigSafe.My.MyProject.Forms.FrmIntrusionIdentikit
        Dim offered As String() = Nothing

        ' The last viewed snapshot, "Mon", is chosen by its whole name, not "Monday" that starts with it.
        program.LastSelectedViewSnapshot = "Mon"
        Try
            AnswerBoxes(Sub() ClickOn(form, "ToolStripRestoreSystemSnapshot_Click"),
                        Sub(box)
                            Dim dialog As DialogRestoreSnapshot = box
                            offered = Names(dialog.SnapshotList.Items)
                            ClickOn(dialog, "OK_Button_Click")
                        End Sub)
        Finally
            ' The default instance is shared by every test, so the Finally clears the value even
            ' when the dialog throws; otherwise a later restore would preselect "Mon".
            program.LastSelectedViewSnapshot = ""
        End Try

        ' Only stored snapshots are offered, so "Current System" is absent, and the dialog lists
        ' "Monday" before "Mon".
        Assert.Equal({"Monday", "Mon"}, offered)
        Assert.Equal("Blue", My.Computer.Registry.GetValue(TestKey & "\Sub", "Color", Nothing))
        ' A non-empty RestoreTime shows the restore was recorded on the snapshot itself.
        Assert.NotEqual("", engine.GetSnapshotProperty("Mon", "RestoreTime"))
    End Sub

    <Fact>
    Public Sub DeleteSnapshotKeepsItOnNoAndDeletesItOnYes()
        Dim folder As String = NewDataFolder()
        SetTestKey("Blue")
        Dim engine = NewEngine()
        TakeSnapshot(engine, "Monday")
        Dim form As FrmIntrusionIdentikit = NewMainForm(folder)
        CallPrivate(form, "ViewRegistry")
        ' Both answers run against the same form and the same snapshot. No must come first,
        ' because after Yes there is nothing left to delete.
        For Each answer As DialogResult In {DialogResult.No, DialogResult.Yes}
            Dim shown As String = AnswerBoxes(Sub() ClickOn(form, "ToolStripButton2_Click"),
                                              Sub(box)
                                                  Dim dialog As DialogDeleteSnapshot = box
                                                  ' Index 0 is "Monday", since the confirmation text
                                                  ' names it; the delete dialog does not list "Current
                                                  ' System".
                                                  dialog.SnapshotList.SelectedIndex = 0
                                                  ClickOn(dialog, "OK_Button_Click")
                                                  ' After a No answer the dialog may still be open.
                                                  ' Setting DialogResult on a modal form closes it, so
                                                  ' the handler returns and AnswerBoxes can finish.
                                                  If dialog.Visible Then dialog.DialogResult = DialogResult.Cancel
                                              End Sub,
                                              Sub(box) box.DialogResult = answer)
            Assert.Contains("Delete the snapshot ""Monday""?", shown)
            Assert.Equal(If(answer = DialogResult.No, {"Current System", "Monday"}, {"Current System"}), Names(form.LstSnapshotList.Items))
        Next
        ' After Yes, the snapshot's folder under the store location is gone as well as its list
        ' entry.
        Assert.False(Directory.Exists(Path.Combine(engine.GetProfileProperty("DefStoreLocation"), "Monday")))
    End Sub

    <Fact>
    Public Sub SnapshotPropertiesShowTheChosenSnapshotsTimesLocationAndDescription()
        NewDataFolder()
        SetTestKey("Blue")
        Dim engine = NewEngine()
        ' The snapshot is restored once so that its RestoreTime is non-empty, which the check
        ' below needs.
        engine.RestoreSnapshot(TakeSnapshot(engine, "Monday"))
        Dim dialog As New DialogSnapshotProperties
        ' The dialog is never shown, so its Load handler is called directly to fill the list.
        ClickOn(dialog, "DialogSnapshotProperties_Load")

        Assert.Equal({"Current System", "Monday"}, Names(dialog.LstSnapshotList.Items))
        ' Index 0 is "Current System". Selecting index 1 fires the selection handler, which fills
        ' the text boxes from the engine's properties for "Monday".
        dialog.LstSnapshotList.SelectedIndex = 1

        Assert.Equal("Monday", dialog.TxtMngSnpName.Text)
        Assert.Equal(engine.GetSnapshotProperty("Monday", "CreationTime"), dialog.TxtMngSnpCreatioTime.Text)
        Assert.Equal(engine.GetSnapshotProperty("Monday", "RestoreTime"), dialog.TxtMngSnpRestoreTime.Text)
        Assert.NotEqual("", dialog.TxtMngSnpRestoreTime.Text)
        Assert.Equal(Path.Combine(engine.GetProfileProperty("DefStoreLocation"), "Monday"), dialog.TxtMngSnpLocation.Text)
        Assert.Equal("Custom Policy", dialog.TxtMngSnpDesc.Text)
    End Sub

    <Fact>
    Public Sub SnapshotSettingsAreSavedAndReadBackThroughTheEngine()
        Dim folder As String = NewDataFolder()
        Dim store As String = Path.Combine(folder, "Store")
        Dim dialog As New DialogManageProfiles
        ClickOn(dialog, "DialogManageProfiles_Load")
        Assert.Equal({"Custom Policy", "Default Policy"}, Names(dialog.CmbPolicyDoc.Items))

        dialog.TxtMngProStoreLoc.Text = store
        dialog.CmbPolicyDoc.Text = "Default Policy"
        ' A separate engine object is created late-bound through COM to read what the dialog
        ' saved. The test relies on it seeing the same stored settings.
        Dim engine As CSCOMOBJECTLib.SnapshotManager = CreateObject("CSComObject.SnapshotManager")
        ' The non-numeric maximum is refused with a message, and the store location typed above is
        ' not saved either. This shows the dialog checks every field before writing any of them.
        dialog.TxtMngProMaxSnap.Text = "five"
        Assert.Contains("must be a whole number", AnswerNextBox(DialogResult.OK, Sub() ClickOn(dialog, "OK_Button_Click")))
        Assert.NotEqual(store, engine.GetProfileProperty("DefStoreLocation"))
        dialog.TxtMngProMaxSnap.Text = "5"
        ' With "5" the same click saves all three settings, and the reopened dialog below shows
        ' that Load reads them back.
        ClickOn(dialog, "OK_Button_Click")

        Assert.Equal(store, engine.GetProfileProperty("DefStoreLocation"))
        Assert.Equal(5, CInt(engine.GetProfileProperty("MaxShaphots")))
        Assert.Equal("Default Policy", engine.GetProfileProperty("DefPlicyDoc"))
        Dim reopened As New DialogManageProfiles
        ClickOn(reopened, "DialogManageProfiles_Load")
        Assert.Equal(store, reopened.TxtMngProStoreLoc.Text)
        Assert.Equal("5", reopened.TxtMngProMaxSnap.Text)
    End Sub

#End Region

#Region "Schedules"

    ''' <summary>
    ''' A schedule dialog with the name, a weekly trigger and the time typed in, on a new task folder.
    ''' </summary>
    Private Shared Function NewSchedule(ByVal name As String, ByVal hour As String) As DialogSchedule
        ' A main form is created first; the expected task paths below come from
        ' FrmIntrusionIdentikit.ObjPath and CurrentPath.
        Dim folder As String = NewDataFolder()
        NewMainForm(folder)
        ' Each call points TASKSCHEDULER_FOLDER at a new Tasks folder under a fresh data folder.
        ' The tests that assert an empty task list rely on this.
        Environment.SetEnvironmentVariable("TASKSCHEDULER_FOLDER", Path.Combine(folder, "Tasks"))
        Dim dialog As New DialogSchedule
        ClickOn(dialog, "schedule_Load")
        dialog.TxtTaskName.Text = name
        dialog.RdoWeekly.Checked = True
        dialog.CmbHours.Text = hour
        dialog.CmbMinutes.Text = "30"
        ' Index 2 becomes Tuesday in the saved trigger, so the day list starts at Sunday.
        dialog.CmbDayOfTheWeek.SelectedIndex = 2
        Return dialog
    End Function

    <Fact>
    Public Sub ScheduleNeedsAPasswordThenSavesAConfigSafeTaskRunningTheScheduler()
        Dim dialog As DialogSchedule = NewSchedule("Nightly", "5")

        ' Without a password the click only shows a message and creates no task.
        Assert.Contains("password", AnswerNextBox(DialogResult.OK, Sub() ClickOn(dialog, "OK_Button_Click")))
        Assert.Empty(New Scheduler().Tasks)

        dialog.TxtPassword.Text = "secret"
        ClickOn(dialog, "OK_Button_Click")

        ' The saved task is named after the typed name with " (ConfigSafe)" appended. The delete
        ' dialog later filters on that suffix.
        Dim task As Task = New Scheduler().Tasks("Nightly (ConfigSafe)")
        Assert.Equal(FrmIntrusionIdentikit.ObjPath & "csscheduler.exe", task.ApplicationName)
        ' The parameters are expected with the leading space exactly as shown.
        Assert.Equal(" /n", task.Parameters)
        Assert.Equal(FrmIntrusionIdentikit.CurrentPath & "\csworkingdir", task.WorkingDirectory)
        Dim trigger As WeeklyTrigger = task.Triggers.Single()
        Assert.Equal("5:30", trigger.Hour & ":" & trigger.Minute)
        Assert.Equal(DaysOfTheWeek.Tuesday, trigger.WeekDays)
    End Sub

    <Fact>
    Public Sub ScheduleRefusingAnHourOver23OrAMissingWeekdaySavesNothingAndStaysOpen()
        ' The hour "24" fails the 0–23 check, so two messages appear. Because "could not be
        ' created" never shows, the scheduler is not reached, no task exists, OK is disabled and
        ' the typed name stays in place.
        Dim dialog As DialogSchedule = NewSchedule("Nightly", "24")
        dialog.TxtPassword.Text = "secret"

        Dim shown As String = AnswerBoxes(Sub() ClickOn(dialog, "OK_Button_Click"),
                                          Sub(box) box.DialogResult = DialogResult.OK,
                                          Sub(box) box.DialogResult = DialogResult.OK)

        Assert.Contains("The hour must be from 0 to 23.", shown)
        Assert.DoesNotContain("could not be created", shown)
        Assert.Empty(New Scheduler().Tasks)
        Assert.False(dialog.OK_Button.Enabled)
        Assert.Equal("Nightly", dialog.TxtTaskName.Text)

        dialog.CmbDayOfTheWeek.SelectedIndex = -1
        ' Hour index 5 is the hour 5, which the final trigger shows as "5:30". With no weekday
        ' chosen, the weekday check refuses the save in its turn.
        dialog.CmbHours.SelectedIndex = 5
        Assert.Contains("Please choose a day of the week.", AnswerNextBox(DialogResult.OK, Sub() ClickOn(dialog, "OK_Button_Click")))
        Assert.Empty(New Scheduler().Tasks)
        Assert.False(dialog.OK_Button.Enabled)

        dialog.CmbDayOfTheWeek.SelectedIndex = 2
        ClickOn(dialog, "OK_Button_Click")
        Dim trigger As WeeklyTrigger = New Scheduler().Tasks("Nightly (ConfigSafe)").Triggers.Single()
        ' Once the weekday is set back to index 2, the same dialog saves the task. A refused click
        ' therefore leaves the dialog usable with its values intact.
        Assert.Equal("5:30 Tuesday", trigger.Hour & ":" & trigger.Minute & " " & trigger.WeekDays.ToString())
    End Sub

    <Fact>
    Public Sub WeeklyDayListMapsEachDayToTheSameSchedulerDay()
        ' Each of the seven indexes is saved as its own task and compared by text. The list's day
        ' names and order must match the scheduler's DaysOfTheWeek names.
        For day As Integer = 0 To 6
            Dim dialog As DialogSchedule = NewSchedule("Day", "5")
            dialog.CmbDayOfTheWeek.SelectedIndex = day
            Dim chosen As String = dialog.CmbDayOfTheWeek.Text
            dialog.TxtPassword.Text = "secret"
            ClickOn(dialog, "OK_Button_Click")

            Dim trigger As WeeklyTrigger = New Scheduler().Tasks("Day (ConfigSafe)").Triggers.Single()
            Assert.Equal(chosen, trigger.WeekDays.ToString())
        Next
    End Sub

    <Fact>
    Public Sub DailyAndMonthlyTriggersTakeTheHourMinuteAndDayBoxes()
        Dim daily As DialogSchedule = NewSchedule("Daily", "6")
        daily.RdoDaily.Checked = True
        daily.TxtPassword.Text = "secret"
        ClickOn(daily, "OK_Button_Click")
        Dim everyDay As DailyTrigger = New Scheduler().Tasks("Daily (ConfigSafe)").Triggers.Single()
        ' A daily trigger gets interval 1 and the hour and minute boxes ("6", "30").
        Assert.Equal("6:30 every 1", everyDay.Hour & ":" & everyDay.Minute & " every " & everyDay.DaysInterval)

        Dim monthly As DialogSchedule = NewSchedule("Monthly", "7")
        monthly.RdoMonthly.Checked = True
        ' The day-of-month list is zero-based from day 1, so index 14 saves day 15.
        monthly.CmbDayOfTheMonth.SelectedIndex = 14
        monthly.TxtPassword.Text = "secret"
        ClickOn(monthly, "OK_Button_Click")
        Dim everyMonth As MonthlyTrigger = New Scheduler().Tasks("Monthly (ConfigSafe)").Triggers.Single()
        Assert.Equal("7:30 on 15", everyMonth.Hour & ":" & everyMonth.Minute & " on " & String.Join(",", everyMonth.Days))
    End Sub

    <Fact>
    Public Sub DeleteScheduleListsOnlyConfigSafeTasksAndDeletesTheChosenOne()
        ' Three tasks are created directly, and only two carry the " (ConfigSafe)" suffix.
        ' "Backup" must stay out of the dialog's list and survive the deletion.
        Environment.SetEnvironmentVariable("TASKSCHEDULER_FOLDER", Path.Combine(NewDataFolder(), "Tasks"))
        Dim scheduler As New Scheduler
        For Each name As String In {"Backup", "Nightly (ConfigSafe)", "Weekly (ConfigSafe)"}
            Dim task As Task = scheduler.Tasks.NewTask(name)
            task.SetAccountInformation("me", "secret")
            task.Save()
        Next
        Dim dialog As New DialogDeleteSchedule
        ClickOn(dialog, "DialogDeleteSchedule_Load")

        Assert.Equal({"Nightly (ConfigSafe)", "Weekly (ConfigSafe)"}, Names(dialog.LstTasks.Items))
        dialog.LstTasks.SelectedIndex = 0
        ' Index 0 is "Nightly (ConfigSafe)". Afterwards only the other suffixed task and "Backup"
        ' remain.
        ClickOn(dialog, "OK_Button_Click")

        Assert.Equal({"Backup", "Weekly (ConfigSafe)"}, scheduler.Tasks.Select(Function(t) t.Name).ToArray())
    End Sub

#End Region

#Region "Folder policy and file filters"

    ''' <summary>
    ''' The folder rows the policy editor added after its own controls.
    ''' </summary>
    Private Shared Function Rows(ByVal dialog As DialogFolderPolicy) As Control()
        ' The private IniElementCount holds how many controls the dialog had before it added
        ' folder rows, so skipping that many leaves only the rows. In each row, Controls(0) holds
        ' the folder, Controls(1) the subfolder check box and Controls(2) the file-type text.
        Dim first As Integer = dialog.GetType().GetField("IniElementCount", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog)
        Return dialog.Controls.Cast(Of Control)().Skip(first).ToArray()
    End Function

    Private Shared Function OpenPolicyEditor() As DialogFolderPolicy
        Dim dialog As New DialogFolderPolicy
        ClickOn(dialog, "DialogFolderPolicy_Load")
        Return dialog
    End Function

    <Fact>
    Public Sub PolicyEditorAddsEditsDeletesAndSavesFolders()
        Dim folder As String = NewDataFolder()
        Dim engine As CSCOMOBJECTLib.SnapshotManager = CreateObject("CSComObject.SnapshotManager")
        Dim a As String = Path.Combine(folder, "A"), b As String = Path.Combine(folder, "B"), c As String = Path.Combine(folder, "C")
        For Each element As String In {a, b}
            ' Category 2 is the folder category used throughout these tests. Folders A and B are
            ' only recorded in the policy, while C is created on disk because the folder browser
            ' picks it.
            engine.AddPolicyElement("Custom Policy", 2, element)
            engine.AddPolicyElementFilter("Custom Policy", 2, element, "txt")
        Next
        Directory.CreateDirectory(c)
        Dim dialog As DialogFolderPolicy = OpenPolicyEditor()

        dialog.FolderBrowserDialog1.SelectedPath = c
        ' Add first opens the folder browser, answered OK with C, then the filter editor, where
        ' "ini" is added as a new name before OK.
        AnswerBoxes(Sub() ClickOn(dialog, "BtnAdd_Click"),
                    Sub(browser) browser.DialogResult = DialogResult.OK,
                    Sub(box)
                        Dim editor As DialogFileFilterEditor = box
                        editor.TxtFilterName.Text = "ini"
                        ClickOn(editor, "BtnAddToFileFilters_Click")
                        ClickOn(editor, "OK_Button_Click")
                    End Sub)
        ' Clicking row 0's file-type box makes folder A current for Edit, which switches it to all
        ' files.
        CallPrivate(dialog, "TB_FileType_Click", Rows(dialog)(0).Controls(2), EventArgs.Empty)
        AnswerBoxes(Sub() ClickOn(dialog, "BtnEdit_Click"),
                    Sub(box)
                        Dim editor As DialogFileFilterEditor = box
                        editor.RdoAll.Checked = True
                        ClickOn(editor, "OK_Button_Click")
                    End Sub)
        ' Clicking row 1's folder box selects B for deletion. OK then saves A and C.
        CallPrivate(dialog, "TB_Folder_Click", Rows(dialog)(1).Controls(0), EventArgs.Empty)
        ClickOn(dialog, "BtnDelete_Click")
        ClickOn(dialog, "OK_Button_Click")

        Dim reopened As DialogFolderPolicy = OpenPolicyEditor()
        ' Row text joins each filter as " <name>", so C reads " <ini>", while all files reads
        ' plain "All files".
        Assert.Equal({a & "|All files", c & "| <ini>"}, Rows(reopened).Select(Function(row) row.Controls(0).Text & "|" & row.Controls(2).Text).ToArray())
        ' The row added through the browser is saved with NoSubFolder 1. The next test shows that
        ' NoSubFolder 0 loads as a checked box.
        Assert.Equal(1, CInt(engine.GetPolicyElementProperty("Custom Policy", 2, c, "NoSubFolder")))
    End Sub

    <Fact>
    Public Sub FilterNamesRoundTripWholeThroughThePolicyEditor()
        Dim folder As String = NewDataFolder()
        Dim engine As CSCOMOBJECTLib.SnapshotManager = CreateObject("CSComObject.SnapshotManager")
        engine.AddPolicyElement("Custom Policy", 2, folder)
        engine.SetPolicyElementProperty("Custom Policy", 2, folder, "NoSubFolder", 0)
        engine.AddPolicyElementFilter("Custom Policy", 2, folder, "txt")
        engine.AddPolicyElementFilter("Custom Policy", 2, folder, "log")

        Dim dialog As DialogFolderPolicy = OpenPolicyEditor()
        Dim row As Control = Rows(dialog).Single()
        Assert.Equal(folder, row.Controls(0).Text)
        Assert.True(CType(row.Controls(1), CheckBox).Checked)
        ' Two filters load in stored order as " <txt> <log>". Saving without edits must split that
        ' text back into exactly "txt" and "log".
        Assert.Equal(" <txt> <log>", row.Controls(2).Text)
        ClickOn(dialog, "OK_Button_Click")

        Dim count As Integer = engine.GetPolicyElementFilterCount("Custom Policy", 2, folder)
        Assert.Equal({"txt", "log"}, Enumerable.Range(0, count).Select(Function(i) engine.GetPolicyElementFilterName("Custom Policy", 2, folder, i)).ToArray())
        Assert.Equal(0, CInt(engine.GetPolicyElementProperty("Custom Policy", 2, folder, "NoSubFolder")))
    End Sub

    Private Shared Function OpenFilterEditor(ByVal filterText As String) As DialogFileFilterEditor
        ' CurrentFiletype is shared between the policy editor and the filter editor: the filter
        ' editor reads the row text from it on load and writes it back on OK. Each call replaces
        ' it with a new box.
        DialogFolderPolicy.CurrentFiletype = New TextBox With {.Text = filterText}
        Dim editor As New DialogFileFilterEditor
        ClickOn(editor, "DialogFileFilterEditor_Load")
        Return editor
    End Function

    <Fact>
    Public Sub FilterEditorPicksFindsTypesRemovesAndClearsIntoTheFolderRowText()
        Dim editor As DialogFileFilterEditor = OpenFilterEditor(" <doc>")
        Assert.Equal({"doc"}, Names(editor.LstFileFilters.Items))
        ClickOn(editor, "BtnClearFileFilter_Click")
        Assert.Empty(editor.LstFileFilters.Items)
        ' With the list empty, OK is disabled, so an empty filter cannot be saved.
        Assert.False(editor.OK_Button.Enabled)
        editor.RdoAll.Checked = True
        Assert.Equal({"All files"}, Names(editor.LstFileFilters.Items))
        editor.RdoOthers.Checked = True
        Assert.Empty(editor.LstFileFilters.Items)

        ' Find matches by the start of the name, so "lo" finds "log". Each match is then moved
        ' into the filter list.
        For Each typed As String In {"txt", "lo"}
            editor.TxtFilterName.Text = typed
            ClickOn(editor, "BtnFindItemFieleType_Click")
            ClickOn(editor, "btnMoveToFileFilter_Click")
        Next
        editor.TxtFilterName.Text = "myx"
        ' "myx" is added as typed without a lookup. The list shows the three names sorted, not in
        ' the order they were added.
        ClickOn(editor, "BtnAddToFileFilters_Click")
        Assert.Equal({"log", "myx", "txt"}, Names(editor.LstFileFilters.Items))
        editor.LstFileFilters.SelectedItem = "myx"
        ClickOn(editor, "BtnRemoveItem_Click")
        ClickOn(editor, "OK_Button_Click")

        ' After "myx" is removed, OK writes the remaining names in list order in the " <name>"
        ' form.
        Assert.Equal(" <log> <txt>", DialogFolderPolicy.CurrentFiletype.Text)
        ' Row text "All files" reopens as the single "All files" item rather than being parsed as
        ' a filter name.
        Assert.Equal("All files", OpenFilterEditor("All files").LstFileFilters.Items(0))
    End Sub

    <Fact>
    Public Sub FilterEditorRefusesCharactersDuplicatesAndUnknownTypes()
        Dim editor As DialogFileFilterEditor = OpenFilterEditor(" <txt>")

        ' The four refusals each raise one message, answered OK in turn. The returned text keeps
        ' them in order, separated by "|", which the Split below relies on.
        Dim shown As String = AnswerBoxes(Sub()
                                              ' The key press is sent to the handler directly.
                                              ' Typing "/" is refused with a message.
                                              CallPrivate(editor, "TxtFilterName_KeyPress", editor.TxtFilterName, New KeyPressEventArgs("/"c))
                                              editor.TxtFilterName.Text = "txt"
                                              ClickOn(editor, "BtnAddToFileFilters_Click")
                                              editor.TxtFilterName.Text = "txt"
                                              ClickOn(editor, "BtnFindItemFieleType_Click")
                                              editor.TxtFilterName.Text = "zzz"
                                              ClickOn(editor, "BtnFindItemFieleType_Click")
                                          End Sub,
                                          Sub(box) box.DialogResult = DialogResult.OK,
                                          Sub(box) box.DialogResult = DialogResult.OK,
                                          Sub(box) box.DialogResult = DialogResult.OK,
                                          Sub(box) box.DialogResult = DialogResult.OK)

        Dim boxes As String() = shown.Split("|"c)
        Assert.Contains("The character ""/"" cannot be used", boxes(0))
        Assert.Contains("""txt"" is already in the list", boxes(1))
        Assert.Contains("""txt"" is already chosen", boxes(2))
        Assert.Contains("No file type starts with ""zzz""", boxes(3))
        ' None of the refused input changes the list, which still holds only the loaded "txt".
        Assert.Equal({"txt"}, Names(editor.LstFileFilters.Items))
    End Sub

#End Region

    <Fact>
    Public Sub AboutBoxOpensFromTheHelpMenuAndClosesOnOK()
        Dim form As FrmIntrusionIdentikit = NewMainForm(NewDataFolder())
        Dim version As String = Nothing

        ' ToolStripMenuItem2 is the Help menu's About entry. The returned text starts with the
        ' box's title, and the handler reads the version label before pressing OK.
        Dim shown As String = AnswerBoxes(Sub() ClickOn(form, "ToolStripMenuItem2_Click"),
                                          Sub(box)
                                              version = CType(box, About_ConfigSafe_V8).LabVersion.Text
                                              ClickOn(box, "OK_Button_Click")
                                          End Sub)

        Assert.StartsWith("About ConfigSafe", shown)
        Assert.Equal("Version 8.6.3", version)
        ' After OK no About form is visible among the open forms, so the box really closed rather
        ' than just returning.
        Assert.Equal(0, Application.OpenForms.OfType(Of About_ConfigSafe_V8)().Count(Function(f) f.Visible))
    End Sub

End Class
