' Stand-in for the QLM licence library (InteractiveStudios.QlmLicenseLib), which no registry serves.
' It has only the members LicenseManager calls, and it always refuses: no key validates, the status
' never holds qlm_lkOK or qlm_lkNotTimeLimited, Duration stays 0, and activation fails with a message.
Namespace InteractiveStudios.QlmLicenseLib

    <Flags()> _
    Public Enum QlmLicenseKeyStatus
        qlm_lkOK = 1
        qlm_lkInvalid = 2
        qlm_lkExpired = 4
        qlm_lkCheated = 8
        qlm_lkSuspended = 16
        qlm_lkUserLimitReached = 32
        qlm_lkExceptionRuleViolation = 64
        qlm_lkTrialExpired = 128
        qlm_lkNotTimeLimited = 256
    End Enum

    Public Class LicenseInfo
    End Class

    Public Class QlmLicense
        Private productName As String = ""
        Private status As QlmLicenseKeyStatus = QlmLicenseKeyStatus.qlm_lkInvalid

        Public Property CommunicationEncryptionKey As String = ""

        Public ReadOnly Property Duration As Integer
            Get
                Return 0
            End Get
        End Property

        Public Sub DefineProduct(ByVal productID As Integer, ByVal productName As String, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal encryptionKey As String, ByVal productGuid As String)
            Me.productName = productName
        End Sub

        Public Function ValidateLicense(ByVal licenseKey As String) As String
            status = QlmLicenseKeyStatus.qlm_lkInvalid
            Return "The license key is not valid for " & productName & "."
        End Function

        Public Function GetStatus() As Integer
            Return status
        End Function

        Public Function ValidateMachineLicenseEx(ByVal activationKey As String, ByVal computerKey As String, ByVal computerID As String, ByRef errorMessage As String) As Boolean
            errorMessage = "The activation key and computer key are not valid for " & computerID & "."
            Return False
        End Function

        Public Function CreateActivationKey(ByVal webServiceUrl As String, ByVal email As String, ByVal features As Integer, ByVal quantity As Integer, ByVal useSingleActivationKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByRef response As String) As Boolean
            response = "The licence server refused to create an activation key for " & email & "."
            Return False
        End Function
    End Class
End Namespace
