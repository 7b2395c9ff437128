Public Class DialogRestoreSnapshot

    ''' <summary>
    ''' The base name must match the embedded LocalStrings resource, or GetString throws
    ''' MissingManifestResourceException.
    ''' </summary>
    Dim LocalRM As New System.Resources.ResourceManager("ConfigSafe.LocalStrings", GetType(DialogRestoreSnapshot).Assembly)

    ''' <summary>
    ''' This method initializes the dialog box
    ''' </summary>
    Private Sub DialogRestoreSnapshot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Disable the OK button
        Me.OK_Button.Enabled = False

        'Load the snapshot list
        Call LoadSnapshotList()

        'Select the last selected snapshot
        If FrmIntrusionIdentikit.LastSelectedViewSnapshot <> "" And Me.SnapshotList.FindStringExact(FrmIntrusionIdentikit.LastSelectedViewSnapshot) <> -1 Then
            ' FindStringExact takes the item whose whole name is the saved name, ignoring case, so
            ' "Mon" does not select "Monday". Setting SelectedIndex raises SelectedIndexChanged,
            ' which enables OK.
            Me.SnapshotList.SelectedIndex = Me.SnapshotList.FindStringExact(FrmIntrusionIdentikit.LastSelectedViewSnapshot)
        Else
            ' This only sets placeholder text. No index is selected, so OK stays disabled until
            ' the user picks a snapshot.
            Me.SnapshotList.Text = LocalRM.GetString("DialogRestoreSnapshot.SnapshotList_TEXT")
        End If
        Me.SnapshotList.Select()
    End Sub

    ''' <summary>
    ''' This event selects a snapshot in the list
    ''' </summary>
    Private Sub SnapshotList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SnapshotList.SelectedIndexChanged, SnapshotList.TextChanged

        ' OK is enabled only while the box holds a listed snapshot's name, so text edited after a
        ' pick disables it again.
        If Me.SnapshotList.Items.Contains(Me.SnapshotList.Text) Then
            Me.OK_Button.Enabled = True
        Else
            Me.OK_Button.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This method loads the snapshot list
    ''' </summary>
    Private Sub LoadSnapshotList()

        'Empty the list
        Me.SnapshotList.Items.Clear()

        'Load all the Snapshots to the drop list box
        Dim compteur As Integer

        For compteur = 0 To FrmIntrusionIdentikit.mySnapshotComobj.GetSnapshotCount - 1

            Dim SnapshotName As String

            SnapshotName = FrmIntrusionIdentikit.mySnapshotComobj.GetSnapshotName(compteur)
            ' Items keep the snapshot object's index order. Item 0 is then removed after the loop
            ' as the current snapshot.
            Me.SnapshotList.Items.Insert(compteur, SnapshotName)

        Next

        'Remove the current snapshot from the list
        Me.SnapshotList.Items.RemoveAt(0)
    End Sub

    ''' <summary>
    ''' This method restores the snapshot
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'Publish the selected options
        Me.DialogResult = Windows.Forms.DialogResult.OK

        'Disable the dialog box
        Me.Enabled = False

        'Restores the snapshot
        FrmIntrusionIdentikit.mySnapshotComobj.RestoreSnapshot(Me.SnapshotList.Text)

        'Enable the dialog box
        Me.Enabled = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' This method cancels the event
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        'Don't publish the options
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
