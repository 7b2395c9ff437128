Imports QlmLicenseLib

Namespace QLM

    ''' <summary>
    ''' Asks the licence library about a key and sets the LicenseModule flags from its answer.
    ''' The key is stored under HKEY_CURRENT_USER\Software\ConfigSafe, value LicenseKey.
    ''' </summary>
    Public Class LicenseValidator

        Public Const KeyPath As String = "HKEY_CURRENT_USER\Software\ConfigSafe"
        Public Const KeyValueName As String = "LicenseKey"

        Private qlmLicense As New QlmLicense

        ''' <summary>
        ''' Validates the key stored on this machine; an absent key is validated as an empty one.
        ''' </summary>
        Public Function ValidateLicenseAtStartup(ByVal computerID As String, ByRef needsActivation As Boolean, ByRef returnMsg As String) As Boolean
            Dim storedKey As String = My.Computer.Registry.GetValue(KeyPath, KeyValueName, String.Empty)
            Return ValidateLicense(storedKey, String.Empty, computerID, needsActivation, returnMsg)
        End Function

        ''' <summary>
        ''' Returns True for a valid key that has not expired. returnMsg gets the library's message.
        ''' </summary>
        Public Function ValidateLicense(ByVal licenseKey As String, ByVal computerKey As String, ByVal computerID As String, ByRef needsActivation As Boolean, ByRef returnMsg As String) As Boolean
            returnMsg = qlmLicense.ValidateLicense(licenseKey, computerID)

            Dim state As LicenseState = qlmLicense.State
            LicenseModule.QKeyInvalid = (state And LicenseState.Invalid) <> 0
            LicenseModule.QKeyEval = (state And LicenseState.Evaluation) <> 0
            LicenseModule.QKeyExpired = (state And LicenseState.Expired) <> 0
            LicenseModule.QKeyPermanent = (state And LicenseState.Permanent) <> 0
            needsActivation = False

            Return Not (LicenseModule.QKeyInvalid Or LicenseModule.QKeyExpired)
        End Function

    End Class

End Namespace
