' Lists scheduled tasks whose names contain "ConfigSafe" and deletes the one the user picks. The
' TaskScheduler library is reached through one Scheduler instance. Load fills the list with OK
' disabled, choosing a task enables OK, and OK deletes that task by name before closing.
Imports TaskScheduler
Imports System.Resources

Public Class DialogDeleteSchedule

    ''' <summary>
    ''' This one Scheduler instance is used for both listing and deleting tasks.
    ''' </summary>
    Private sched As New Scheduler
    Private LocalRM As ResourceManager = New ResourceManager("ConfigSafe.LocalStrings", GetType(DialogDeleteSchedule).Assembly)
    Private Sub DialogDeleteSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        OK_Button.Enabled = False
        LoadCmbTasks()

    End Sub

    Private Sub LoadCmbTasks()

        Dim t As TaskScheduler.Task
        LstTasks.Items.Clear()
        LstTasks.Text = ""

        For Each t In sched.Tasks
            ' String.Contains is case-sensitive, so a task named "configsafe" is not listed.
            If t.Name.Contains("ConfigSafe") Then
                LstTasks.Items.Add(t.Name)
            End If
        Next

    End Sub

    Private Sub DeleteTask(ByVal TaskName As String)
        Dim t As TaskScheduler.Task
        ' Looks the task up by name first, so a task that no longer exists gets a message instead
        ' of a delete call.
        t = sched.Tasks(TaskName)
        If Not t Is Nothing Then

            sched.Tasks.Delete(TaskName)
            LstTasks.Items.Clear()
            LoadCmbTasks()

        Else

            ' The missing task's name is inserted into the MSG_1 format string.
            MsgBox(String.Format(LocalRM.GetString("DialogDeleteSchedule.MSG_1"), TaskName), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
        End If

    End Sub

    Private Sub LstTasks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstTasks.SelectedIndexChanged

        ' OK is enabled only after a non-empty item is selected.
        If LstTasks.Text <> "" Then
            OK_Button.Enabled = True
        End If

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click


        ' The dialog closes with OK even when the named task was not found.
        DeleteTask(LstTasks.Text)
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub
End Class
