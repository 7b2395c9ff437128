Imports ConfigSafe

''' <summary>
''' The start, licence form and trial notice: the validator that LicenseProcess asks refuses both keys it tries and sets the flag
''' that sends LicenseProcess to its licence message; the licence form refuses a typed key; the
''' trial notice reports the button used.
''' </summary>
Public Class LicenseTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so the boxes each test
    ''' answered are released before the next test starts.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ReleaseForms()
    End Sub


    <Fact>
    Public Sub ValidatorRefusesStoredAndEvaluationKeys()
        Dim validator As New QLM.LicenseValidator()
        Dim needsActivation As Boolean = True
        Dim returnMsg As String = String.Empty

        ' Stores a made-up key where the validator looks, so the startup check has a stored key to
        ' try.
        My.Computer.Registry.SetValue(QLM.LicenseValidator.KeyPath, QLM.LicenseValidator.KeyValueName, "ABCD-1234-EFGH")
        Try
            Assert.False(validator.ValidateLicenseAtStartup(String.Empty, needsActivation, returnMsg))
            ' An unusable key is reported as invalid, not as expired.
            Assert.True(LicenseModule.QKeyInvalid)
            Assert.False(LicenseModule.QKeyExpired)
            Assert.NotEqual(String.Empty, returnMsg)
        Finally
            ' Runs even when an assert fails, so the stored key never leaks into later tests.
            My.Computer.Registry.CurrentUser.OpenSubKey("Software\ConfigSafe", True).DeleteValue(QLM.LicenseValidator.KeyValueName)
        End Try

        Assert.Equal(String.Empty, LicenseModule.QevalKey)
        ' The flag is still set from the startup check, so it is cleared here so that the next
        ' assert sees what ValidateLicense itself sets.
        LicenseModule.QKeyInvalid = False
        Assert.False(validator.ValidateLicense(LicenseModule.QevalKey, String.Empty, String.Empty, needsActivation, returnMsg))
        Assert.True(LicenseModule.QKeyInvalid)
        Assert.False(LicenseModule.QKeyEval)
    End Sub

    <Fact>
    Public Sub LicenceFormRefusesATypedKeyAndStoresNothing()
        Dim form As FrmIntrusionIdentikit = NewMainForm(NewDataFolder())
        ' Gives the form the validator its Load would have made, since NewMainForm never loads it.
        SetPrivate(form, "license", New QLM.LicenseValidator())

        ' The first answer works the licence form: it types a key, presses OK, and then Cancel.
        ' The second answer dismisses with OK the box that refusing the key opens. Shown collects
        ' both boxes' texts.
        Dim shown As String = AnswerBoxes(Sub() form.DisplayLicenseForm(),
                                          Sub(box)
                                              CType(box, QlmLicenseFrm).TxtLicenseKey.Text = "AAAA-BBBB-CCCC"
                                              ClickOn(box, "OK_Button_Click")
                                              ClickOn(box, "Cancel_Button_Click")
                                          End Sub,
                                          Sub(box) box.DialogResult = DialogResult.OK)

        Assert.Contains("The license key is invalid.", shown)
        ' No value under the validator's key shows the refused key was not stored.
        Assert.Null(My.Computer.Registry.GetValue(QLM.LicenseValidator.KeyPath, QLM.LicenseValidator.KeyValueName, Nothing))
    End Sub

    <Fact>
    Public Sub TrialNoticeShowsItsMessageAndLeaveSetsTrialClickTo3()
        Dim form As FrmIntrusionIdentikit = NewMainForm(NewDataFolder())
        ' Both are shared module fields, so they are set first to keep an earlier test's values
        ' out.
        LicenseModule.trialFormMsg = "Your trial ends in 5 days."
        LicenseModule.trialClick = 0
        Dim message As String = Nothing

        AnswerBoxes(Sub() CallPrivate(form, "DisplayTrialForm"),
                    Sub(box)
                        message = CType(box, TrialForm).LabTrialMessage.Text
                        ClickOn(box, "BtnLeave_Click")
                    End Sub)

        Assert.Equal("Your trial ends in 5 days.", message)
        ' Leaving the notice sets trialClick to 3.
        Assert.Equal(3, LicenseModule.trialClick)
    End Sub

End Class
