' Collects a snapshot name and asks the shared snapshot object on FrmIntrusionIdentikit to create
' a snapshot, using the profile's default store location and policy document. Load disables OK and
' turns the restore point option off when system restore is unavailable. Typing a name enables OK.
' OK validates the name, creates the snapshot and closes with an OK result.
Imports System.Resources

Public Class DialogCreateSnapshot

    ''' <summary>
    ''' Looks up localized message and title strings from the ConfigSafe.LocalStrings resources in
    ''' this assembly.
    ''' </summary>
    Private LocalRM As ResourceManager = New ResourceManager("ConfigSafe.LocalStrings", GetType(DialogCreateSnapshot).Assembly)
    Private Sub DialogCreateSnapshot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OK_Button.Enabled = False
        RestorePoint.Enabled = FrmIntrusionIdentikit.mySnapshotComobj.IsSystemRestoreEnabled()
        ' Unchecking the disabled box keeps fType at 0 in the OK handler.
        If RestorePoint.Enabled = False Then
            RestorePoint.Checked = False
        End If
        TxtSnapshotName.Text = ""
        TxtSnapshotName.Select()
    End Sub

    Private Sub TxtSnapshotName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSnapshotName.TextChanged
        ' OK is never disabled again if the text is cleared, so the OK handler still checks for an
        ' empty name.
        If TxtSnapshotName.Text <> "" Then
            OK_Button.Enabled = True
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim fStore, fPolicy As String
        Dim fType As Short
        fStore = FrmIntrusionIdentikit.mySnapshotComobj.GetProfileProperty("DefStoreLocation")
        fPolicy = FrmIntrusionIdentikit.mySnapshotComobj.GetProfileProperty("DefPlicyDoc")
        ' A checked restore point box makes fType 1 and an unchecked one leaves it 0.
        fType = 0
        If RestorePoint.Checked Then
            fType = 1
        End If

        ' An empty name, or one containing <, >, &, a double quote or a single quote, shows a
        ' message and leaves the dialog open. For example, "A&B" shows MSG_2.
        If TxtSnapshotName.Text = "" Then
            'no NAME specified
            MsgBox(LocalRM.GetString("DialogCreateSnapshot.MSG_1"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            Return

        ElseIf (TxtSnapshotName.Text.Contains("<")) Or (TxtSnapshotName.Text.Contains(">")) Or (TxtSnapshotName.Text.Contains("&")) Or (TxtSnapshotName.Text.Contains(Chr(34))) Or (TxtSnapshotName.Text.Contains("'")) Then
            'name contains illegal characters
            MsgBox(LocalRM.GetString("DialogCreateSnapshot.MSG_2"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            Return
        End If

        'pass all error checks

        Me.Enabled = False
        ' The form stays disabled while this synchronous call runs, so the user cannot click again
        ' during creation.
        FrmIntrusionIdentikit.mySnapshotComobj.CreateSnapshot(TxtSnapshotName.Text, fStore, fPolicy, fType)
        TxtSnapshotName.Text = ""

        Me.Enabled = True
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub
End Class
