' Calls a remote SOAP licensing and registration service from the client side. Each remote
' operation has a blocking method that calls Invoke and returns the first response element as a
' String. It also has two Async overloads that call InvokeAsync and later raise a matching
' Completed event with a typed EventArgs object. The endpoint URL is read from application
' settings when the proxy is constructed. The constructor, the Url setter and the
' UseDefaultCredentials setter share one flag that decides whether default credentials are
' switched off when the proxy moves from a localhost endpoint to a remote one. Results of async
' calls are read through each EventArgs class's Result property, which rethrows any error or
' cancellation before it reads the first returned value.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace dk.selrolia.adeptwebservice
    
    ''' <summary>
    ''' Binds to the Service1Soap binding and inherits HTTP transport, SOAP serialization, timeouts
    ''' and async bookkeeping from SoapHttpClientProtocol. This class only maps operation names and
    ''' argument arrays onto those base members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for TestEmailAsync, created on the first async call and reused after
        ''' that. Each of the following OperationCompleted fields works the same way for its own
        ''' operation.
        ''' </summary>
        Private TestEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TimeSheetSoftwareCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InsertTimeSheetLicenseKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SoftwareCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UNInstalledSetupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InstalledSetupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InstalledOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterNowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the credential choice counts as explicit. The constructor sets it True
        ''' for a non-local URL, and any assignment to UseDefaultCredentials also sets it True. It
        ''' is False only after the constructor has turned default credentials on for a localhost
        ''' endpoint, which is the one case where the Url setter may switch them off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Example: if the setting holds a URL whose host is localhost and whose port is 8080,
        ''' IsLocalFileSystemWebService returns True. UseDefaultCredentials then becomes True and
        ''' the explicit flag ends up False. Any other host, or a port below 1024, leaves the base
        ''' default for credentials in place.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The setting value is read once here, so changing the setting later does not affect
            ' an existing instance.
            Me.Url = Global.LicenseManager.My.MySettings.Default.LicenseManager_dk_selrolia_adeptwebservice_Service1
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowing setter, which marks the choice as
                ' explicit, so the next line must run after it to reset the flag to False.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the flag is True from the start, so later Url changes
                ' never alter UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that leaving a localhost endpoint also drops default credentials
        ''' that the constructor turned on. Example: the proxy is built against localhost port 8080
        ''' (flag False) and Url is then set to a remote host. The old URL is local, the flag is
        ''' False and the new URL is not local, so default credentials are turned off. Because this
        ''' is Shadows and not Overrides, code that holds the object through a base-class reference
        ''' reaches the base property and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The check must read the old URL from MyBase.Url before the last line of the
                ' setter overwrites it.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so that the explicit flag stays False; going through
                    ' Me.UseDefaultCredentials would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any caller assignment marks the setting as explicit, even if it repeats the value
        ''' already in effect, so the Url setter will never change it afterwards.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Declaring this event also creates the hidden TestEmailCompletedEvent field, which the
        ''' completion handler tests before raising. The other Completed events below follow the
        ''' same rule.
        ''' </summary>
        Public Event TestEmailCompleted As TestEmailCompletedEventHandler
        
        Public Event TimeSheetSoftwareCheckCompleted As TimeSheetSoftwareCheckCompletedEventHandler
        
        Public Event InsertTimeSheetLicenseKeyCompleted As InsertTimeSheetLicenseKeyCompletedEventHandler
        
        Public Event SoftwareCheckCompleted As SoftwareCheckCompletedEventHandler
        
        Public Event UNInstalledSetupCompleted As UNInstalledSetupCompletedEventHandler
        
        Public Event InstalledSetupCompleted As InstalledSetupCompletedEventHandler
        
        Public Event InstalledCompleted As InstalledCompletedEventHandler
        
        Public Event RegisterNowCompleted As RegisterNowCompletedEventHandler
        
        Public Event SendEmailCompleted As SendEmailCompletedEventHandler
        
        ''' <summary>
        ''' Blocks the calling thread until the SOAP response arrives. Transport failures and SOAP
        ''' faults come out of Invoke as exceptions, and on success element 0 of the result array
        ''' holds the operation's string return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TestEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestEmail() As String
            ' New Object(-1) {} is a zero-length array, with an upper bound of -1, because this
            ' operation takes no parameters.
            Dim results() As Object = Me.Invoke("TestEmail", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends Nothing as the user state, so the completion event's UserState is Nothing.
        ''' </summary>
        Public Overloads Sub TestEmailAsync()
            Me.TestEmailAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the completion delegate only once per instance. InvokeAsync returns at once and
        ''' later runs the callback through the synchronization context captured at this call, so a
        ''' call started on a UI thread raises its event on that thread.
        ''' </summary>
        Public Overloads Sub TestEmailAsync(ByVal userState As Object)
            If (Me.TestEmailOperationCompleted Is Nothing) Then
                Me.TestEmailOperationCompleted = AddressOf Me.OnTestEmailOperationCompleted
            End If
            Me.InvokeAsync("TestEmail", New Object(-1) {}, Me.TestEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class passes its InvokeCompletedEventArgs typed as Object. This handler
        ''' repackages the results, error, cancelled flag and user state into the typed args only
        ''' when a handler is attached; if none is attached, the outcome, including any error, is
        ''' dropped.
        ''' </summary>
        Private Sub OnTestEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.TestEmailCompletedEvent) Is Nothing) Then
                ' The cast depends on InvokeAsync handing this callback an
                ' InvokeCompletedEventArgs instance.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TestEmailCompleted(Me, New TestEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same blocking pattern as TestEmail under a different SOAP action. The service's
        ''' reply string is returned unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimeSheetSoftwareCheck", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimeSheetSoftwareCheck() As String
            Dim results() As Object = Me.Invoke("TimeSheetSoftwareCheck", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TimeSheetSoftwareCheckAsync()
            Me.TimeSheetSoftwareCheckAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The lazy delegate cache works as it does in TestEmailAsync. Several calls may be
        ''' outstanding at once, and they are told apart only by their userState.
        ''' </summary>
        Public Overloads Sub TimeSheetSoftwareCheckAsync(ByVal userState As Object)
            If (Me.TimeSheetSoftwareCheckOperationCompleted Is Nothing) Then
                Me.TimeSheetSoftwareCheckOperationCompleted = AddressOf Me.OnTimeSheetSoftwareCheckOperationCompleted
            End If
            Me.InvokeAsync("TimeSheetSoftwareCheck", New Object(-1) {}, Me.TimeSheetSoftwareCheckOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the event only when a subscriber exists; otherwise the result is discarded.
        ''' </summary>
        Private Sub OnTimeSheetSoftwareCheckOperationCompleted(ByVal arg As Object)
            If (Not (Me.TimeSheetSoftwareCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TimeSheetSoftwareCheckCompleted(Me, New TimeSheetSoftwareCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The three values are placed in the array in declaration order. The base class serializes
        ''' them by position against this method's parameters as child elements of a wrapper named
        ''' after the operation. Adding, removing or reordering a parameter therefore means changing
        ''' this array, the async overload's array and the service contract together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InsertTimeSheetLicenseKey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertTimeSheetLicenseKey(ByVal LicenseKey As String, ByVal activationKey As String, ByVal CompName As String) As String
            Dim results() As Object = Me.Invoke("InsertTimeSheetLicenseKey", New Object() {LicenseKey, activationKey, CompName})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub InsertTimeSheetLicenseKeyAsync(ByVal LicenseKey As String, ByVal activationKey As String, ByVal CompName As String)
            Me.InsertTimeSheetLicenseKeyAsync(LicenseKey, activationKey, CompName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same argument array as the synchronous call, plus the caller's userState, which
        ''' comes back unchanged in the event args.
        ''' </summary>
        Public Overloads Sub InsertTimeSheetLicenseKeyAsync(ByVal LicenseKey As String, ByVal activationKey As String, ByVal CompName As String, ByVal userState As Object)
            If (Me.InsertTimeSheetLicenseKeyOperationCompleted Is Nothing) Then
                Me.InsertTimeSheetLicenseKeyOperationCompleted = AddressOf Me.OnInsertTimeSheetLicenseKeyOperationCompleted
            End If
            Me.InvokeAsync("InsertTimeSheetLicenseKey", New Object() {LicenseKey, activationKey, CompName}, Me.InsertTimeSheetLicenseKeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the error and cancelled flag as well as the results, so subscribers see
        ''' failures here and not as exceptions from InsertTimeSheetLicenseKeyAsync.
        ''' </summary>
        Private Sub OnInsertTimeSheetLicenseKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertTimeSheetLicenseKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InsertTimeSheetLicenseKeyCompleted(Me, New InsertTimeSheetLicenseKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns the service's reply string exactly as received.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SoftwareCheck", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SoftwareCheck() As String
            Dim results() As Object = Me.Invoke("SoftwareCheck", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SoftwareCheckAsync()
            Me.SoftwareCheckAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starting a second SoftwareCheck before the first finishes is allowed; each completion
        ''' raises the event once with its own userState.
        ''' </summary>
        Public Overloads Sub SoftwareCheckAsync(ByVal userState As Object)
            If (Me.SoftwareCheckOperationCompleted Is Nothing) Then
                Me.SoftwareCheckOperationCompleted = AddressOf Me.OnSoftwareCheckOperationCompleted
            End If
            Me.InvokeAsync("SoftwareCheck", New Object(-1) {}, Me.SoftwareCheckOperationCompleted, userState)
        End Sub
        
        Private Sub OnSoftwareCheckOperationCompleted(ByVal arg As Object)
            If (Not (Me.SoftwareCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SoftwareCheckCompleted(Me, New SoftwareCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reason is sent first and Country second, by position. Swapping two String arguments
        ''' still compiles but puts each value under the wrong element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UNInstalledSetup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UNInstalledSetup(ByVal Reason As String, ByVal Country As String) As String
            Dim results() As Object = Me.Invoke("UNInstalledSetup", New Object() {Reason, Country})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UNInstalledSetupAsync(ByVal Reason As String, ByVal Country As String)
            Me.UNInstalledSetupAsync(Reason, Country, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes Reason and Country to InvokeAsync in the same order as the blocking call.
        ''' </summary>
        Public Overloads Sub UNInstalledSetupAsync(ByVal Reason As String, ByVal Country As String, ByVal userState As Object)
            If (Me.UNInstalledSetupOperationCompleted Is Nothing) Then
                Me.UNInstalledSetupOperationCompleted = AddressOf Me.OnUNInstalledSetupOperationCompleted
            End If
            Me.InvokeAsync("UNInstalledSetup", New Object() {Reason, Country}, Me.UNInstalledSetupOperationCompleted, userState)
        End Sub
        
        Private Sub OnUNInstalledSetupOperationCompleted(ByVal arg As Object)
            If (Not (Me.UNInstalledSetupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UNInstalledSetupCompleted(Me, New UNInstalledSetupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the reply string of the InstalledSetup action with no processing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InstalledSetup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InstalledSetup() As String
            Dim results() As Object = Me.Invoke("InstalledSetup", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub InstalledSetupAsync()
            Me.InstalledSetupAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy callback setup and immediate return as the other Async methods.
        ''' </summary>
        Public Overloads Sub InstalledSetupAsync(ByVal userState As Object)
            If (Me.InstalledSetupOperationCompleted Is Nothing) Then
                Me.InstalledSetupOperationCompleted = AddressOf Me.OnInstalledSetupOperationCompleted
            End If
            Me.InvokeAsync("InstalledSetup", New Object(-1) {}, Me.InstalledSetupOperationCompleted, userState)
        End Sub
        
        Private Sub OnInstalledSetupOperationCompleted(ByVal arg As Object)
            If (Not (Me.InstalledSetupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InstalledSetupCompleted(Me, New InstalledSetupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Calls the Installed action, which has no parameters, and returns its string result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Installed", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Installed() As String
            Dim results() As Object = Me.Invoke("Installed", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub InstalledAsync()
            Me.InstalledAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses InstalledOperationCompleted after its first assignment, so the delegate is
        ''' allocated once per proxy instance.
        ''' </summary>
        Public Overloads Sub InstalledAsync(ByVal userState As Object)
            If (Me.InstalledOperationCompleted Is Nothing) Then
                Me.InstalledOperationCompleted = AddressOf Me.OnInstalledOperationCompleted
            End If
            Me.InvokeAsync("Installed", New Object(-1) {}, Me.InstalledOperationCompleted, userState)
        End Sub
        
        Private Sub OnInstalledOperationCompleted(ByVal arg As Object)
            If (Not (Me.InstalledCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InstalledCompleted(Me, New InstalledCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The eight String arguments travel by position as named elements. Because they share one
        ''' type, a caller that passes them out of order compiles cleanly but sends values under the
        ''' wrong names. Callers must follow this parameter order exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegisterNow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterNow(ByVal Name As String, ByVal HeardFrom As String, ByVal emailAdd As String, ByVal wishNews As String, ByVal CompanyName As String, ByVal Comments As String, ByVal YourFunction As String, ByVal Country As String) As String
            Dim results() As Object = Me.Invoke("RegisterNow", New Object() {Name, HeardFrom, emailAdd, wishNews, CompanyName, Comments, YourFunction, Country})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RegisterNowAsync(ByVal Name As String, ByVal HeardFrom As String, ByVal emailAdd As String, ByVal wishNews As String, ByVal CompanyName As String, ByVal Comments As String, ByVal YourFunction As String, ByVal Country As String)
            Me.RegisterNowAsync(Name, HeardFrom, emailAdd, wishNews, CompanyName, Comments, YourFunction, Country, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keep this array in the same order as the one in RegisterNow, or the sync and async paths
        ''' will send different element mappings.
        ''' </summary>
        Public Overloads Sub RegisterNowAsync(ByVal Name As String, ByVal HeardFrom As String, ByVal emailAdd As String, ByVal wishNews As String, ByVal CompanyName As String, ByVal Comments As String, ByVal YourFunction As String, ByVal Country As String, ByVal userState As Object)
            If (Me.RegisterNowOperationCompleted Is Nothing) Then
                Me.RegisterNowOperationCompleted = AddressOf Me.OnRegisterNowOperationCompleted
            End If
            Me.InvokeAsync("RegisterNow", New Object() {Name, HeardFrom, emailAdd, wishNews, CompanyName, Comments, YourFunction, Country}, Me.RegisterNowOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterNowOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterNowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterNowCompleted(Me, New RegisterNowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the password and the mail fields as string elements in the order given, and
        ''' returns the service's reply string without interpreting it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail(ByVal password As String, ByVal FromEMail As String, ByVal FromName As String, ByVal ToEmail As String, ByVal ToName As String, ByVal Message As String) As String
            Dim results() As Object = Me.Invoke("SendEmail", New Object() {password, FromEMail, FromName, ToEmail, ToName, Message})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmailAsync(ByVal password As String, ByVal FromEMail As String, ByVal FromName As String, ByVal ToEmail As String, ByVal ToName As String, ByVal Message As String)
            Me.SendEmailAsync(password, FromEMail, FromName, ToEmail, ToName, Message, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same six arguments in the same order as SendEmail, plus userState.
        ''' </summary>
        Public Overloads Sub SendEmailAsync(ByVal password As String, ByVal FromEMail As String, ByVal FromName As String, ByVal ToEmail As String, ByVal ToName As String, ByVal Message As String, ByVal userState As Object)
            If (Me.SendEmailOperationCompleted Is Nothing) Then
                Me.SendEmailOperationCompleted = AddressOf Me.OnSendEmailOperationCompleted
            End If
            Me.InvokeAsync("SendEmail", New Object() {password, FromEMail, FromName, ToEmail, ToName, Message}, Me.SendEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SendEmailCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnSendEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmailCompleted(Me, New SendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending call started with the same
        ''' userState object. That call's completion is reported as cancelled, and reading Result
        ''' then throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub TestEmailCompletedEventHandler(ByVal sender As Object, ByVal e As TestEmailCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for TestEmailAsync. The base class holds the error, cancelled flag and user
    ''' state, and this class adds the raw result array from the response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TestEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the array reference it receives; Result reads only element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly, here the proxy's completion handler, can
        ''' create these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Calls RaiseExceptionIfNecessary first. If the call failed, it throws
        ''' TargetInvocationException wrapping the error; if the call was cancelled, it throws
        ''' InvalidOperationException. Handlers should therefore check Error and Cancelled before
        ''' reading Result.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub TimeSheetSoftwareCheckCompletedEventHandler(ByVal sender As Object, ByVal e As TimeSheetSoftwareCheckCompletedEventArgs)
    
    ''' <summary>
    ''' Has the same structure as TestEmailCompletedEventArgs and is filled only by
    ''' OnTimeSheetSoftwareCheckOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TimeSheetSoftwareCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns element 0 as a String only after a successful, uncancelled call; otherwise it
        ''' throws.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub InsertTimeSheetLicenseKeyCompletedEventHandler(ByVal sender As Object, ByVal e As InsertTimeSheetLicenseKeyCompletedEventArgs)
    
    ''' <summary>
    ''' Carries the outcome of InsertTimeSheetLicenseKeyAsync, including an error or cancellation in
    ''' place of a result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InsertTimeSheetLicenseKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Check Error before reading this property, because a failed call makes it throw and not
        ''' return Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub SoftwareCheckCompletedEventHandler(ByVal sender As Object, ByVal e As SoftwareCheckCompletedEventArgs)
    
    ''' <summary>
    ''' Typed completion args for SoftwareCheckAsync, filled by that operation's completion handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SoftwareCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on error or cancellation, and on success casts the first response element to
        ''' String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub UNInstalledSetupCompletedEventHandler(ByVal sender As Object, ByVal e As UNInstalledSetupCompletedEventArgs)
    
    ''' <summary>
    ''' Holds the result array and status of one UNInstalledSetupAsync call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UNInstalledSetupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Gives the reply string of UNInstalledSetup, guarded by the same error and cancellation
        ''' check as the other Result properties.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub InstalledSetupCompletedEventHandler(ByVal sender As Object, ByVal e As InstalledSetupCompletedEventArgs)
    
    ''' <summary>
    ''' Completion args for InstalledSetupAsync, with the same structure as the other EventArgs
    ''' classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class InstalledSetupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws first if the call failed or was cancelled, so the cast below runs only on
                ' a completed response.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub InstalledCompletedEventHandler(ByVal sender As Object, ByVal e As InstalledCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InstalledCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array from the Installed response, stored as received.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Checks for an error or cancellation and then returns element 0 of the response
                ' as a String.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub RegisterNowCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterNowCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegisterNowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array from the RegisterNow response, which is read through Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation; otherwise returns the service's string reply to
                ' RegisterNow.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub SendEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array from the SendEmail response.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation; on success returns the first response element
                ' as the SendEmail reply string.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
