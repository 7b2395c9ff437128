Public Class DialogSnapshotProperties

    ''' <summary>
    ''' This method initialize the dialog box
    ''' </summary>
    Private Sub DialogSnapshotProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load the snapshot list
        Call LoadLstSnapshotList()
    End Sub

    ''' <summary>
    ''' This event select a snapshot property
    ''' </summary>
    Private Sub LstSnapshotList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstSnapshotList.SelectedIndexChanged
        'Select the correct snapshot
        Me.TxtMngSnpName.Text = Me.LstSnapshotList.SelectedItem

        ' SelectedItem is Nothing after the list is cleared or nothing is chosen; VB compares
        ' Nothing as equal to "", so no lookups run then.
        If Me.LstSnapshotList.SelectedItem <> "" Then

            ' These lookups key on the name box set just above, so that assignment has to stay
            ' first.
            Me.TxtMngSnpCreatioTime.Text = FrmIntrusionIdentikit.mySnapshotComobj.GetSnapshotProperty(Me.TxtMngSnpName.Text, "CreationTime")
            Me.TxtMngSnpRestoreTime.Text = FrmIntrusionIdentikit.mySnapshotComobj.GetSnapshotProperty(Me.TxtMngSnpName.Text, "RestoreTime")
            Me.TxtMngSnpName.Text = Me.LstSnapshotList.SelectedItem
            Me.TxtMngSnpLocation.Text = FrmIntrusionIdentikit.mySnapshotComobj.GetSnapshotProperty(Me.TxtMngSnpName.Text, "Location")
            Me.TxtMngSnpDesc.Text = FrmIntrusionIdentikit.mySnapshotComobj.GetSnapshotProperty(Me.TxtMngSnpName.Text, "Description")
        End If

    End Sub

    ''' <summary>
    ''' This method loads a snapshot list box
    ''' </summary>
    Private Sub LoadLstSnapshotList()
        'Reset the listbox
        Me.LstSnapshotList.Items.Clear()

        Dim compteur As Integer

        'Load all the snapshot names to the list box
        For compteur = 0 To FrmIntrusionIdentikit.mySnapshotComobj.GetSnapshotCount - 1

            Dim SnapshotName As String

            SnapshotName = FrmIntrusionIdentikit.mySnapshotComobj.GetSnapshotName(compteur)
            ' Inserting at the loop index into a cleared list keeps each list index equal to the
            ' snapshot index.
            Me.LstSnapshotList.Items.Insert(compteur, SnapshotName)

        Next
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
