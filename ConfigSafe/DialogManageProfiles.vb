''' <summary>
''' Shows and edits three snapshot profile settings through the shared
''' FrmIntrusionIdentikit.mySnapshotComobj object: default store location, maximum snapshots and
''' default policy document. Load fills the policy combo and both text boxes from profile
''' properties. The folder button only changes the text box. OK checks the snapshot count, writes
''' all three properties, reads them back, and closes with OK. Cancel closes without writing
''' anything.
''' </summary>
Public Class DialogManageProfiles

    Private LocalRM As New System.Resources.ResourceManager("ConfigSafe.LocalStrings", GetType(DialogManageProfiles).Assembly)

    ''' <summary>
    ''' OK uses these names to turn the combo text into the stored value. Only an exact match with
    ''' the Default name selects element 1; any other text, typed or chosen, stores the Custom name.
    ''' </summary>
    Private PolicyDocTmpName() As String = {LocalRM.GetString("DialogManageProfiles.Custom"), _
                                            LocalRM.GetString("DialogManageProfiles.Default")}

    Private Sub DialogManageProfiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadPolicyDocCmb()
        TxtMngProStoreLoc.Text = FrmIntrusionIdentikit.mySnapshotComobj.GetProfileProperty("DefStoreLocation")
        TxtMngProMaxSnap.Text = FrmIntrusionIdentikit.mySnapshotComobj.GetProfileProperty("MaxShaphots").ToString()
    End Sub

    Private Sub LoadPolicyDocCmb()
        Dim xx As Integer
        Dim value As String
        Dim Count As Integer
        Dim PolicyDocName(2) As String
        PolicyDocName(0) = LocalRM.GetString("DialogManageProfiles.Custom")
        PolicyDocName(1) = LocalRM.GetString("DialogManageProfiles.Default")

        CmbPolicyDoc.Items.Clear()

        value = ""

        Count = FrmIntrusionIdentikit.mySnapshotComobj.GetPolicyDocCount()

        ' If the count is zero or negative, the combo is left empty and its text is not set.
        If (Count > 0) Then

            For xx = 0 To Count - 1

                value = PolicyDocName(xx)

                ' VB treats Nothing as equal to "", so the unset third element is skipped like an
                ' empty string.
                If (value <> "") Then
                    CmbPolicyDoc.Items.Insert(xx, value)
                End If

            Next
            ' Default Combo text.
            CmbPolicyDoc.Text = PolicyDocName(0)
        End If

    End Sub

    Private Sub BtnMngProStoreLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMngProStoreLoc.Click
        ' The browser starts at the stored location, not at an unsaved path typed into the text
        ' box.
        FolderBrowserDialog1.SelectedPath = FrmIntrusionIdentikit.mySnapshotComobj.GetProfileProperty("DefStoreLocation")

        If (Me.FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            TxtMngProStoreLoc.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim xIndex As Integer = 0
        Dim xMaxSnap As Integer

        If (CmbPolicyDoc.Text = PolicyDocTmpName(1)) Then
            xIndex = 1
        End If

        ' Non-numeric or empty text, or a value outside -32768 to 32767, is refused with a message
        ' before any profile property is written, and the dialog stays open.
        Dim xMaxSnapShort As Short
        If Not Short.TryParse(TxtMngProMaxSnap.Text, xMaxSnapShort) Then
            MsgBox(LocalRM.GetString("DialogManageProfiles.MSG_1"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            Exit Sub
        End If
        ' Example: "50" parses to 50 and is passed on as an Integer; "40000" fails the Short parse
        ' and is refused.
        xMaxSnap = xMaxSnapShort

        FrmIntrusionIdentikit.mySnapshotComobj.SetProfileProperty("MaxShaphots", xMaxSnap)
        FrmIntrusionIdentikit.mySnapshotComobj.SetProfileProperty("DefStoreLocation", TxtMngProStoreLoc.Text)
        FrmIntrusionIdentikit.mySnapshotComobj.SetProfileProperty("DefPlicyDoc", PolicyDocTmpName(xIndex))

        ' Reload data.
        CmbPolicyDoc.Text = FrmIntrusionIdentikit.mySnapshotComobj.GetProfileProperty("DefPlicyDoc")
        TxtMngProStoreLoc.Text = FrmIntrusionIdentikit.mySnapshotComobj.GetProfileProperty("DefStoreLocation")
        TxtMngProMaxSnap.Text = FrmIntrusionIdentikit.mySnapshotComobj.GetProfileProperty("MaxShaphots").ToString()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' No profile property is written on this path.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
