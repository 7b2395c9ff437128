Imports ConfigSafe

''' <summary>
''' Job 1, the licence gate: the validator that LicenseProcess asks refuses both keys it tries and
''' sets the flag that sends LicenseProcess to its licence message.
''' </summary>
Public Class LicenseTests

    <Fact>
    Public Sub ValidatorRefusesStoredAndEvaluationKeys()
        Dim validator As New QLM.LicenseValidator()
        Dim needsActivation As Boolean = True
        Dim returnMsg As String = String.Empty

        My.Computer.Registry.SetValue(QLM.LicenseValidator.KeyPath, QLM.LicenseValidator.KeyValueName, "ABCD-1234-EFGH")
        Try
            Assert.False(validator.ValidateLicenseAtStartup(String.Empty, needsActivation, returnMsg))
            Assert.True(LicenseModule.QKeyInvalid)
            Assert.False(LicenseModule.QKeyExpired)
            Assert.NotEqual(String.Empty, returnMsg)
        Finally
            My.Computer.Registry.CurrentUser.OpenSubKey("Software\ConfigSafe", True).DeleteValue(QLM.LicenseValidator.KeyValueName)
        End Try

        Assert.Equal(String.Empty, LicenseModule.QevalKey)
        LicenseModule.QKeyInvalid = False
        Assert.False(validator.ValidateLicense(LicenseModule.QevalKey, String.Empty, String.Empty, needsActivation, returnMsg))
        Assert.True(LicenseModule.QKeyInvalid)
        Assert.False(LicenseModule.QKeyEval)
    End Sub

End Class
