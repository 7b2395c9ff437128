#Region "Imports"

Imports System.Resources
#End Region

Public Class DialogDeleteSnapshot

#Region "Resources Management"

    Private LocalRM As New ResourceManager("ConfigSafe.LocalStrings", GetType(DialogDeleteSnapshot).Assembly)

#End Region

#Region "Form Loading"

    'Initialization
    Private Sub DialogDeleteSnapshot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Deactivate OK Button
        Me.OK_Button.Enabled = False
        'Load snapshot list
        LoadSnapshotList()
        ' FindStringExact matches the whole name, ignoring case, so the entry named as the last
        ' viewed snapshot is selected. If that was the first entry, it was removed and the default
        ' text shows.
        If ((FrmIntrusionIdentikit.LastSelectedViewSnapshot <> "") And Me.SnapshotList.FindStringExact(FrmIntrusionIdentikit.LastSelectedViewSnapshot) <> -1) Then
            Me.SnapshotList.SelectedIndex = Me.SnapshotList.FindStringExact(FrmIntrusionIdentikit.LastSelectedViewSnapshot)
        Else
            'Set the default text
            Me.SnapshotList.Text = LocalRM.GetString("DialogDeleteSnapshot.SnapshotList_TEXT")
        End If

    End Sub

#End Region

#Region "Snapshot loading"


    'Load all existing snapshot
    Private Sub LoadSnapshotList()
        SnapshotList.Items.Clear()
        Dim SnapshotCount As Integer = FrmIntrusionIdentikit.mySnapshotComobj.GetSnapshotCount()
        Dim SnapshotName As String
        Dim tmp As Integer
        For tmp = 0 To SnapshotCount - 1
            SnapshotName = FrmIntrusionIdentikit.mySnapshotComobj.GetSnapshotName(tmp)
            SnapshotList.Items.Insert(tmp, SnapshotName)
        Next
        ' Drops the first snapshot so it is never offered for deletion. With zero snapshots the
        ' list is empty here and RemoveAt throws.
        SnapshotList.Items.RemoveAt(0)
    End Sub
#End Region

#Region "Delete choosen snapshot with FrmIntrusionIdentikit.mySnapshotComobj.DeleteSnapshot(SnapshotList.Text)"


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Display confirm message
        Dim mrMsgBoxResult As MsgBoxResult
        mrMsgBoxResult = MsgBox(String.Format(LocalRM.GetString("DialogDeleteSnapshot.MSG_1"), SnapshotList.Text), MsgBoxStyle.YesNo, LocalRM.GetString("Program_Title"))
        If mrMsgBoxResult = MsgBoxResult.Yes Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ' Deletes by the shown name, because list indexes are offset by one.
            FrmIntrusionIdentikit.mySnapshotComobj.DeleteSnapshot(SnapshotList.Text)
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SnapshotList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SnapshotList.SelectedIndexChanged, SnapshotList.TextChanged
        ' OK is enabled only while the box holds a listed snapshot's name, so text edited after a
        ' pick disables it again.
        If Me.SnapshotList.Items.Contains(Me.SnapshotList.Text) Then
            Me.OK_Button.Enabled = True
        Else
            Me.OK_Button.Enabled = False
        End If
    End Sub

#End Region

End Class
