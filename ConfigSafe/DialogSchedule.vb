Imports System.Resources
Imports TaskScheduler

Public Class DialogSchedule
    ''' <summary>
    ''' One Scheduler serves both to create the task and to look up and delete it when saving fails.
    ''' </summary>
    Dim sched As New Scheduler
    ''' <summary>
    ''' Every message, caption and combo default in this dialog is read from the
    ''' ConfigSafe.LocalStrings resources of this assembly.
    ''' </summary>
    Dim LocalRM As New ResourceManager("ConfigSafe.LocalStrings", GetType(DialogSchedule).Assembly)

    Private Sub schedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        OK_Button.Enabled = False
        GrpSelectTrigger.Enabled = False
        GrpSelectDateTime.Enabled = False

        ' The restore point option can only be ticked when the snapshot COM object reports System
        ' Restore as enabled.
        SysRestorePoint.Enabled = CBool(FrmIntrusionIdentikit.mySnapshotComobj.IsSystemRestoreEnabled())

        ' These resource defaults put text in the hour and minute boxes, which is what lets
        ' RdoDaily_CheckedChanged enable OK straight away.
        CmbHours.Text = LocalRM.GetString("DialogSchedule.CmbHours_TEXT")
        CmbMinutes.Text = LocalRM.GetString("DialogSchedule.CmbMinutes_TEXT")
        CmbDayOfTheWeek.Text = LocalRM.GetString("DialogSchedule.CmbDayOfTheWeek_TEXT")
        CmbDayOfTheMonth.Text = LocalRM.GetString("DialogSchedule.CmbDayOfTheMonth_TEXT")
        TxtPassword.Text = ""
        TxtUserName.Text = Environment.UserName

        ' Runs last so every trigger starts unchecked and OK starts disabled.
        ResetSchedTriggerRadioBtn()

    End Sub

    ''' <summary>
    ''' Builds and saves the task named TaskName from the dialog's controls. It returns nothing; a
    ''' refused hour, minute or weekday disables OK and exits before anything is saved, and every
    ''' other failure is shown as MSG_4 and swallowed.
    ''' </summary>
    Private Sub AddTask(ByVal TaskName As String)

        ' ObjPath is joined with no separator, so it must already end with one, while CurrentPath
        ' is given a backslash here.
        Dim objExe As String = FrmIntrusionIdentikit.ObjPath & "csscheduler.exe"
        Dim WorkingDir As String = FrmIntrusionIdentikit.CurrentPath & "\csworkingdir"

        Try

            Dim newTask As Task = sched.Tasks.NewTask(TaskName)

            newTask.ApplicationName = objExe
            ' The ticked restore point box passes " /s" to the program and an unticked one passes
            ' " /n".
            If SysRestorePoint.Checked = True Then
                newTask.Parameters = " /s"
            Else
                newTask.Parameters = " /n"
            End If

            newTask.Comment = "Snapshot Schedule"
            newTask.Creator = TxtUserName.Text

            newTask.Flags = TaskFlags.Interactive

            ' Throw the task away if it runs too long. In this case, run for 1 hour maximum.
            newTask.MaxRunTime = New TimeSpan(1, 0, 0)
            ' Set the priority to High
            newTask.Priority = System.Diagnostics.ProcessPriorityClass.High

            ' Set the working directory
            newTask.WorkingDirectory = WorkingDir

            ' If you chooose Time Trigger
            If RdoOneTimeOnly.Checked = True Then
                ' The one-time trigger runs one minute after OK is clicked, so a click at 10:15:30
                ' schedules the run for 10:16:30.
                newTask.Triggers.Add(New RunOnceTrigger(Date.Now.AddMinutes(1)))
            End If

            ' If you chooose Logon Trigger
            If RdoLogon.Checked = True Then
                newTask.Triggers.Add(New OnLogonTrigger)
            End If

            'If you chooose Daily Trigger
            If RdoDaily.Checked = True Then
                ' Each trigger option is a separate If, so the task gets one trigger for each
                ' checked radio button.
                Dim HourTrigger As Short
                ' Text that is not a number throws here; the outer Catch then shows MSG_4, OK
                ' stays enabled and the dialog closes.
                HourTrigger = Convert.ToInt16(CmbHours.Text)
                ' Hours must fall in 0 to 23; "24" disables OK, shows MSG_1 and leaves the task
                ' unsaved.
                If HourTrigger > 23 Or HourTrigger < 0 Then
                    OK_Button.Enabled = False
                    MsgBox(LocalRM.GetString("DialogSchedule.MSG_1"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
                    Exit Sub
                Else
                    OK_Button.Enabled = True
                End If

                Dim MinuteTrigger As Short
                MinuteTrigger = Convert.ToInt16(CmbMinutes.Text)
                ' Minutes must fall in 0 to 59; "60" is refused the same way with MSG_2.
                If MinuteTrigger > 59 Or MinuteTrigger < 0 Then
                    OK_Button.Enabled = False
                    MsgBox(LocalRM.GetString("DialogSchedule.MSG_2"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
                    Exit Sub
                Else
                    OK_Button.Enabled = True
                End If

                newTask.Triggers.Add(New DailyTrigger(HourTrigger, MinuteTrigger, 1))
            End If

            'If you chooose Weekly Trigger
            If RdoWeekly.Checked = True Then
                Dim HourTrigger As Short
                HourTrigger = Convert.ToInt16(CmbHours.Text)
                If HourTrigger > 23 Or HourTrigger < 0 Then
                    OK_Button.Enabled = False
                    MsgBox(LocalRM.GetString("DialogSchedule.MSG_1"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
                    Exit Sub
                Else
                    OK_Button.Enabled = True
                End If

                Dim MinuteTrigger As Short
                MinuteTrigger = Convert.ToInt16(CmbMinutes.Text)
                If MinuteTrigger > 59 Or MinuteTrigger < 0 Then
                    OK_Button.Enabled = False
                    MsgBox(LocalRM.GetString("DialogSchedule.MSG_2"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
                    Exit Sub
                Else
                    OK_Button.Enabled = True
                End If

                ' The index is mapped to Sunday through Saturday in that order, so the resource
                ' list for this box must start with Sunday. Typed text leaves the index at -1,
                ' which reaches Case Else: no task is saved and OK waits for a day to be picked.
                Select Case CmbDayOfTheWeek.SelectedIndex
                    Case 0 ' Sunday
                        newTask.Triggers.Add(New WeeklyTrigger(HourTrigger, MinuteTrigger, DaysOfTheWeek.Sunday))
                    Case 1 ' Monday
                        newTask.Triggers.Add(New WeeklyTrigger(HourTrigger, MinuteTrigger, DaysOfTheWeek.Monday))
                    Case 2 ' Tuesday
                        newTask.Triggers.Add(New WeeklyTrigger(HourTrigger, MinuteTrigger, DaysOfTheWeek.Tuesday))
                    Case 3 ' Wednesday
                        newTask.Triggers.Add(New WeeklyTrigger(HourTrigger, MinuteTrigger, DaysOfTheWeek.Wednesday))
                    Case 4 ' Thursday
                        newTask.Triggers.Add(New WeeklyTrigger(HourTrigger, MinuteTrigger, DaysOfTheWeek.Thursday))
                    Case 5 ' Friday
                        newTask.Triggers.Add(New WeeklyTrigger(HourTrigger, MinuteTrigger, DaysOfTheWeek.Friday))
                    Case 6 ' Saturday
                        newTask.Triggers.Add(New WeeklyTrigger(HourTrigger, MinuteTrigger, DaysOfTheWeek.Saturday))
                    Case Else
                        OK_Button.Enabled = False
                        MsgBox(LocalRM.GetString("DialogSchedule.MSG_3"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
                        Exit Sub
                End Select
            End If

            'If you chooose Monthly Trigger
            Dim DayTrigger() As Integer = {1}
            ' The monthly day is read whatever trigger is chosen and defaults to the 1st; only a
            ' day picked from the list replaces it, so a typed day leaves the task on day 1.
            If CmbDayOfTheMonth.SelectedIndex >= 0 Then
                ' Picking "15" gives the array {15}; the Short from Convert.ToInt16 widens into
                ' the Integer element.
                DayTrigger(0) = Convert.ToInt16(CmbDayOfTheMonth.Text)
            End If

            If RdoMonthly.Checked = True Then
                Dim HourTrigger As Short
                HourTrigger = Convert.ToInt16(CmbHours.Text)
                If HourTrigger > 23 Or HourTrigger < 0 Then
                    OK_Button.Enabled = False
                    MsgBox(LocalRM.GetString("DialogSchedule.MSG_1"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
                    Exit Sub
                Else
                    OK_Button.Enabled = True
                End If


                Dim MinuteTrigger As Short
                MinuteTrigger = Convert.ToInt16(CmbMinutes.Text)
                If MinuteTrigger > 59 Or MinuteTrigger < 0 Then
                    OK_Button.Enabled = False
                    MsgBox(LocalRM.GetString("DialogSchedule.MSG_2"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
                    Exit Sub
                Else
                    OK_Button.Enabled = True
                End If

                newTask.Triggers.Add(New MonthlyTrigger(HourTrigger, MinuteTrigger, DayTrigger))

            End If

            ' Add information about the account that will be used when the task is executed
            ' This is required due to a bug in the Scheduler and you should always do this
            ' Not doing this will create a task that ALWAYS runs under SYSTEM.

            Try

                ' The account has to be set before Save, so that the stored task carries it.
                newTask.SetAccountInformation(TxtUserName.Text, TxtPassword.Text)
                newTask.Save()

            Catch

                ' Remove the task
                Dim info As Task = sched.Tasks(TaskName)
                ' A failed save may still have left the task stored under its name, so any task
                ' found under that name is deleted before the error is shown.
                If Not info Is Nothing Then
                    sched.Tasks.Delete(TaskName)
                End If
                MsgBox(String.Format(LocalRM.GetString("DialogSchedule.MSG_4"), TaskName), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))

            End Try

        Catch
            ' Catches failures from before the save, such as NewTask or a non-numeric hour or
            ' minute, and reports them with the same message.
            MsgBox(String.Format(LocalRM.GetString("DialogSchedule.MSG_4"), TaskName), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
        End Try

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' An empty password is refused before any task is built, and the dialog stays open.
        If TxtPassword.Text = "" Then
            MsgBox(LocalRM.GetString("DialogSchedule.MSG_5"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
        Else
            ' The suffix is added to the task's name only, so "Nightly" becomes the task
            ' "Nightly (ConfigSafe)" and the box keeps the typed name.
            AddTask(TxtTaskName.Text & " (ConfigSafe)")
            ' A time or weekday that AddTask refused has disabled OK; the dialog then stays open so
            ' that it can be corrected.
            If Not OK_Button.Enabled Then Exit Sub
            ' Unchecking the radio buttons in the reset raises their CheckedChanged handlers, and
            ' the daily, weekly and monthly ones re-enable the date/time group; the groups are
            ' therefore disabled after the reset, not before it.
            OK_Button.Enabled = False
            ResetSchedTriggerRadioBtn()
            GrpSelectTrigger.Enabled = False
            GrpSelectDateTime.Enabled = False
            ' AddTask shows its own errors and never throws, so apart from a refused time or
            ' weekday the result is OK whether or not the task was saved.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes without building any task.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TxtTaskName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTaskName.TextChanged
        ' The trigger group is enabled by the first non-empty task name.
        If TxtTaskName.Text <> "" Then
            GrpSelectTrigger.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' CheckedChanged also fires when a button is unchecked, so this handler and the ones below
    ''' also run when the user switches away from the option.
    ''' </summary>
    Private Sub RdoDaily_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoDaily.CheckedChanged
        GrpSelectDateTime.Enabled = True
        CmbHours.Enabled = True
        CmbMinutes.Enabled = True
        CmbDayOfTheWeek.Enabled = False
        CmbDayOfTheMonth.Enabled = False
        ' With the resource defaults from Load, both boxes already hold text, so OK is enabled as
        ' soon as Daily is chosen.
        If CmbHours.Text <> "" And CmbMinutes.Text <> "" Then
            OK_Button.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' OK is left as it is; choosing a weekday in CmbDaysOfTheWeek_SelectedIndexChanged is what
    ''' enables it.
    ''' </summary>
    Private Sub RdoWeekly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoWeekly.CheckedChanged
        GrpSelectDateTime.Enabled = True
        CmbHours.Enabled = True
        CmbMinutes.Enabled = True
        CmbDayOfTheWeek.Enabled = True
        CmbDayOfTheMonth.Enabled = False
    End Sub

    ''' <summary>
    ''' As with Weekly, OK is not touched here; the monthly day defaults to 1 in AddTask if none is
    ''' picked.
    ''' </summary>
    Private Sub RdoMonthly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoMonthly.CheckedChanged
        GrpSelectDateTime.Enabled = True
        CmbHours.Enabled = True
        CmbMinutes.Enabled = True
        CmbDayOfTheWeek.Enabled = False
        CmbDayOfTheMonth.Enabled = True
    End Sub

    ''' <summary>
    ''' A one-time run needs no time of its own, since AddTask sets it one minute ahead, so OK is
    ''' ready at once.
    ''' </summary>
    Private Sub RdoOneTimeOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoOneTimeOnly.CheckedChanged
        GrpSelectDateTime.Enabled = False
        OK_Button.Enabled = True
    End Sub

    Private Sub RdoComputerStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GrpSelectDateTime.Enabled = False
        OK_Button.Enabled = True
    End Sub

    ''' <summary>
    ''' A logon trigger needs no time, so the date/time group is disabled and OK is ready.
    ''' </summary>
    Private Sub RdoLogon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoLogon.CheckedChanged
        GrpSelectDateTime.Enabled = False
        OK_Button.Enabled = True
    End Sub

    Private Sub CmbDaysOfTheWeek_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDayOfTheWeek.SelectedIndexChanged
        ' This handler only ever enables OK; AddTask still refuses an index outside 0 to 6.
        If CmbHours.Text <> "" And CmbMinutes.Text <> "" And CmbDayOfTheWeek.Text <> "" Then
            OK_Button.Enabled = True
        End If
    End Sub

    Private Sub cmbHour_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbHours.SelectedIndexChanged
        ' Checks only the upper bound on each list pick; AddTask checks the full 0 to 23 range
        ' again when the task is built.
        Dim HourTrigger As Short
        HourTrigger = Convert.ToInt16(CmbHours.Text)
        If HourTrigger > 23 Then
            OK_Button.Enabled = False
            MsgBox(LocalRM.GetString("DialogSchedule.MSG_1"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
        Else
            OK_Button.Enabled = True
        End If
    End Sub

    Private Sub CmbMinute_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMinutes.SelectedIndexChanged
        Dim MinuteTrigger As Short
        ' Checks the minute on each pick from the list, using the same 0 to 59 range that AddTask
        ' applies.
        MinuteTrigger = Convert.ToInt16(CmbMinutes.Text)
        If MinuteTrigger > 59 Or MinuteTrigger < 0 Then
            OK_Button.Enabled = False
            MsgBox(LocalRM.GetString("DialogSchedule.MSG_2"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
        Else
            OK_Button.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the trigger choice, the task name and the password and disables OK. The last step
    ''' must come after the unchecking, because the logon and one-time handlers enable OK when their
    ''' buttons change.
    ''' </summary>
    Private Sub ResetSchedTriggerRadioBtn()
        RdoOneTimeOnly.Checked = False
        RdoLogon.Checked = False
        RdoDaily.Checked = False
        RdoWeekly.Checked = False
        RdoMonthly.Checked = False
        TxtTaskName.Text = ""
        TxtPassword.Text = ""
        OK_Button.Enabled = False
    End Sub

End Class
