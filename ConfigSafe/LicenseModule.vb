''' <summary>
''' Licence state shared by FrmIntrusionIdentikit.LicenseProcess, the validator and the licence and
''' trial forms. The flags are set by QLM.LicenseValidator from the licence library's answer.
''' </summary>
Module LicenseModule

    ''' <summary>
    ''' The evaluation key tried when the stored key is invalid. No key ships, so it stays empty.
    ''' </summary>
    Public QevalKey As String = String.Empty
    Public QKeyEval As Boolean = False
    Public QKeyExpired As Boolean = False
    Public QKeyInvalid As Boolean = False
    Public QKeyPermanent As Boolean = False
    ''' <summary>
    ''' The button used on the trial form: 1 = continue, 3 = leave the program.
    ''' </summary>
    Public trialClick As Integer = 0
    Public trialFormMsg As String = String.Empty
    Public MainreturnMessage As String = String.Empty

End Module
