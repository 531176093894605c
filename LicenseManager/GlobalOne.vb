Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices
Imports InteractiveStudios.QlmLicenseLib
Imports System.Web
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Module GlobalOne
    Friend strProductName As String = ""
    ''' <summary>
    ''' Shared license object; validateAgain and ValidateLicense each replace it with a new
    ''' instance, while ActivateLicense uses its own local one.
    ''' </summary>
    Friend IsLicense As QlmLicense
    ''' <summary>
    ''' True when the set bits of one value are all contained in the other. For example, with status
    ''' 5 and flag 4, 5 And 4 = 4 = nVal2, giving True. A zero on either side always gives True.
    ''' </summary>
    Private Function IsTrue(ByVal nVal1 As Integer, ByVal nVal2 As Integer) As Boolean
        If ((nVal1 And nVal2) = nVal1) Or ((nVal1 And nVal2) = nVal2) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Validates the activation held in settings. On success it persists isActivated and returns
    ''' True; a failed check shows the library's message and returns False.
    ''' </summary>
    Friend Function validateAgain() As Boolean
        Try
            IsLicense = New QlmLicense
            IsLicense.DefineProduct(1, My.Settings.ProductName, 1, 0, "<product-encryption-key>", "<product-guid>")
            Dim ErrMessage As String = ""

            ' The computer identity passed to the check is the machine name joined by a hyphen to
            ' the stored license number, so the same key fails on a differently named machine.
            Dim bStatus = IsLicense.ValidateMachineLicenseEx(My.Settings.ActivationKey, My.Settings.CumputerKey, Environment.MachineName & "-" & My.Settings.LicenseNumber, ErrMessage)
            If Not bStatus Then
                MsgBox(ErrMessage)
                Return False
            End If
            MsgBox("You have activated the software.")
            My.Settings.isActivated = True

            My.Settings.Save()
            Return True
        Catch ex As Exception

        End Try
    End Function
    Friend Function ActivateLicense(ByVal email As String) As Boolean
        Try

            Dim bReturn As Boolean = False
            ' This local declaration hides the module-level IsLicense, so nothing set up here
            ' outlives the call.
            Dim IsLicense As New  QlmLicense
            Dim ErrMessage As String = ""
            IsLicense.CommunicationEncryptionKey = "<communication-encryption-key>"
            IsLicense.DefineProduct(1, My.Settings.ProductName, 1, 0, "<product-encryption-key>", "<product-guid>")
            ' Asks the server at QLMURL for an activation key for the email; any error text goes
            ' into ErrMessage, and the function returns False on every path.
            IsLicense.CreateActivationKey(My.Settings.QLMURL, email, 1, 1, True, "3.0.0", "Vendor", My.Computer.Name, "1", ErrMessage)

            Dim actRet As New LicenseInfo()
            Dim s As String = String.Empty
        Catch ex As Exception

        End Try
        Return False
    End Function
    ''' <summary>
    ''' Paths that reach the end without a Return give False, the Boolean default.
    ''' </summary>
    Friend Function ValidateLicense(ByVal LicenseKey As String, Optional ByRef keytype As Integer = 0) As Boolean

        Dim Status As Boolean = False
        Dim key As String
        Dim bValidated As String
        Dim users As Integer
        Try
            ' Create an instance of QLMLicense       
            IsLicense = New QlmLicense

            IsLicense.DefineProduct(1, My.Settings.ProductName, 1, 0, "<product-encryption-key>", "<product-guid>")
            key = LicenseKey


            ' Validate the License key.
            bValidated = IsLicense.ValidateLicense(key)

            ' Check license status
            users = IsLicense.GetStatus()

            ' For the trial key, the duration is copied into settings here but saved only if a
            ' later branch reaches Save.
            If LicenseKey.Equals(My.Settings.TrialVersion) Then
                My.Settings.Duration = IsLicense.Duration
            End If
            bValidated = ""


            ' Rejection flags are tested before qlm_lkOK, so a status that carries both is treated
            ' as invalid.
            If IsTrue(users, QlmLicenseKeyStatus.qlm_lkExpired) Or IsTrue(users, QlmLicenseKeyStatus.qlm_lkCheated) Or IsTrue(users, QlmLicenseKeyStatus.qlm_lkSuspended) _
Or IsTrue(users, QlmLicenseKeyStatus.qlm_lkUserLimitReached) Or IsTrue(users, QlmLicenseKeyStatus.qlm_lkExceptionRuleViolation) Then

                MsgBox("the key is invalid")
                Return False
            ElseIf IsTrue(users, QlmLicenseKeyStatus.qlm_lkOK) Then
                If IsTrue(users, QlmLicenseKeyStatus.qlm_lkTrialExpired) Then
                    MsgBox("Your validating period Has Expired please send an email to support@vendor.example with your license Number and we will send you a new one.")
                    Return False
                Else

                    My.Settings.Duration = IsLicense.Duration
                    My.Settings.Save()
                    Return True

                End If
            ElseIf IsTrue(users, QlmLicenseKeyStatus.qlm_lkNotTimeLimited) Then
                Return True
            End If
        Catch ex As Exception

        End Try


    End Function

    Public Function DaysLeft() As Integer
        Try
            If My.Settings.Started = False Then
                ' On the first call only, the expiry is fixed as now plus Duration days; with
                ' Duration 30 it lands 30 days ahead and stays put because Started is saved.
                My.Settings.ExpireDate = DateAdd(DateInterval.Day, My.Settings.Duration, Date.Now)
                My.Settings.Started = True
                My.Settings.Save()
            End If
            Dim di As Integer = DateDiff(DateInterval.Day, Date.Now, My.Settings.ExpireDate)
            ' Past the expiry the count is clamped to 0; exceptions also yield 0.
            If di < 0 Then di = 0
            Return di
        Catch ex As Exception

        End Try
        Return 0
    End Function
End Module
