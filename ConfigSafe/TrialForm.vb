''' <summary>
''' Trial notice: shows LicenseModule.trialFormMsg and the trial links that the main form read from
''' trialurl.txt. Its buttons set LicenseModule.trialClick: 1 = continue, 3 = leave the program.
''' Continue is off once the trial has expired.
''' </summary>
Public Class TrialForm

    Private Sub TrialForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabTrialMessage.Text = LicenseModule.trialFormMsg
        LnkProduct.Text = FrmIntrusionIdentikit.trialproduct
        LnkPurchase.Text = FrmIntrusionIdentikit.trialpurchase
        LnkEmail.Text = FrmIntrusionIdentikit.trialEmail
        BtnContinue.Enabled = Not FrmIntrusionIdentikit.tmpTrialExpiredFlag
    End Sub

    Private Sub BtnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnContinue.Click
        LicenseModule.trialClick = 1
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLeave.Click
        LicenseModule.trialClick = 3
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens a link in the browser or, for the e-mail address, the mail program.
    ''' </summary>
    Private Sub Link_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkProduct.LinkClicked, LnkPurchase.LinkClicked, LnkEmail.LinkClicked
        Dim target As String = CType(sender, LinkLabel).Text
        If sender Is LnkEmail Then target = "mailto:" & target
        Try
            Process.Start(target)
        Catch ex As Exception
        End Try
    End Sub

End Class
