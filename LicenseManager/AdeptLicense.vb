''' <summary>
''' Gates a product behind a stored activation flag held in the application's saved settings.
''' checkLicense records the product name and, when the flag is false, shows the Splash dialog
''' modally through ShowSplash, whose DialogResult is mapped onto the LicenseForms codes returned to
''' the caller. The remaining members read or overwrite the same saved settings, so resetall clears
''' the values checkLicense depends on and causes the next check to show the splash again.
''' </summary>
Public Class AdeptLicense

    Public Function checkLicense(ByVal ProuctName As String) As Integer
        ' Activated is the default, so an install already activated returns it, and so does an
        ' exception thrown before the splash runs.
        Dim ret As Integer = LicenseForms.Activated
        Try
            My.Settings.ProductName = ProuctName
            My.Settings.Save()

            If My.Settings.isActivated = False Then
                ret = ShowSplash()
            End If

        Catch ex As Exception

        End Try
        Return ret
    End Function

    Public Function ShowSplash() As Integer
        Dim ret As Integer = 0
        Try
            Dim temp As New Splash
            ' Retry gives 1, which equals LicenseForms.ReTry; Abort and Cancel both give Expired;
            ' any other result, or an exception, leaves 0, which is Unknown.
            Select Case temp.ShowDialog()
                Case DialogResult.Retry
                    ret = 1
                Case DialogResult.Abort
                    ret = LicenseForms.Expired
                Case DialogResult.Yes
                    ret = LicenseForms.Activated
                Case DialogResult.Cancel
                    ret = LicenseForms.Expired
            End Select

        Catch ex As Exception

        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Members take the values 0 to 4 in declaration order, and the integers returned above depend
    ''' on these positions.
    ''' </summary>
    Enum LicenseForms
        Unknown
        ReTry
        Buy
        Activated
        Expired
    End Enum

    Public ReadOnly Property ActivationKey As String
        Get
            Return My.Settings.ActivationKey
        End Get
    End Property

    Public ReadOnly Property LicenseTo As String
        Get
            Return My.Settings.LicenseTo
        End Get
    End Property

    Public Sub settrialversion(ByVal version As String)
        My.Settings.TrialVersion = version
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' ProductName and TrialVersion are not cleared here.
    ''' </summary>
    Public Sub resetall()
        My.Settings.LicenseNumber = ""
        My.Settings.ActivationKey = ""
        My.Settings.CumputerKey = ""
        My.Settings.Manualactivation = False
        My.Settings.isActivated = False
        My.Settings.Save()
    End Sub

    Public ReadOnly Property ManualActiavtion As Boolean
        Get
            Return My.Settings.Manualactivation
        End Get
    End Property

    Public ReadOnly Property LicenseNumber As String
        Get
            Return My.Settings.LicenseNumber
        End Get
    End Property

    Public ReadOnly Property Duration As String
        Get
            Return GlobalOne.DaysLeft()
        End Get
    End Property

    Public ReadOnly Property isActivated As String
        Get
            Return My.Settings.isActivated
        End Get
    End Property

End Class
