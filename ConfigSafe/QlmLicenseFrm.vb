''' <summary>
''' Licence form: a key typed in is validated through the licence validator, and its answer is
''' shown. A key that is accepted is stored where ValidateLicenseAtStartup reads it.
''' </summary>
Public Class QlmLicenseFrm

    Private license As QLM.LicenseValidator
    Private LocalRM As New System.Resources.ResourceManager("ConfigSafe.LocalStrings", GetType(QlmLicenseFrm).Assembly)

    Public Sub New(ByVal license As QLM.LicenseValidator)
        InitializeComponent()
        Me.license = license
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim needsActivation As Boolean = False
        Dim returnMsg As String = String.Empty

        If license.ValidateLicense(TxtLicenseKey.Text, String.Empty, String.Empty, needsActivation, returnMsg) Then
            My.Computer.Registry.SetValue(QLM.LicenseValidator.KeyPath, QLM.LicenseValidator.KeyValueName, TxtLicenseKey.Text)
            MsgBox(returnMsg, MsgBoxStyle.OkOnly, LocalRM.GetString("QlmLicenseFrm.MSG_1"))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MsgBox(returnMsg, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, LocalRM.GetString("QlmLicenseFrm.MSG_1"))
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
