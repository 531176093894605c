Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WBLicenseKey
    
    ''' <summary>
    ''' SOAP client for the license web service. The binding name and namespace must match the
    ''' service description, because every request and response element is qualified with this
    ''' namespace. Each operation has a blocking method, two Async overloads, and a Completed event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="QlmServiceSoap", [Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
    Public Class QlmService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each field caches the completion callback for one operation. It stays Nothing until the
        ''' first Async call of that operation.
        ''' </summary>
        Private IssueActivationKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each callback field below is written only by its own operation's Async overload and read
        ''' only when that overload calls InvokeAsync. GetActivationKeyAsync stores AddressOf
        ''' OnGetActivationKeyOperationCompleted here, and every later GetActivationKeyAsync call on
        ''' the instance reuses it.
        ''' </summary>
        Private GetActivationKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnCreateActivationKeyOperationCompleted. That handler raises
        ''' CreateActivationKeyCompleted with the whole Results array, so the key string read from
        ''' the "response" element reaches the event arguments.
        ''' </summary>
        Private CreateActivationKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' CreateActivationKeyWithExpiryDateAsync fills this field on first use. After that, the
        ''' same delegate serves every overlapping call of that operation, each told apart by its
        ''' userState.
        ''' </summary>
        Private CreateActivationKeyWithExpiryDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The handler behind this field wraps the Results of AddUserEx. Their element 0 is read
        ''' from "result", singular, not from the "response" element that AddUser uses.
        ''' </summary>
        Private AddUserExOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Assigned on the first AddUserAsync call. Until then it is Nothing, and so is no other
        ''' state for AddUser, because the blocking AddUser never touches it.
        ''' </summary>
        Private AddUserOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' UpdateUserAsync caches its callback here. The handler receives an
        ''' InvokeCompletedEventArgs whose Results holds a single return value, because UpdateUser
        ''' has no ByRef parameters.
        ''' </summary>
        Private UpdateUserOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnDeleteUserOperationCompleted. That handler builds
        ''' DeleteUserCompletedEventArgs from Results, whose element 0 comes from the "result"
        ''' element.
        ''' </summary>
        Private DeleteUserOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used by SubscribeToMailListAsync. Its handler forwards Results, whose element 0 is the
        ''' text of the "response" element.
        ''' </summary>
        Private SubscribeToMailListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its completion handler raises the plain AsyncCompletedEventArgs form of the event.
        ''' SubscribeToMailListHttp declares no return value, so there is no Results to pass on.
        ''' </summary>
        Private SubscribeToMailListHttpOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnActivateKeyExOperationCompleted. The event arguments built there carry the
        ''' string read from the "response" element.
        ''' </summary>
        Private ActivateKeyExOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for ActivateKeyForUserAsync. It is separate from the ActivateKeyEx
        ''' field, so the two activation calls never share a completion path.
        ''' </summary>
        Private ActivateKeyForUserOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled on the first IsLicenseKeyValidAsync call. Its handler passes on the answer as a
        ''' string in Results, unconverted.
        ''' </summary>
        Private IsLicenseKeyValidOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnRenewMaintenancePlanExOperationCompleted. That handler wraps Results from the
        ''' "response" element.
        ''' </summary>
        Private RenewMaintenancePlanExOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached for UpdateLicenseInfoAsync. Its handler builds typed event arguments from a
        ''' one-element Results array.
        ''' </summary>
        Private UpdateLicenseInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to a handler that raises plain AsyncCompletedEventArgs, because ActivateKey
        ''' returns nothing.
        ''' </summary>
        Private ActivateKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used only by RenewMaintenancePlanAsync. Its handler carries no result, only Error,
        ''' Cancelled and UserState.
        ''' </summary>
        Private RenewMaintenancePlanOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to a handler that raises plain AsyncCompletedEventArgs. CancelMaintenancePlan
        ''' sends a key but declares no return element.
        ''' </summary>
        Private CancelMaintenancePlanOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached for ReleaseKeyAsync. Its handler wraps Results whose element 0 comes from
        ''' "result".
        ''' </summary>
        Private ReleaseKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its handler forwards the whole Results array. For DownloadProducts that array holds the
        ''' return value at index 0 and the eDataSet output at index 1.
        ''' </summary>
        Private DownloadProductsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnUploadProductsOperationCompleted, which wraps the single "result" value.
        ''' </summary>
        Private UploadProductsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached for DeleteLicenseAsync. Its handler passes a one-element Results array to
        ''' DeleteLicenseCompletedEventArgs.
        ''' </summary>
        Private DeleteLicenseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used by DeleteSingleActivationKeyLicenseAsync. It is kept apart from the DeleteLicense
        ''' field even though both operations return through a "result" element.
        ''' </summary>
        Private DeleteSingleActivationKeyLicenseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnEnableGenericOperationCompleted, whose event arguments wrap the "result"
        ''' text.
        ''' </summary>
        Private EnableGenericOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its handler raises plain AsyncCompletedEventArgs, because ReleaseKeyByComputerKey sends
        ''' and returns nothing.
        ''' </summary>
        Private ReleaseKeyByComputerKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its handler forwards both outputs of GetLicenseInfo: the "result" string at index 0 and
        ''' the dataSet output at index 1.
        ''' </summary>
        Private GetLicenseInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnGetCustomersInfoOperationCompleted. Its Results carries the return string and
        ''' the dataSet output.
        ''' </summary>
        Private GetCustomersInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached for GetDataSetAsync. Its handler passes a two-element Results array through
        ''' unchanged.
        ''' </summary>
        Private GetDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used by UpdateDataSetAsync. The request array it accompanies holds a Byte() that the
        ''' serializer writes as base64 text.
        ''' </summary>
        Private UpdateDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its handler passes Results in the order GetCustomersEmails produces it: index 0 from the
        ''' "dataSet" element and index 1 for the result output.
        ''' </summary>
        Private GetCustomersEmailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnGetLicenseInfoSchemaOperationCompleted. Results there has the return value
        ''' first and the dataSet output second.
        ''' </summary>
        Private GetLicenseInfoSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached for GetCustomersSchemaAsync, with the same two-output Results shape as
        ''' GetLicenseInfoSchema.
        ''' </summary>
        Private GetCustomersSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used by GetDataSetSchemaAsync. Its handler carries the return string and the dataSet
        ''' output.
        ''' </summary>
        Private GetDataSetSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnGetLatestVersionOperationCompleted, whose Results holds one string from
        ''' "result".
        ''' </summary>
        Private GetLatestVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached for ValidateDbConnectionAsync. Its handler wraps the value read from the
        ''' "results" element.
        ''' </summary>
        Private ValidateDbConnectionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used by ValidateQlmDllAsync. Its Results element 0 comes from "results".
        ''' </summary>
        Private ValidateQlmDllOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnValidateProductsXmlOperationCompleted, which wraps a "results" string.
        ''' </summary>
        Private ValidateProductsXmlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached for ValidateQlmProvidersAsync, with a one-element Results array from "results".
        ''' </summary>
        Private ValidateQlmProvidersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used by UpgradeDatabaseAsync. Its handler wraps the value read from "response", the one
        ''' zero-argument operation in this group that uses that name.
        ''' </summary>
        Private UpgradeDatabaseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnPingOperationCompleted on the first PingAsync call and reused by every later
        ''' one.
        ''' </summary>
        Private PingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a choice about default credentials is treated as deliberate: either the caller
        ''' assigned UseDefaultCredentials, or the constructor started on a non-local URL. While it
        ''' is False, leaving a local URL clears the credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' A new client takes its endpoint from the application settings. From that starting
        ''' address it decides, once, whether default Windows credentials are on and whether later
        ''' Url changes may turn them off again.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so Timeout, credentials and the other base
            ' properties hold their library defaults before anything below changes them.
            MyBase.New
            ' This goes through the shadowed Url setter, whose credential reset needs a local old
            ' address. The credentials for the starting address are decided by the If that follows
            ' instead. The setting is read at construction, so changing it later does not move an
            ' existing instance.
            Me.Url = Global.LicenseManager.My.MySettings.Default.LicenseManager_WBLicenseKey_QlmService
            ' Default credentials are switched on only when the starting URL passes
            ' IsLocalFileSystemWebService. For any other host the caller has to supply credentials
            ' itself.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The Me. setter runs here, not MyBase., so the flag is briefly True until the
                ' next line clears it. Default credentials send the identity of the signed-in
                ' Windows user with each request.
                Me.UseDefaultCredentials = true
                ' This reset must come after the line above. The shadowed UseDefaultCredentials
                ' setter always marks the flag as explicit. If it stayed True, the Url setter
                ' would never drop the Windows credentials when the client is later pointed at a
                ' remote host.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a starting URL that is not local, the flag is set as though the caller had
                ' made the choice. From then on, changing Url never alters UseDefaultCredentials
                ' by itself.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' The getter adds nothing over the base. The setter exists only to manage default
        ''' credentials when moving between a local and a remote address.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base. The value is whatever was last stored, including
                ' an address set through a base-typed reference that bypassed the setter below.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold before anything changes: the old URL is local,
                ' nobody has set UseDefaultCredentials since construction, and the new URL is not
                ' local. Example: a client built for localhost on port 8080 and then pointed at a
                ' remote server loses its default credentials. A client whose caller had assigned
                ' UseDefaultCredentials keeps whatever value was assigned.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is written directly so that the explicit flag stays False. Going
                    ' through the shadowed property would mark the reset as a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above reads MyBase.Url before this assignment, so it compares the old
                ' address with the new one. If this line moved up, both checks would see the new
                ' value, and the local-to-remote transition could never be detected.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This property and Url use Shadows, not Overrides. Code holding the client through a
        ''' SoapHttpClientProtocol or WebClientProtocol reference reaches the base members directly.
        ''' That skips the flag bookkeeping and the local-to-remote credential reset.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reports the base value. That value may also have changed through the Url
                ' setter's reset or through base-typed code, and neither path touches the explicit
                ' flag.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Stores the value before marking the flag, so a caller can read back exactly what
                ' was assigned even though later Url changes will no longer touch it.
                MyBase.UseDefaultCredentials = value
                ' Any assignment counts as explicit, including assigning the value the property
                ' already had. After that, Url changes leave the setting alone for the rest of
                ' this instance's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' The Completed events are raised only for calls started through the Async overloads. The
        ''' blocking methods return or throw instead and never raise them.
        ''' </summary>
        Public Event IssueActivationKeyCompleted As IssueActivationKeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised with plain AsyncCompletedEventArgs because the operation returns nothing. A
        ''' handler can judge success only from a Nothing Error and a False Cancelled.
        ''' </summary>
        Public Event GetActivationKeyCompleted As GetActivationKeyCompletedEventHandler
        
        ''' <summary>
        ''' Raised once per CreateActivationKeyAsync call, whether the call completed, failed or was
        ''' cancelled, provided a handler is attached by then. The arguments are built from the
        ''' whole Results array.
        ''' </summary>
        Public Event CreateActivationKeyCompleted As CreateActivationKeyCompletedEventHandler
        
        ''' <summary>
        ''' The arguments wrap Results, whose element 0 is the key string read from the "response"
        ''' element. The expiry values sent with the request do not come back here.
        ''' </summary>
        Public Event CreateActivationKeyWithExpiryDateCompleted As CreateActivationKeyWithExpiryDateCompletedEventHandler
        
        ''' <summary>
        ''' Its arguments come from Results, where element 0 is the string read from the "result"
        ''' element.
        ''' </summary>
        Public Event AddUserExCompleted As AddUserExCompletedEventHandler
        
        ''' <summary>
        ''' AddUserCompleted carries the string read from "response". The fifteen request values are
        ''' not echoed back.
        ''' </summary>
        Public Event AddUserCompleted As AddUserCompletedEventHandler
        
        ''' <summary>
        ''' Raised with UpdateUserCompletedEventArgs built from a one-element Results array.
        ''' </summary>
        Public Event UpdateUserCompleted As UpdateUserCompletedEventHandler
        
        ''' <summary>
        ''' Its arguments wrap the "result" string returned for the email that was sent.
        ''' </summary>
        Public Event DeleteUserCompleted As DeleteUserCompletedEventHandler
        
        ''' <summary>
        ''' Carries the "response" string of SubscribeToMailList. The Boolean that was sent is not
        ''' echoed back.
        ''' </summary>
        Public Event SubscribeToMailListCompleted As SubscribeToMailListCompletedEventHandler
        
        ''' <summary>
        ''' Plain AsyncCompletedEventArgs. SubscribeToMailListHttp has neither inputs nor a return
        ''' value, so only Error, Cancelled and UserState reach the handler.
        ''' </summary>
        Public Event SubscribeToMailListHttpCompleted As SubscribeToMailListHttpCompletedEventHandler
        
        ''' <summary>
        ''' Arguments built from Results, whose element 0 is the "response" text of ActivateKeyEx.
        ''' </summary>
        Public Event ActivateKeyExCompleted As ActivateKeyExCompletedEventHandler
        
        ''' <summary>
        ''' Same shape as ActivateKeyExCompleted, but raised only for calls started through
        ''' ActivateKeyForUserAsync.
        ''' </summary>
        Public Event ActivateKeyForUserCompleted As ActivateKeyForUserCompletedEventHandler
        
        ''' <summary>
        ''' The result inside is a string from the "response" element. A handler must read the text
        ''' itself, because no Boolean conversion happens anywhere in this class.
        ''' </summary>
        Public Event IsLicenseKeyValidCompleted As IsLicenseKeyValidCompletedEventHandler
        
        ''' <summary>
        ''' Carries the "response" string of RenewMaintenancePlanEx.
        ''' </summary>
        Public Event RenewMaintenancePlanExCompleted As RenewMaintenancePlanExCompletedEventHandler
        
        ''' <summary>
        ''' Arguments built from the "response" value of UpdateLicenseInfo.
        ''' </summary>
        Public Event UpdateLicenseInfoCompleted As UpdateLicenseInfoCompletedEventHandler
        
        ''' <summary>
        ''' Plain AsyncCompletedEventArgs, since ActivateKey declares no return value.
        ''' </summary>
        Public Event ActivateKeyCompleted As ActivateKeyCompletedEventHandler
        
        ''' <summary>
        ''' Plain AsyncCompletedEventArgs. Compare RenewMaintenancePlanExCompleted, which carries a
        ''' result string.
        ''' </summary>
        Public Event RenewMaintenancePlanCompleted As RenewMaintenancePlanCompletedEventHandler
        
        ''' <summary>
        ''' Raised with plain arguments even though the call carries a key. A handler learns the
        ''' outcome only from Error and Cancelled.
        ''' </summary>
        Public Event CancelMaintenancePlanCompleted As CancelMaintenancePlanCompletedEventHandler
        
        ''' <summary>
        ''' Arguments wrap the "result" string of ReleaseKey.
        ''' </summary>
        Public Event ReleaseKeyCompleted As ReleaseKeyCompletedEventHandler
        
        ''' <summary>
        ''' Results keeps both outputs: index 0 from the "result" element and index 1 for eDataSet.
        ''' The async path has no ByRef variable to write the second one into.
        ''' </summary>
        Public Event DownloadProductsCompleted As DownloadProductsCompletedEventHandler
        
        ''' <summary>
        ''' Carries the "result" string returned after the products text was sent.
        ''' </summary>
        Public Event UploadProductsCompleted As UploadProductsCompletedEventHandler
        
        ''' <summary>
        ''' Arguments wrap the "result" value of DeleteLicense.
        ''' </summary>
        Public Event DeleteLicenseCompleted As DeleteLicenseCompletedEventHandler
        
        ''' <summary>
        ''' Arguments wrap the "result" value of DeleteSingleActivationKeyLicense.
        ''' </summary>
        Public Event DeleteSingleActivationKeyLicenseCompleted As DeleteSingleActivationKeyLicenseCompletedEventHandler
        
        ''' <summary>
        ''' Carries the "result" string of EnableGeneric.
        ''' </summary>
        Public Event EnableGenericCompleted As EnableGenericCompletedEventHandler
        
        ''' <summary>
        ''' Plain AsyncCompletedEventArgs, because ReleaseKeyByComputerKey sends and returns
        ''' nothing.
        ''' </summary>
        Public Event ReleaseKeyByComputerKeyCompleted As ReleaseKeyByComputerKeyCompletedEventHandler
        
        ''' <summary>
        ''' Results holds the "result" string at index 0 and the dataSet output at index 1. The
        ''' caller's own dataSet variable is never updated on this path.
        ''' </summary>
        Public Event GetLicenseInfoCompleted As GetLicenseInfoCompletedEventHandler
        
        ''' <summary>
        ''' Same two-output shape as GetLicenseInfoCompleted.
        ''' </summary>
        Public Event GetCustomersInfoCompleted As GetCustomersInfoCompletedEventHandler
        
        ''' <summary>
        ''' Results carries the return value and the dataSet output of GetDataSet.
        ''' </summary>
        Public Event GetDataSetCompleted As GetDataSetCompletedEventHandler
        
        ''' <summary>
        ''' Carries the "result" string returned after the base64 payload was sent.
        ''' </summary>
        Public Event UpdateDataSetCompleted As UpdateDataSetCompletedEventHandler
        
        ''' <summary>
        ''' Results element 0 comes from the "dataSet" element and element 1 holds the result
        ''' output, the reverse of the names the other two-output operations use.
        ''' </summary>
        Public Event GetCustomersEmailsCompleted As GetCustomersEmailsCompletedEventHandler
        
        ''' <summary>
        ''' Results holds the "result" string first and the dataSet output second.
        ''' </summary>
        Public Event GetLicenseInfoSchemaCompleted As GetLicenseInfoSchemaCompletedEventHandler
        
        ''' <summary>
        ''' Same Results shape as GetLicenseInfoSchemaCompleted.
        ''' </summary>
        Public Event GetCustomersSchemaCompleted As GetCustomersSchemaCompletedEventHandler
        
        ''' <summary>
        ''' Results holds the "result" string first and the dataSet output second.
        ''' </summary>
        Public Event GetDataSetSchemaCompleted As GetDataSetSchemaCompletedEventHandler
        
        ''' <summary>
        ''' Carries a single string from the "result" element.
        ''' </summary>
        Public Event GetLatestVersionCompleted As GetLatestVersionCompletedEventHandler
        
        ''' <summary>
        ''' Carries the "results" string of ValidateDbConnection.
        ''' </summary>
        Public Event ValidateDbConnectionCompleted As ValidateDbConnectionCompletedEventHandler
        
        ''' <summary>
        ''' Carries the "results" string of ValidateQlmDll.
        ''' </summary>
        Public Event ValidateQlmDllCompleted As ValidateQlmDllCompletedEventHandler
        
        ''' <summary>
        ''' Carries the "results" string of ValidateProductsXml.
        ''' </summary>
        Public Event ValidateProductsXmlCompleted As ValidateProductsXmlCompletedEventHandler
        
        ''' <summary>
        ''' Carries the "results" string of ValidateQlmProviders.
        ''' </summary>
        Public Event ValidateQlmProvidersCompleted As ValidateQlmProvidersCompletedEventHandler
        
        ''' <summary>
        ''' Carries the "response" string of UpgradeDatabase.
        ''' </summary>
        Public Event UpgradeDatabaseCompleted As UpgradeDatabaseCompletedEventHandler
        
        ''' <summary>
        ''' Raised for PingAsync calls only. Its arguments wrap the "results" string.
        ''' </summary>
        Public Event PingCompleted As PingCompletedEventHandler
        
        ''' <summary>
        ''' The first argument is sent as the SOAPAction header, and the namespaces name the request
        ''' and response wrappers. With Literal use and the Wrapped style, each VB parameter becomes
        ''' a child element named after the parameter. Renaming a parameter, even changing its
        ''' letter case, changes the XML the server receives. The return element name, "results"
        ''' here, must match what the service writes back, or the value comes back as Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/IssueActivationKey", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueActivationKey(ByVal eEmail As String, ByVal productId As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal quantity As Integer, ByVal maintenance As Boolean, ByVal generic As Boolean, ByVal singleActivationKey As Boolean, ByVal qlmVersion As String, ByVal features As Integer, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer) As <System.Xml.Serialization.XmlElementAttribute("results")> String
            ' Invoke finds this method's serialization settings by the name string. The string
            ' must match the VB method name exactly. The array must list the arguments in the
            ' order of the parameter list, because values are matched by position. This call
            ' blocks the calling thread until the reply arrives or Timeout expires; the default is
            ' 100 seconds. A SOAP fault is thrown as SoapException, and an HTTP or network failure
            ' as WebException.
            Dim results() As Object = Me.Invoke("IssueActivationKey", New Object() {eEmail, productId, majorVersion, minorVersion, quantity, maintenance, generic, singleActivationKey, qlmVersion, features, userData1, affiliateID, expiryDate, expiryDuration})
            ' Index 0 always holds the return value, and any ByRef values follow from index 1.
            ' With Option Strict Off, CType turns a missing return element into Nothing rather
            ' than failing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience form for a single outstanding call. It forwards every argument unchanged and
        ''' only appends the state.
        ''' </summary>
        Public Overloads Sub IssueActivationKeyAsync(ByVal eEmail As String, ByVal productId As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal quantity As Integer, ByVal maintenance As Boolean, ByVal generic As Boolean, ByVal singleActivationKey As Boolean, ByVal qlmVersion As String, ByVal features As Integer, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer)
            ' ProductId through quantity are four Integers in a row, and maintenance through
            ' singleActivationKey three Booleans in a row. A shuffle within either run here still
            ' compiles and sends values under the wrong element names.
            Me.IssueActivationKeyAsync(eEmail, productId, majorVersion, minorVersion, quantity, maintenance, generic, singleActivationKey, qlmVersion, features, userData1, affiliateID, expiryDate, expiryDuration, Nothing)
        End Sub
        
        ''' <summary>
        ''' Overlapping calls on one instance need distinct userState values. The base class rejects
        ''' a second pending call whose state matches one still outstanding. The overload above
        ''' passes Nothing, so two overlapping calls through it conflict with each other. The same
        ''' userState is the key CancelAsync uses.
        ''' </summary>
        Public Overloads Sub IssueActivationKeyAsync(ByVal eEmail As String, ByVal productId As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal quantity As Integer, ByVal maintenance As Boolean, ByVal generic As Boolean, ByVal singleActivationKey As Boolean, ByVal qlmVersion As String, ByVal features As Integer, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer, ByVal userState As Object)
            ' The callback delegate is created on the first async call and reused afterwards. Each
            ' operation has its own field, so creating it again per call gains nothing.
            If (Me.IssueActivationKeyOperationCompleted Is Nothing) Then
                ' The delegate is bound to Me, so each completion comes back to this instance's
                ' handler, whichever thread started the call.
                Me.IssueActivationKeyOperationCompleted = AddressOf Me.OnIssueActivationKeyOperationCompleted
            End If
            ' InvokeAsync captures the SynchronizationContext of the calling thread. The
            ' completion callback is posted there. When started from a form's UI thread, the
            ' completed handler runs on that thread and may touch controls directly.
            Me.InvokeAsync("IssueActivationKey", New Object() {eEmail, productId, majorVersion, minorVersion, quantity, maintenance, generic, singleActivationKey, qlmVersion, features, userData1, affiliateID, expiryDate, expiryDuration}, Me.IssueActivationKeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the callback InvokeAsync was given. Arg carries the outcome, and the cast
        ''' below relies on it being an InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnIssueActivationKeyOperationCompleted(ByVal arg As Object)
            ' IssueActivationKeyCompletedEvent is the hidden field VB declares for the event, and
            ' it is Nothing while no handler is attached. In that case the outcome, including any
            ' error, is dropped without notice. Attach handlers before starting the call.
            If (Not (Me.IssueActivationKeyCompletedEvent) Is Nothing) Then
                ' CType on an object of another type would throw InvalidCastException on the
                ' thread the callback was posted to, so the typed event would never fire.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Async failures are never thrown. They arrive in Error, and Cancelled is True
                ' after CancelAsync with the matching state. Results is passed through whole, so
                ' the typed arguments can expose the return value and any ByRef outputs.
                RaiseEvent IssueActivationKeyCompleted(Me, New IssueActivationKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends no arguments and returns nothing. The key-producing operations are
        ''' IssueActivationKey and the CreateActivationKey pair.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/GetActivationKey", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GetActivationKey()
            ' New Object(-1) {} is a zero-length array: the upper bound of -1 gives no elements.
            ' The request body is the empty wrapper element.
            Me.Invoke("GetActivationKey", New Object(-1) {})
        End Sub
        
        Public Overloads Sub GetActivationKeyAsync()
            ' Passes Nothing as the state, so CancelAsync(Nothing) is the way to cancel a call
            ' started through this form.
            Me.GetActivationKeyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The state object given here is returned unchanged as UserState in the completed event,
        ''' so a handler can match the reply to its request.
        ''' </summary>
        Public Overloads Sub GetActivationKeyAsync(ByVal userState As Object)
            If (Me.GetActivationKeyOperationCompleted Is Nothing) Then
                Me.GetActivationKeyOperationCompleted = AddressOf Me.OnGetActivationKeyOperationCompleted
            End If
            ' Uses the same operation name as the blocking GetActivationKey, so both paths send an
            ' identical empty request.
            Me.InvokeAsync("GetActivationKey", New Object(-1) {}, Me.GetActivationKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetActivationKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetActivationKeyCompletedEvent) Is Nothing) Then
                ' The cast is needed only to read Error, Cancelled and UserState. Results is not
                ' used, because there is nothing to return.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Operations with no return value use the plain AsyncCompletedEventArgs, which has
                ' no Results. Error and Cancelled are the only outcome a handler can inspect.
                RaiseEvent GetActivationKeyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The integer arguments are in a different order from IssueActivationKey: features comes
        ''' before quantity here, and after qlmVersion there. Both are Integer, so swapping them
        ''' compiles and sends the wrong value without any error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/CreateActivationKey", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateActivationKey(ByVal email As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features As Integer, ByVal quantity As Integer, ByVal useSingleActivationKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String) As <System.Xml.Serialization.XmlElementAttribute("response")> String
            ' Eleven values in parameter order. Example: features 3 and quantity 10 become entries
            ' 4 and 5 and are written as the features and quantity elements. Swapped at the call
            ' site, they silently send a quantity of 3.
            Dim results() As Object = Me.Invoke("CreateActivationKey", New Object() {email, productID, majorVersion, minorVersion, features, quantity, useSingleActivationKey, qlmVersion, vendor, userData1, affiliateID})
            ' The return comes from the "response" element, not "results" as in
            ' IssueActivationKey. The two key methods differ in the XML they expect back as well
            ' as in their argument order.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CreateActivationKeyAsync(ByVal email As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features As Integer, ByVal quantity As Integer, ByVal useSingleActivationKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String)
            ' Forwards the eleven values in the same order as the full overload below, adding only
            ' Nothing as the state.
            Me.CreateActivationKeyAsync(email, productID, majorVersion, minorVersion, features, quantity, useSingleActivationKey, qlmVersion, vendor, userData1, affiliateID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same eleven values as the blocking form, plus userState to tell overlapping
        ''' calls apart.
        ''' </summary>
        Public Overloads Sub CreateActivationKeyAsync(ByVal email As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features As Integer, ByVal quantity As Integer, ByVal useSingleActivationKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal userState As Object)
            If (Me.CreateActivationKeyOperationCompleted Is Nothing) Then
                Me.CreateActivationKeyOperationCompleted = AddressOf Me.OnCreateActivationKeyOperationCompleted
            End If
            ' The request array matches the one the blocking CreateActivationKey builds, entry for
            ' entry.
            Me.InvokeAsync("CreateActivationKey", New Object() {email, productID, majorVersion, minorVersion, features, quantity, useSingleActivationKey, qlmVersion, vendor, userData1, affiliateID}, Me.CreateActivationKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateActivationKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateActivationKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' CreateActivationKeyCompletedEventArgs receives the same Results array the
                ' blocking method would have indexed at 0.
                RaiseEvent CreateActivationKeyCompleted(Me, New CreateActivationKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/CreateActivationKeyWithExpiryDate", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateActivationKeyWithExpiryDate(ByVal email As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features As Integer, ByVal quantity As Integer, ByVal useSingleActivationKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer) As <System.Xml.Serialization.XmlElementAttribute("response")> String
            ' Thirteen values: the eleven of CreateActivationKey in the same order, then
            ' expiryDate and expiryDuration. Both trailing values are value types, so an unset
            ' Date and a zero duration are still written into the request.
            Dim results() As Object = Me.Invoke("CreateActivationKeyWithExpiryDate", New Object() {email, productID, majorVersion, minorVersion, features, quantity, useSingleActivationKey, qlmVersion, vendor, userData1, affiliateID, expiryDate, expiryDuration})
            ' The key text comes from the "response" element, as in CreateActivationKey.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CreateActivationKeyWithExpiryDateAsync(ByVal email As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features As Integer, ByVal quantity As Integer, ByVal useSingleActivationKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer)
            ' ExpiryDuration is one of six Integers in this signature. Passing it where features
            ' or quantity belong compiles without complaint.
            Me.CreateActivationKeyWithExpiryDateAsync(email, productID, majorVersion, minorVersion, features, quantity, useSingleActivationKey, qlmVersion, vendor, userData1, affiliateID, expiryDate, expiryDuration, Nothing)
        End Sub
        
        ''' <summary>
        ''' The state object comes back as UserState in CreateActivationKeyWithExpiryDateCompleted.
        ''' </summary>
        Public Overloads Sub CreateActivationKeyWithExpiryDateAsync(ByVal email As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features As Integer, ByVal quantity As Integer, ByVal useSingleActivationKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer, ByVal userState As Object)
            If (Me.CreateActivationKeyWithExpiryDateOperationCompleted Is Nothing) Then
                Me.CreateActivationKeyWithExpiryDateOperationCompleted = AddressOf Me.OnCreateActivationKeyWithExpiryDateOperationCompleted
            End If
            ' The thirteen-value array is built in the same order as the blocking form, so both
            ' paths send the same elements.
            Me.InvokeAsync("CreateActivationKeyWithExpiryDate", New Object() {email, productID, majorVersion, minorVersion, features, quantity, useSingleActivationKey, qlmVersion, vendor, userData1, affiliateID, expiryDate, expiryDuration}, Me.CreateActivationKeyWithExpiryDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateActivationKeyWithExpiryDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateActivationKeyWithExpiryDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached. Otherwise the generated key in Results
                ' is discarded.
                RaiseEvent CreateActivationKeyWithExpiryDateCompleted(Me, New CreateActivationKeyWithExpiryDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The whole record travels as one string argument. This proxy does not parse or build it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/AddUserEx", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddUserEx(ByVal dataSet As String) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' One value, so the request carries a single child element named dataSet holding the
            ' string. Any markup inside it is escaped as text rather than nested as elements.
            Dim results() As Object = Me.Invoke("AddUserEx", New Object() {dataSet})
            ' The return is read from the "result" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AddUserExAsync(ByVal dataSet As String)
            ' Adds Nothing as the state and forwards the one string unchanged.
            Me.AddUserExAsync(dataSet, Nothing)
        End Sub
        
        Public Overloads Sub AddUserExAsync(ByVal dataSet As String, ByVal userState As Object)
            If (Me.AddUserExOperationCompleted Is Nothing) Then
                Me.AddUserExOperationCompleted = AddressOf Me.OnAddUserExOperationCompleted
            End If
            ' Sends the same one-element array as the blocking AddUserEx.
            Me.InvokeAsync("AddUserEx", New Object() {dataSet}, Me.AddUserExOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddUserExOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddUserExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments receive the one-element Results array.
                RaiseEvent AddUserExCompleted(Me, New AddUserExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fifteen arguments, all strings except the final includeInMailList. Their order must
        ''' match the parameter list, because values are matched by position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/AddUser", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddUser(ByVal customerName As String, ByVal eCustomerEmail As String, ByVal customerPhone As String, ByVal customerFax As String, ByVal customerMobile As String, ByVal customerCompany As String, ByVal customerAddress1 As String, ByVal customerAddress2 As String, ByVal customerCity As String, ByVal customerState As String, ByVal customerZip As String, ByVal customerCountry As String, ByVal customerIP As String, ByVal customerNotes As String, ByVal includeInMailList As Boolean) As <System.Xml.Serialization.XmlElementAttribute("response")> String
            ' Fifteen values. The fourteen strings run without a break, so customerAddress1 and
            ' customerAddress2, or customerCity and customerState, swapped by mistake still
            ' compile. IncludeInMailList at index 14 is the only non-string.
            Dim results() As Object = Me.Invoke("AddUser", New Object() {customerName, eCustomerEmail, customerPhone, customerFax, customerMobile, customerCompany, customerAddress1, customerAddress2, customerCity, customerState, customerZip, customerCountry, customerIP, customerNotes, includeInMailList})
            ' The return comes from the "response" element, unlike AddUserEx, which reads
            ' "result".
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AddUserAsync(ByVal customerName As String, ByVal eCustomerEmail As String, ByVal customerPhone As String, ByVal customerFax As String, ByVal customerMobile As String, ByVal customerCompany As String, ByVal customerAddress1 As String, ByVal customerAddress2 As String, ByVal customerCity As String, ByVal customerState As String, ByVal customerZip As String, ByVal customerCountry As String, ByVal customerIP As String, ByVal customerNotes As String, ByVal includeInMailList As Boolean)
            ' Forwards all fifteen values in order and appends Nothing as the state.
            Me.AddUserAsync(customerName, eCustomerEmail, customerPhone, customerFax, customerMobile, customerCompany, customerAddress1, customerAddress2, customerCity, customerState, customerZip, customerCountry, customerIP, customerNotes, includeInMailList, Nothing)
        End Sub
        
        Public Overloads Sub AddUserAsync(ByVal customerName As String, ByVal eCustomerEmail As String, ByVal customerPhone As String, ByVal customerFax As String, ByVal customerMobile As String, ByVal customerCompany As String, ByVal customerAddress1 As String, ByVal customerAddress2 As String, ByVal customerCity As String, ByVal customerState As String, ByVal customerZip As String, ByVal customerCountry As String, ByVal customerIP As String, ByVal customerNotes As String, ByVal includeInMailList As Boolean, ByVal userState As Object)
            If (Me.AddUserOperationCompleted Is Nothing) Then
                Me.AddUserOperationCompleted = AddressOf Me.OnAddUserOperationCompleted
            End If
            ' The array is identical in order to the blocking AddUser, so a change to one must be
            ' made to the other.
            Me.InvokeAsync("AddUser", New Object() {customerName, eCustomerEmail, customerPhone, customerFax, customerMobile, customerCompany, customerAddress1, customerAddress2, customerCity, customerState, customerZip, customerCountry, customerIP, customerNotes, includeInMailList}, Me.AddUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds a single value here, since AddUser has no ByRef parameters.
                RaiseEvent AddUserCompleted(Me, New AddUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ePreviousEmail goes first and customerEmail third. Both are strings, so swapping them
        ''' compiles, and only the server tells them apart. IncludeInMailList is a Boolean and is
        ''' always sent, False when left unset.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/UpdateUser", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateUser(ByVal ePreviousEmail As String, ByVal customerName As String, ByVal customerEmail As String, ByVal customerPhone As String, ByVal customerFax As String, ByVal customerMobile As String, ByVal customerCompany As String, ByVal customerAddress1 As String, ByVal customerAddress2 As String, ByVal customerCity As String, ByVal customerState As String, ByVal customerZip As String, ByVal customerCountry As String, ByVal customerIP As String, ByVal customerNotes As String, ByVal includeInMailList As Boolean) As <System.Xml.Serialization.XmlElementAttribute("response")> String
            ' Sixteen values: ePreviousEmail at index 0, then AddUser's fifteen in AddUser's
            ' order, each shifted one place right. A call built from an AddUser call by adding the
            ' previous email in front lines up.
            Dim results() As Object = Me.Invoke("UpdateUser", New Object() {ePreviousEmail, customerName, customerEmail, customerPhone, customerFax, customerMobile, customerCompany, customerAddress1, customerAddress2, customerCity, customerState, customerZip, customerCountry, customerIP, customerNotes, includeInMailList})
            ' The return comes from the "response" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateUserAsync(ByVal ePreviousEmail As String, ByVal customerName As String, ByVal customerEmail As String, ByVal customerPhone As String, ByVal customerFax As String, ByVal customerMobile As String, ByVal customerCompany As String, ByVal customerAddress1 As String, ByVal customerAddress2 As String, ByVal customerCity As String, ByVal customerState As String, ByVal customerZip As String, ByVal customerCountry As String, ByVal customerIP As String, ByVal customerNotes As String, ByVal includeInMailList As Boolean)
            ' Forwards all sixteen values and appends Nothing as the state.
            Me.UpdateUserAsync(ePreviousEmail, customerName, customerEmail, customerPhone, customerFax, customerMobile, customerCompany, customerAddress1, customerAddress2, customerCity, customerState, customerZip, customerCountry, customerIP, customerNotes, includeInMailList, Nothing)
        End Sub
        
        Public Overloads Sub UpdateUserAsync(ByVal ePreviousEmail As String, ByVal customerName As String, ByVal customerEmail As String, ByVal customerPhone As String, ByVal customerFax As String, ByVal customerMobile As String, ByVal customerCompany As String, ByVal customerAddress1 As String, ByVal customerAddress2 As String, ByVal customerCity As String, ByVal customerState As String, ByVal customerZip As String, ByVal customerCountry As String, ByVal customerIP As String, ByVal customerNotes As String, ByVal includeInMailList As Boolean, ByVal userState As Object)
            If (Me.UpdateUserOperationCompleted Is Nothing) Then
                Me.UpdateUserOperationCompleted = AddressOf Me.OnUpdateUserOperationCompleted
            End If
            ' Built in the same order as the blocking UpdateUser request.
            Me.InvokeAsync("UpdateUser", New Object() {ePreviousEmail, customerName, customerEmail, customerPhone, customerFax, customerMobile, customerCompany, customerAddress1, customerAddress2, customerCity, customerState, customerZip, customerCountry, customerIP, customerNotes, includeInMailList}, Me.UpdateUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments get a one-element Results array from "response".
                RaiseEvent UpdateUserCompleted(Me, New UpdateUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only argument is the customer email, sent as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/DeleteUser", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteUser(ByVal eCustomerEmail As String) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' A single-element array. The email is sent as given, with no trimming or case change
            ' here.
            Dim results() As Object = Me.Invoke("DeleteUser", New Object() {eCustomerEmail})
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteUserAsync(ByVal eCustomerEmail As String)
            ' Appends Nothing as the state and forwards the email.
            Me.DeleteUserAsync(eCustomerEmail, Nothing)
        End Sub
        
        Public Overloads Sub DeleteUserAsync(ByVal eCustomerEmail As String, ByVal userState As Object)
            If (Me.DeleteUserOperationCompleted Is Nothing) Then
                Me.DeleteUserOperationCompleted = AddressOf Me.OnDeleteUserOperationCompleted
            End If
            ' Sends the same one-element array as the blocking DeleteUser.
            Me.InvokeAsync("DeleteUser", New Object() {eCustomerEmail}, Me.DeleteUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "result" value.
                RaiseEvent DeleteUserCompleted(Me, New DeleteUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IncludeInMailList is always sent, as False when left unset.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/SubscribeToMailList", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubscribeToMailList(ByVal eCustomerEmail As String, ByVal includeInMailList As Boolean) As <System.Xml.Serialization.XmlElementAttribute("response")> String
            ' Two values: the email, then the Boolean. Passing False sends an explicit false
            ' rather than leaving the element out.
            Dim results() As Object = Me.Invoke("SubscribeToMailList", New Object() {eCustomerEmail, includeInMailList})
            ' The return comes from the "response" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SubscribeToMailListAsync(ByVal eCustomerEmail As String, ByVal includeInMailList As Boolean)
            ' Forwards both values and appends Nothing as the state.
            Me.SubscribeToMailListAsync(eCustomerEmail, includeInMailList, Nothing)
        End Sub
        
        Public Overloads Sub SubscribeToMailListAsync(ByVal eCustomerEmail As String, ByVal includeInMailList As Boolean, ByVal userState As Object)
            If (Me.SubscribeToMailListOperationCompleted Is Nothing) Then
                Me.SubscribeToMailListOperationCompleted = AddressOf Me.OnSubscribeToMailListOperationCompleted
            End If
            ' Matches the blocking request: email first, then the flag.
            Me.InvokeAsync("SubscribeToMailList", New Object() {eCustomerEmail, includeInMailList}, Me.SubscribeToMailListOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubscribeToMailListOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubscribeToMailListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "response" text.
                RaiseEvent SubscribeToMailListCompleted(Me, New SubscribeToMailListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends no arguments and returns nothing. SubscribeToMailList is the operation that
        ''' carries the email and flag.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/SubscribeToMailListHttp", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SubscribeToMailListHttp()
            ' The array Invoke returns is discarded, so a thrown exception is the only sign of
            ' failure.
            Me.Invoke("SubscribeToMailListHttp", New Object(-1) {})
        End Sub
        
        Public Overloads Sub SubscribeToMailListHttpAsync()
            ' Appends Nothing as the state. No other values exist to forward.
            Me.SubscribeToMailListHttpAsync(Nothing)
        End Sub
        
        Public Overloads Sub SubscribeToMailListHttpAsync(ByVal userState As Object)
            If (Me.SubscribeToMailListHttpOperationCompleted Is Nothing) Then
                Me.SubscribeToMailListHttpOperationCompleted = AddressOf Me.OnSubscribeToMailListHttpOperationCompleted
            End If
            ' The same empty request as the blocking SubscribeToMailListHttp.
            Me.InvokeAsync("SubscribeToMailListHttp", New Object(-1) {}, Me.SubscribeToMailListHttpOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubscribeToMailListHttpOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubscribeToMailListHttpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The plain arguments carry no Results, matching the blocking form, which returns
                ' nothing.
                RaiseEvent SubscribeToMailListHttpCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ProductID, majorVersion and minorVersion are Integer and always sent, as 0 when the
        ''' caller leaves them unset. The three strings before them are sent exactly as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/ActivateKeyEx", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateKeyEx(ByVal eActivationKey As String, ByVal pcid As String, ByVal computerName As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal qlmVersion As String, ByVal userData1 As String, ByVal affiliateID As String) As <System.Xml.Serialization.XmlElementAttribute("response")> String
            ' Nine values: three strings, three Integers, three strings. Example: productID 5,
            ' majorVersion 2 and minorVersion 0 become entries 3, 4 and 5, and are written in that
            ' order.
            Dim results() As Object = Me.Invoke("ActivateKeyEx", New Object() {eActivationKey, pcid, computerName, productID, majorVersion, minorVersion, qlmVersion, userData1, affiliateID})
            ' The return comes from the "response" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActivateKeyExAsync(ByVal eActivationKey As String, ByVal pcid As String, ByVal computerName As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal qlmVersion As String, ByVal userData1 As String, ByVal affiliateID As String)
            ' Forwards all nine values in order and appends Nothing as the state.
            Me.ActivateKeyExAsync(eActivationKey, pcid, computerName, productID, majorVersion, minorVersion, qlmVersion, userData1, affiliateID, Nothing)
        End Sub
        
        Public Overloads Sub ActivateKeyExAsync(ByVal eActivationKey As String, ByVal pcid As String, ByVal computerName As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal qlmVersion As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal userState As Object)
            If (Me.ActivateKeyExOperationCompleted Is Nothing) Then
                Me.ActivateKeyExOperationCompleted = AddressOf Me.OnActivateKeyExOperationCompleted
            End If
            ' Built in the same order as the blocking ActivateKeyEx array.
            Me.InvokeAsync("ActivateKeyEx", New Object() {eActivationKey, pcid, computerName, productID, majorVersion, minorVersion, qlmVersion, userData1, affiliateID}, Me.ActivateKeyExOperationCompleted, userState)
        End Sub
        
        Private Sub OnActivateKeyExOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActivateKeyExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "response" string.
                RaiseEvent ActivateKeyExCompleted(Me, New ActivateKeyExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Email is inserted second, which shifts pcid and computerName one place compared with
        ''' ActivateKeyEx. Since all three are strings, a call copied from ActivateKeyEx still
        ''' compiles with the values in the wrong slots.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/ActivateKeyForUser", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateKeyForUser(ByVal eActivationKey As String, ByVal email As String, ByVal pcid As String, ByVal computerName As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal qlmVersion As String, ByVal userData1 As String, ByVal affiliateID As String) As <System.Xml.Serialization.XmlElementAttribute("response")> String
            ' Ten values: the ActivateKeyEx array with email inserted at index 1. ProductID moves
            ' to index 4 and affiliateID to index 9.
            Dim results() As Object = Me.Invoke("ActivateKeyForUser", New Object() {eActivationKey, email, pcid, computerName, productID, majorVersion, minorVersion, qlmVersion, userData1, affiliateID})
            ' The return comes from the "response" element, as in ActivateKeyEx.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActivateKeyForUserAsync(ByVal eActivationKey As String, ByVal email As String, ByVal pcid As String, ByVal computerName As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal qlmVersion As String, ByVal userData1 As String, ByVal affiliateID As String)
            ' Forwards the ten values and appends Nothing as the state.
            Me.ActivateKeyForUserAsync(eActivationKey, email, pcid, computerName, productID, majorVersion, minorVersion, qlmVersion, userData1, affiliateID, Nothing)
        End Sub
        
        Public Overloads Sub ActivateKeyForUserAsync(ByVal eActivationKey As String, ByVal email As String, ByVal pcid As String, ByVal computerName As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal qlmVersion As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal userState As Object)
            If (Me.ActivateKeyForUserOperationCompleted Is Nothing) Then
                Me.ActivateKeyForUserOperationCompleted = AddressOf Me.OnActivateKeyForUserOperationCompleted
            End If
            ' The array matches the blocking ActivateKeyForUser request entry for entry.
            Me.InvokeAsync("ActivateKeyForUser", New Object() {eActivationKey, email, pcid, computerName, productID, majorVersion, minorVersion, qlmVersion, userData1, affiliateID}, Me.ActivateKeyForUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnActivateKeyForUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActivateKeyForUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "response" text.
                RaiseEvent ActivateKeyForUserCompleted(Me, New ActivateKeyForUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only argument is the key string, and the answer comes back as a string, not a
        ''' Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/IsLicenseKeyValid", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsLicenseKeyValid(ByVal eActivationKey As String) As <System.Xml.Serialization.XmlElementAttribute("response")> String
            ' A single-element array holding the key exactly as passed.
            Dim results() As Object = Me.Invoke("IsLicenseKeyValid", New Object() {eActivationKey})
            ' The string is returned unexamined. A caller must compare it against whatever text
            ' the server writes, and must handle Nothing when the element is absent.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub IsLicenseKeyValidAsync(ByVal eActivationKey As String)
            ' Appends Nothing as the state and forwards the key.
            Me.IsLicenseKeyValidAsync(eActivationKey, Nothing)
        End Sub
        
        Public Overloads Sub IsLicenseKeyValidAsync(ByVal eActivationKey As String, ByVal userState As Object)
            If (Me.IsLicenseKeyValidOperationCompleted Is Nothing) Then
                Me.IsLicenseKeyValidOperationCompleted = AddressOf Me.OnIsLicenseKeyValidOperationCompleted
            End If
            ' Sends the same one-element array as the blocking call.
            Me.InvokeAsync("IsLicenseKeyValid", New Object() {eActivationKey}, Me.IsLicenseKeyValidOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsLicenseKeyValidOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsLicenseKeyValidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments carry the string answer, not a Boolean.
                RaiseEvent IsLicenseKeyValidCompleted(Me, New IsLicenseKeyValidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RenewalDate is always sent. Nothing becomes Date.MinValue, the first day of year 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/RenewMaintenancePlanEx", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenewMaintenancePlanEx(ByVal eActivationKey As String, ByVal renewalDate As Date) As <System.Xml.Serialization.XmlElementAttribute("response")> String
            ' Key first, then date. In a calling file that also has Option Strict Off, a call with
            ' the two swapped still compiles, because String and Date convert implicitly there.
            Dim results() As Object = Me.Invoke("RenewMaintenancePlanEx", New Object() {eActivationKey, renewalDate})
            ' The return comes from the "response" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RenewMaintenancePlanExAsync(ByVal eActivationKey As String, ByVal renewalDate As Date)
            ' Forwards the key and date and appends Nothing as the state.
            Me.RenewMaintenancePlanExAsync(eActivationKey, renewalDate, Nothing)
        End Sub
        
        Public Overloads Sub RenewMaintenancePlanExAsync(ByVal eActivationKey As String, ByVal renewalDate As Date, ByVal userState As Object)
            If (Me.RenewMaintenancePlanExOperationCompleted Is Nothing) Then
                Me.RenewMaintenancePlanExOperationCompleted = AddressOf Me.OnRenewMaintenancePlanExOperationCompleted
            End If
            ' The same two-value array as the blocking RenewMaintenancePlanEx.
            Me.InvokeAsync("RenewMaintenancePlanEx", New Object() {eActivationKey, renewalDate}, Me.RenewMaintenancePlanExOperationCompleted, userState)
        End Sub
        
        Private Sub OnRenewMaintenancePlanExOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenewMaintenancePlanExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "response" string.
                RaiseEvent RenewMaintenancePlanExCompleted(Me, New RenewMaintenancePlanExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The four strings are positional and forwarded unchecked. XmlData is carried as plain
        ''' text inside the SOAP body and escaped by the serializer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/UpdateLicenseInfo", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateLicenseInfo(ByVal eActivationKey As String, ByVal xmlData As String, ByVal tableName As String, ByVal filter As String) As <System.Xml.Serialization.XmlElementAttribute("response")> String
            ' Four strings in the order key, xmlData, tableName, filter. Because all four share a
            ' type, keeping them in order is left entirely to the caller.
            Dim results() As Object = Me.Invoke("UpdateLicenseInfo", New Object() {eActivationKey, xmlData, tableName, filter})
            ' The return comes from the "response" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateLicenseInfoAsync(ByVal eActivationKey As String, ByVal xmlData As String, ByVal tableName As String, ByVal filter As String)
            ' Forwards the four strings and appends Nothing as the state.
            Me.UpdateLicenseInfoAsync(eActivationKey, xmlData, tableName, filter, Nothing)
        End Sub
        
        Public Overloads Sub UpdateLicenseInfoAsync(ByVal eActivationKey As String, ByVal xmlData As String, ByVal tableName As String, ByVal filter As String, ByVal userState As Object)
            If (Me.UpdateLicenseInfoOperationCompleted Is Nothing) Then
                Me.UpdateLicenseInfoOperationCompleted = AddressOf Me.OnUpdateLicenseInfoOperationCompleted
            End If
            ' Built in the same order as the blocking UpdateLicenseInfo array.
            Me.InvokeAsync("UpdateLicenseInfo", New Object() {eActivationKey, xmlData, tableName, filter}, Me.UpdateLicenseInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateLicenseInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateLicenseInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "response" string.
                RaiseEvent UpdateLicenseInfoCompleted(Me, New UpdateLicenseInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends no arguments and reads no return value, unlike ActivateKeyEx and
        ''' ActivateKeyForUser, which carry the key and machine details.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/ActivateKey", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ActivateKey()
            ' Invoke's returned array is dropped, so any reply content is not read.
            Me.Invoke("ActivateKey", New Object(-1) {})
        End Sub
        
        Public Overloads Sub ActivateKeyAsync()
            ' Appends Nothing as the state.
            Me.ActivateKeyAsync(Nothing)
        End Sub
        
        Public Overloads Sub ActivateKeyAsync(ByVal userState As Object)
            If (Me.ActivateKeyOperationCompleted Is Nothing) Then
                Me.ActivateKeyOperationCompleted = AddressOf Me.OnActivateKeyOperationCompleted
            End If
            ' The same empty request as the blocking ActivateKey.
            Me.InvokeAsync("ActivateKey", New Object(-1) {}, Me.ActivateKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnActivateKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActivateKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain arguments only, matching the missing return value.
                RaiseEvent ActivateKeyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends no arguments and reads no return value. The server gets only the operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/RenewMaintenancePlan", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RenewMaintenancePlan()
            ' Invoke's returned array is not read. The call reports only by returning or throwing.
            Me.Invoke("RenewMaintenancePlan", New Object(-1) {})
        End Sub
        
        Public Overloads Sub RenewMaintenancePlanAsync()
            ' Appends Nothing as the state.
            Me.RenewMaintenancePlanAsync(Nothing)
        End Sub
        
        Public Overloads Sub RenewMaintenancePlanAsync(ByVal userState As Object)
            If (Me.RenewMaintenancePlanOperationCompleted Is Nothing) Then
                Me.RenewMaintenancePlanOperationCompleted = AddressOf Me.OnRenewMaintenancePlanOperationCompleted
            End If
            ' The same empty request as the blocking RenewMaintenancePlan.
            Me.InvokeAsync("RenewMaintenancePlan", New Object(-1) {}, Me.RenewMaintenancePlanOperationCompleted, userState)
        End Sub
        
        Private Sub OnRenewMaintenancePlanOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenewMaintenancePlanCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises plain arguments, with no Results.
                RaiseEvent RenewMaintenancePlanCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No value comes back. Success is only the absence of an exception, or a Nothing Error in
        ''' the async event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/CancelMaintenancePlan", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CancelMaintenancePlan(ByVal eActivationKey As String)
            ' One value. Invoke's return array is not read, because the method declares no return
            ' element.
            Me.Invoke("CancelMaintenancePlan", New Object() {eActivationKey})
        End Sub
        
        Public Overloads Sub CancelMaintenancePlanAsync(ByVal eActivationKey As String)
            ' Forwards the key and appends Nothing as the state.
            Me.CancelMaintenancePlanAsync(eActivationKey, Nothing)
        End Sub
        
        Public Overloads Sub CancelMaintenancePlanAsync(ByVal eActivationKey As String, ByVal userState As Object)
            If (Me.CancelMaintenancePlanOperationCompleted Is Nothing) Then
                Me.CancelMaintenancePlanOperationCompleted = AddressOf Me.OnCancelMaintenancePlanOperationCompleted
            End If
            ' Sends the same one-element array as the blocking CancelMaintenancePlan.
            Me.InvokeAsync("CancelMaintenancePlan", New Object() {eActivationKey}, Me.CancelMaintenancePlanOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelMaintenancePlanOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelMaintenancePlanCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises plain arguments even though a key was sent. The handler sees no result
                ' string.
                RaiseEvent CancelMaintenancePlanCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FieldName and eFieldValue are sent as a pair, and nothing here checks that the field
        ''' name is one the server accepts. ComputerID is a third string in the same position group,
        ''' so argument order must be kept.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/ReleaseKey", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReleaseKey(ByVal fieldName As String, ByVal eFieldValue As String, ByVal computerID As String) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' Three strings, in the order fieldName, eFieldValue, computerID.
            Dim results() As Object = Me.Invoke("ReleaseKey", New Object() {fieldName, eFieldValue, computerID})
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ReleaseKeyAsync(ByVal fieldName As String, ByVal eFieldValue As String, ByVal computerID As String)
            ' Forwards the three strings and appends Nothing as the state.
            Me.ReleaseKeyAsync(fieldName, eFieldValue, computerID, Nothing)
        End Sub
        
        Public Overloads Sub ReleaseKeyAsync(ByVal fieldName As String, ByVal eFieldValue As String, ByVal computerID As String, ByVal userState As Object)
            If (Me.ReleaseKeyOperationCompleted Is Nothing) Then
                Me.ReleaseKeyOperationCompleted = AddressOf Me.OnReleaseKeyOperationCompleted
            End If
            ' The same three-value array as the blocking ReleaseKey.
            Me.InvokeAsync("ReleaseKey", New Object() {fieldName, eFieldValue, computerID}, Me.ReleaseKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnReleaseKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReleaseKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "result" value.
                RaiseEvent ReleaseKeyCompleted(Me, New ReleaseKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The method has two outputs: the return from "result" and the ByRef eDataSet, which is
        ''' also sent with the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/DownloadProducts", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadProducts(ByVal eRequest As String, ByRef eDataSet As String) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' The ByRef value goes out too, as entry 1. The server receives whatever the caller's
            ' variable held before the call.
            Dim results() As Object = Me.Invoke("DownloadProducts", New Object() {eRequest, eDataSet})
            ' This overwrites the caller's variable even when the server returns no element; with
            ' Option Strict Off, the variable then becomes Nothing.
            eDataSet = CType(results(1),String)
            ' Index 0 is the "result" element. The two outputs are read separately, so one can be
            ' Nothing while the other holds text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Async overloads take eDataSet ByVal, so the caller's variable is never updated. The
        ''' returned data set is available only through the Results handed to
        ''' DownloadProductsCompleted.
        ''' </summary>
        Public Overloads Sub DownloadProductsAsync(ByVal eRequest As String, ByVal eDataSet As String)
            ' ByVal eDataSet is still sent as the second request value, exactly as the blocking
            ' form sends it.
            Me.DownloadProductsAsync(eRequest, eDataSet, Nothing)
        End Sub
        
        Public Overloads Sub DownloadProductsAsync(ByVal eRequest As String, ByVal eDataSet As String, ByVal userState As Object)
            If (Me.DownloadProductsOperationCompleted Is Nothing) Then
                Me.DownloadProductsOperationCompleted = AddressOf Me.OnDownloadProductsOperationCompleted
            End If
            ' The two-value array matches the blocking request. Only the handling of the output
            ' differs.
            Me.InvokeAsync("DownloadProducts", New Object() {eRequest, eDataSet}, Me.DownloadProductsOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadProductsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadProductsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results reaches DownloadProductsCompletedEventArgs whole, carrying the eDataSet
                ' output that the async overloads cannot write back.
                RaiseEvent DownloadProductsCompleted(Me, New DownloadProductsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The products text is sent as one string argument and escaped by the serializer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/UploadProducts", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadProducts(ByVal eProductsXml As String) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' A single-element array holding the products text as passed.
            Dim results() As Object = Me.Invoke("UploadProducts", New Object() {eProductsXml})
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UploadProductsAsync(ByVal eProductsXml As String)
            ' Forwards the text and appends Nothing as the state.
            Me.UploadProductsAsync(eProductsXml, Nothing)
        End Sub
        
        Public Overloads Sub UploadProductsAsync(ByVal eProductsXml As String, ByVal userState As Object)
            If (Me.UploadProductsOperationCompleted Is Nothing) Then
                Me.UploadProductsOperationCompleted = AddressOf Me.OnUploadProductsOperationCompleted
            End If
            ' Sends the same one-element array as the blocking UploadProducts.
            Me.InvokeAsync("UploadProducts", New Object() {eProductsXml}, Me.UploadProductsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadProductsOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadProductsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "result" string.
                RaiseEvent UploadProductsCompleted(Me, New UploadProductsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' HistoryTable is a Boolean and always sent, False when left unset. FieldName and
        ''' eFieldValue are forwarded unchecked.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/DeleteLicense", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteLicense(ByVal fieldName As String, ByVal eFieldValue As String, ByVal historyTable As Boolean) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' Three values: two strings, then the Boolean. Example: historyTable True sends true
            ' in the third element, and no other code in this method chooses a table.
            Dim results() As Object = Me.Invoke("DeleteLicense", New Object() {fieldName, eFieldValue, historyTable})
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteLicenseAsync(ByVal fieldName As String, ByVal eFieldValue As String, ByVal historyTable As Boolean)
            ' Forwards the three values and appends Nothing as the state.
            Me.DeleteLicenseAsync(fieldName, eFieldValue, historyTable, Nothing)
        End Sub
        
        Public Overloads Sub DeleteLicenseAsync(ByVal fieldName As String, ByVal eFieldValue As String, ByVal historyTable As Boolean, ByVal userState As Object)
            If (Me.DeleteLicenseOperationCompleted Is Nothing) Then
                Me.DeleteLicenseOperationCompleted = AddressOf Me.OnDeleteLicenseOperationCompleted
            End If
            ' Built in the same order as the blocking DeleteLicense array.
            Me.InvokeAsync("DeleteLicense", New Object() {fieldName, eFieldValue, historyTable}, Me.DeleteLicenseOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteLicenseOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteLicenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "result" value.
                RaiseEvent DeleteLicenseCompleted(Me, New DeleteLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same field name and value pair as DeleteLicense, plus computerId before
        ''' historyTable. All three strings are positional, so their order must be kept.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/DeleteSingleActivationKeyLicense", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteSingleActivationKeyLicense(ByVal fieldName As String, ByVal eFieldValue As String, ByVal computerId As String, ByVal historyTable As Boolean) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' Four values. ComputerId at index 2 pushes historyTable to index 3, one place later
            ' than in DeleteLicense.
            Dim results() As Object = Me.Invoke("DeleteSingleActivationKeyLicense", New Object() {fieldName, eFieldValue, computerId, historyTable})
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteSingleActivationKeyLicenseAsync(ByVal fieldName As String, ByVal eFieldValue As String, ByVal computerId As String, ByVal historyTable As Boolean)
            ' Forwards the four values and appends Nothing as the state.
            Me.DeleteSingleActivationKeyLicenseAsync(fieldName, eFieldValue, computerId, historyTable, Nothing)
        End Sub
        
        Public Overloads Sub DeleteSingleActivationKeyLicenseAsync(ByVal fieldName As String, ByVal eFieldValue As String, ByVal computerId As String, ByVal historyTable As Boolean, ByVal userState As Object)
            If (Me.DeleteSingleActivationKeyLicenseOperationCompleted Is Nothing) Then
                Me.DeleteSingleActivationKeyLicenseOperationCompleted = AddressOf Me.OnDeleteSingleActivationKeyLicenseOperationCompleted
            End If
            ' The array matches the blocking request entry for entry.
            Me.InvokeAsync("DeleteSingleActivationKeyLicense", New Object() {fieldName, eFieldValue, computerId, historyTable}, Me.DeleteSingleActivationKeyLicenseOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteSingleActivationKeyLicenseOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteSingleActivationKeyLicenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "result" string.
                RaiseEvent DeleteSingleActivationKeyLicenseCompleted(Me, New DeleteSingleActivationKeyLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Enable is always sent, False when left unset. The field name and value pair is forwarded
        ''' as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/EnableGeneric", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnableGeneric(ByVal fieldName As String, ByVal eFieldValue As String, ByVal enable As Boolean) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' Three values: the field name, the value, then the Boolean. Passing False sends an
            ' explicit false.
            Dim results() As Object = Me.Invoke("EnableGeneric", New Object() {fieldName, eFieldValue, enable})
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EnableGenericAsync(ByVal fieldName As String, ByVal eFieldValue As String, ByVal enable As Boolean)
            ' Forwards the three values and appends Nothing as the state.
            Me.EnableGenericAsync(fieldName, eFieldValue, enable, Nothing)
        End Sub
        
        Public Overloads Sub EnableGenericAsync(ByVal fieldName As String, ByVal eFieldValue As String, ByVal enable As Boolean, ByVal userState As Object)
            If (Me.EnableGenericOperationCompleted Is Nothing) Then
                Me.EnableGenericOperationCompleted = AddressOf Me.OnEnableGenericOperationCompleted
            End If
            ' The same three-value array as the blocking EnableGeneric.
            Me.InvokeAsync("EnableGeneric", New Object() {fieldName, eFieldValue, enable}, Me.EnableGenericOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnableGenericOperationCompleted(ByVal arg As Object)
            If (Not (Me.EnableGenericCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "result" string.
                RaiseEvent EnableGenericCompleted(Me, New EnableGenericCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends no arguments. Compare ReleaseKey, which carries the field name, value and computer
        ''' ID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/ReleaseKeyByComputerKey", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ReleaseKeyByComputerKey()
            ' The returned array is discarded, so only an exception signals failure.
            Me.Invoke("ReleaseKeyByComputerKey", New Object(-1) {})
        End Sub
        
        Public Overloads Sub ReleaseKeyByComputerKeyAsync()
            ' Appends Nothing as the state.
            Me.ReleaseKeyByComputerKeyAsync(Nothing)
        End Sub
        
        Public Overloads Sub ReleaseKeyByComputerKeyAsync(ByVal userState As Object)
            If (Me.ReleaseKeyByComputerKeyOperationCompleted Is Nothing) Then
                Me.ReleaseKeyByComputerKeyOperationCompleted = AddressOf Me.OnReleaseKeyByComputerKeyOperationCompleted
            End If
            ' The same empty request as the blocking ReleaseKeyByComputerKey.
            Me.InvokeAsync("ReleaseKeyByComputerKey", New Object(-1) {}, Me.ReleaseKeyByComputerKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnReleaseKeyByComputerKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReleaseKeyByComputerKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises plain arguments, with no Results.
                RaiseEvent ReleaseKeyByComputerKeyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FieldName, fieldOperator and fieldValue are three strings in a fixed order, all
        ''' forwarded unchecked. DataSet is in and out: its value is sent and then replaced with
        ''' results(1).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/GetLicenseInfo", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLicenseInfo(ByVal fieldName As String, ByVal fieldOperator As String, ByVal fieldValue As String, ByVal historyTable As Boolean, ByRef dataSet As String) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' Five values: the three filter strings, historyTable, then the current dataSet.
            ' Example: a field name, an operator string, a value, False and an empty dataSet go
            ' out as five elements in that order.
            Dim results() As Object = Me.Invoke("GetLicenseInfo", New Object() {fieldName, fieldOperator, fieldValue, historyTable, dataSet})
            ' Written before the return statement, so the caller's variable is updated even when
            ' the return string is Nothing.
            dataSet = CType(results(1),String)
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' DataSet is ByVal here. The output that the blocking form writes back arrives only inside
        ''' the completed event's Results.
        ''' </summary>
        Public Overloads Sub GetLicenseInfoAsync(ByVal fieldName As String, ByVal fieldOperator As String, ByVal fieldValue As String, ByVal historyTable As Boolean, ByVal dataSet As String)
            Me.GetLicenseInfoAsync(fieldName, fieldOperator, fieldValue, historyTable, dataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetLicenseInfoAsync(ByVal fieldName As String, ByVal fieldOperator As String, ByVal fieldValue As String, ByVal historyTable As Boolean, ByVal dataSet As String, ByVal userState As Object)
            If (Me.GetLicenseInfoOperationCompleted Is Nothing) Then
                Me.GetLicenseInfoOperationCompleted = AddressOf Me.OnGetLicenseInfoOperationCompleted
            End If
            ' Sends the same five values as the blocking GetLicenseInfo, including the caller's
            ' dataSet.
            Me.InvokeAsync("GetLicenseInfo", New Object() {fieldName, fieldOperator, fieldValue, historyTable, dataSet}, Me.GetLicenseInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLicenseInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLicenseInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries both the return string and the dataSet output.
                RaiseEvent GetLicenseInfoCompleted(Me, New GetLicenseInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetLicenseInfo but without historyTable. DataSet is sent and then replaced
        ''' with results(1).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/GetCustomersInfo", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersInfo(ByVal fieldName As String, ByVal fieldOperator As String, ByVal fieldValue As String, ByRef dataSet As String) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' Four values: the three filter strings, then the current dataSet. There is no
            ' historyTable between them, unlike GetLicenseInfo.
            Dim results() As Object = Me.Invoke("GetCustomersInfo", New Object() {fieldName, fieldOperator, fieldValue, dataSet})
            ' Overwrites the caller's variable with the second output element.
            dataSet = CType(results(1),String)
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' DataSet is ByVal here. Its output reaches the caller only through the completed event.
        ''' </summary>
        Public Overloads Sub GetCustomersInfoAsync(ByVal fieldName As String, ByVal fieldOperator As String, ByVal fieldValue As String, ByVal dataSet As String)
            Me.GetCustomersInfoAsync(fieldName, fieldOperator, fieldValue, dataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetCustomersInfoAsync(ByVal fieldName As String, ByVal fieldOperator As String, ByVal fieldValue As String, ByVal dataSet As String, ByVal userState As Object)
            If (Me.GetCustomersInfoOperationCompleted Is Nothing) Then
                Me.GetCustomersInfoOperationCompleted = AddressOf Me.OnGetCustomersInfoOperationCompleted
            End If
            ' The same four-value array as the blocking GetCustomersInfo.
            Me.InvokeAsync("GetCustomersInfo", New Object() {fieldName, fieldOperator, fieldValue, dataSet}, Me.GetCustomersInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomersInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomersInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments receive both outputs through Results.
                RaiseEvent GetCustomersInfoCompleted(Me, New GetCustomersInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ETable and filter are forwarded unchecked. DataSet is sent with the request and then
        ''' replaced by results(1).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/GetDataSet", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDataSet(ByVal eTable As String, ByVal filter As String, ByRef dataSet As String) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' Three values: eTable, filter and the caller's current dataSet.
            Dim results() As Object = Me.Invoke("GetDataSet", New Object() {eTable, filter, dataSet})
            ' Replaces the caller's dataSet with the second output element.
            dataSet = CType(results(1),String)
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' DataSet is ByVal. The returned data set is available only in GetDataSetCompleted.
        ''' </summary>
        Public Overloads Sub GetDataSetAsync(ByVal eTable As String, ByVal filter As String, ByVal dataSet As String)
            Me.GetDataSetAsync(eTable, filter, dataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetDataSetAsync(ByVal eTable As String, ByVal filter As String, ByVal dataSet As String, ByVal userState As Object)
            If (Me.GetDataSetOperationCompleted Is Nothing) Then
                Me.GetDataSetOperationCompleted = AddressOf Me.OnGetDataSetOperationCompleted
            End If
            ' Sends the same three values as the blocking GetDataSet.
            Me.InvokeAsync("GetDataSet", New Object() {eTable, filter, dataSet}, Me.GetDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the return string and the dataSet output.
                RaiseEvent GetDataSetCompleted(Me, New GetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only compressedDataSet carries a DataType: base64Binary makes the serializer write the
        ''' bytes as base64 text. Every three bytes become four characters, so 300 bytes travel as
        ''' 400 characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/UpdateDataSet", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateDataSet(ByVal eTable As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal compressedDataSet() As Byte) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' The array holds the Byte() itself. Nothing in this method compresses or checks the
            ' bytes.
            Dim results() As Object = Me.Invoke("UpdateDataSet", New Object() {eTable, compressedDataSet})
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateDataSetAsync(ByVal eTable As String, ByVal compressedDataSet() As Byte)
            ' Forwards the table name and byte array and appends Nothing as the state.
            Me.UpdateDataSetAsync(eTable, compressedDataSet, Nothing)
        End Sub
        
        Public Overloads Sub UpdateDataSetAsync(ByVal eTable As String, ByVal compressedDataSet() As Byte, ByVal userState As Object)
            If (Me.UpdateDataSetOperationCompleted Is Nothing) Then
                Me.UpdateDataSetOperationCompleted = AddressOf Me.OnUpdateDataSetOperationCompleted
            End If
            ' The same two-value array as the blocking UpdateDataSet.
            Me.InvokeAsync("UpdateDataSet", New Object() {eTable, compressedDataSet}, Me.UpdateDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateDataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "result" string.
                RaiseEvent UpdateDataSetCompleted(Me, New UpdateDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation is the reverse of the others. The return value is read from an element
        ''' named "dataSet", while the ByRef result receives results(1). Callers that expect the
        ''' status in the return value and the data in the ByRef argument get them the other way
        ''' round.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/GetCustomersEmails", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersEmails(ByVal eTable As String, ByVal filter As String, ByRef result As String) As <System.Xml.Serialization.XmlElementAttribute("dataSet")> String
            ' Only eTable and filter are sent. Result is an output-only argument: the value the
            ' caller passes in never reaches the server, unlike the ByRef dataSet arguments of the
            ' schema and query operations.
            Dim results() As Object = Me.Invoke("GetCustomersEmails", New Object() {eTable, filter})
            ' The server must return two values here. If the response carries only one, results
            ' has length one and this index throws IndexOutOfRangeException.
            result = CType(results(1),String)
            ' Index 0 comes from the "dataSet" element named in the return attribute.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Only two inputs. The ByRef result of the blocking form has no counterpart here, because
        ''' nothing is sent for it.
        ''' </summary>
        Public Overloads Sub GetCustomersEmailsAsync(ByVal eTable As String, ByVal filter As String)
            Me.GetCustomersEmailsAsync(eTable, filter, Nothing)
        End Sub
        
        Public Overloads Sub GetCustomersEmailsAsync(ByVal eTable As String, ByVal filter As String, ByVal userState As Object)
            If (Me.GetCustomersEmailsOperationCompleted Is Nothing) Then
                Me.GetCustomersEmailsOperationCompleted = AddressOf Me.OnGetCustomersEmailsOperationCompleted
            End If
            ' Sends the same two values as the blocking call.
            Me.InvokeAsync("GetCustomersEmails", New Object() {eTable, filter}, Me.GetCustomersEmailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomersEmailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomersEmailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results keeps its order: the "dataSet" return first, the result output second.
                RaiseEvent GetCustomersEmailsCompleted(Me, New GetCustomersEmailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only argument is ByRef. Its current value is sent, and it is then replaced with
        ''' results(1).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/GetLicenseInfoSchema", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLicenseInfoSchema(ByRef dataSet As String) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' A single-element array holding the caller's current dataSet string.
            Dim results() As Object = Me.Invoke("GetLicenseInfoSchema", New Object() {dataSet})
            ' Replaces the caller's variable with the second output element.
            dataSet = CType(results(1),String)
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' DataSet is ByVal here. The schema output reaches the caller through the completed event
        ''' only.
        ''' </summary>
        Public Overloads Sub GetLicenseInfoSchemaAsync(ByVal dataSet As String)
            Me.GetLicenseInfoSchemaAsync(dataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetLicenseInfoSchemaAsync(ByVal dataSet As String, ByVal userState As Object)
            If (Me.GetLicenseInfoSchemaOperationCompleted Is Nothing) Then
                Me.GetLicenseInfoSchemaOperationCompleted = AddressOf Me.OnGetLicenseInfoSchemaOperationCompleted
            End If
            ' Sends the same one value as the blocking GetLicenseInfoSchema.
            Me.InvokeAsync("GetLicenseInfoSchema", New Object() {dataSet}, Me.GetLicenseInfoSchemaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLicenseInfoSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLicenseInfoSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments receive both the return string and the dataSet output.
                RaiseEvent GetLicenseInfoSchemaCompleted(Me, New GetLicenseInfoSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetLicenseInfoSchema. DataSet goes out as sent and comes back replaced by
        ''' results(1).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/GetCustomersSchema", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersSchema(ByRef dataSet As String) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' A single-element array with the caller's current dataSet.
            Dim results() As Object = Me.Invoke("GetCustomersSchema", New Object() {dataSet})
            ' Overwrites the caller's variable with the second output element.
            dataSet = CType(results(1),String)
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' DataSet is ByVal. Its output is delivered only in GetCustomersSchemaCompleted.
        ''' </summary>
        Public Overloads Sub GetCustomersSchemaAsync(ByVal dataSet As String)
            Me.GetCustomersSchemaAsync(dataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetCustomersSchemaAsync(ByVal dataSet As String, ByVal userState As Object)
            If (Me.GetCustomersSchemaOperationCompleted Is Nothing) Then
                Me.GetCustomersSchemaOperationCompleted = AddressOf Me.OnGetCustomersSchemaOperationCompleted
            End If
            ' The same one-value array as the blocking GetCustomersSchema.
            Me.InvokeAsync("GetCustomersSchema", New Object() {dataSet}, Me.GetCustomersSchemaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomersSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomersSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries both outputs to the typed arguments.
                RaiseEvent GetCustomersSchemaCompleted(Me, New GetCustomersSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ESql is forwarded as given, with no processing here. DataSet is sent and then replaced
        ''' by results(1).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/GetDataSetSchema", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDataSetSchema(ByVal eSql As String, ByRef dataSet As String) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' Two values: the eSql text, then the caller's current dataSet.
            Dim results() As Object = Me.Invoke("GetDataSetSchema", New Object() {eSql, dataSet})
            ' Replaces the caller's variable with the second output element.
            dataSet = CType(results(1),String)
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' DataSet is ByVal here. The returned schema reaches the caller only in the completed
        ''' event.
        ''' </summary>
        Public Overloads Sub GetDataSetSchemaAsync(ByVal eSql As String, ByVal dataSet As String)
            Me.GetDataSetSchemaAsync(eSql, dataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetDataSetSchemaAsync(ByVal eSql As String, ByVal dataSet As String, ByVal userState As Object)
            If (Me.GetDataSetSchemaOperationCompleted Is Nothing) Then
                Me.GetDataSetSchemaOperationCompleted = AddressOf Me.OnGetDataSetSchemaOperationCompleted
            End If
            ' Sends the same two values as the blocking GetDataSetSchema.
            Me.InvokeAsync("GetDataSetSchema", New Object() {eSql, dataSet}, Me.GetDataSetSchemaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDataSetSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDataSetSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments receive both outputs through Results.
                RaiseEvent GetDataSetSchemaCompleted(Me, New GetDataSetSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The three Integer arguments are always sent, as 0 when left unset.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/GetLatestVersion", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestVersion(ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer) As <System.Xml.Serialization.XmlElementAttribute("result")> String
            ' Example: productID 7, majorVersion 3 and minorVersion 0 send three elements holding
            ' 7, 3 and 0. Leaving minorVersion at its default sends the same 0.
            Dim results() As Object = Me.Invoke("GetLatestVersion", New Object() {productID, majorVersion, minorVersion})
            ' The return comes from the "result" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetLatestVersionAsync(ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer)
            ' Forwards the three Integers and appends Nothing as the state.
            Me.GetLatestVersionAsync(productID, majorVersion, minorVersion, Nothing)
        End Sub
        
        Public Overloads Sub GetLatestVersionAsync(ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal userState As Object)
            If (Me.GetLatestVersionOperationCompleted Is Nothing) Then
                Me.GetLatestVersionOperationCompleted = AddressOf Me.OnGetLatestVersionOperationCompleted
            End If
            ' The same three-value array as the blocking GetLatestVersion.
            Me.InvokeAsync("GetLatestVersion", New Object() {productID, majorVersion, minorVersion}, Me.GetLatestVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLatestVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLatestVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "result" string.
                RaiseEvent GetLatestVersionCompleted(Me, New GetLatestVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments. The return is read from an element named "results"; the operations
        ''' further down use that name except UpgradeDatabase, which uses "response".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/ValidateDbConnection", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateDbConnection() As <System.Xml.Serialization.XmlElementAttribute("results")> String
            ' An empty request. The only input the server gets is the operation name.
            Dim results() As Object = Me.Invoke("ValidateDbConnection", New Object(-1) {})
            ' The return comes from the "results" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ValidateDbConnectionAsync()
            ' Appends Nothing as the state.
            Me.ValidateDbConnectionAsync(Nothing)
        End Sub
        
        Public Overloads Sub ValidateDbConnectionAsync(ByVal userState As Object)
            If (Me.ValidateDbConnectionOperationCompleted Is Nothing) Then
                Me.ValidateDbConnectionOperationCompleted = AddressOf Me.OnValidateDbConnectionOperationCompleted
            End If
            ' The same empty request as the blocking ValidateDbConnection.
            Me.InvokeAsync("ValidateDbConnection", New Object(-1) {}, Me.ValidateDbConnectionOperationCompleted, userState)
        End Sub
        
        Private Sub OnValidateDbConnectionOperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidateDbConnectionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "results" string.
                RaiseEvent ValidateDbConnectionCompleted(Me, New ValidateDbConnectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction ends with the operation name, and the return element is named "results"
        ''' below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/ValidateQlmDll", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateQlmDll() As <System.Xml.Serialization.XmlElementAttribute("results")> String
            ' An empty request, like ValidateDbConnection.
            Dim results() As Object = Me.Invoke("ValidateQlmDll", New Object(-1) {})
            ' The return comes from the "results" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ValidateQlmDllAsync()
            Me.ValidateQlmDllAsync(Nothing)
        End Sub
        
        Public Overloads Sub ValidateQlmDllAsync(ByVal userState As Object)
            If (Me.ValidateQlmDllOperationCompleted Is Nothing) Then
                Me.ValidateQlmDllOperationCompleted = AddressOf Me.OnValidateQlmDllOperationCompleted
            End If
            ' The same empty request as the blocking ValidateQlmDll.
            Me.InvokeAsync("ValidateQlmDll", New Object(-1) {}, Me.ValidateQlmDllOperationCompleted, userState)
        End Sub
        
        Private Sub OnValidateQlmDllOperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidateQlmDllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "results" string.
                RaiseEvent ValidateQlmDllCompleted(Me, New ValidateQlmDllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as the two validation operations above: no inputs and a "results" return
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/ValidateProductsXml", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateProductsXml() As <System.Xml.Serialization.XmlElementAttribute("results")> String
            ' An empty request.
            Dim results() As Object = Me.Invoke("ValidateProductsXml", New Object(-1) {})
            ' The return comes from the "results" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ValidateProductsXmlAsync()
            Me.ValidateProductsXmlAsync(Nothing)
        End Sub
        
        Public Overloads Sub ValidateProductsXmlAsync(ByVal userState As Object)
            If (Me.ValidateProductsXmlOperationCompleted Is Nothing) Then
                Me.ValidateProductsXmlOperationCompleted = AddressOf Me.OnValidateProductsXmlOperationCompleted
            End If
            ' The same empty request as the blocking ValidateProductsXml.
            Me.InvokeAsync("ValidateProductsXml", New Object(-1) {}, Me.ValidateProductsXmlOperationCompleted, userState)
        End Sub
        
        Private Sub OnValidateProductsXmlOperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidateProductsXmlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "results" string.
                RaiseEvent ValidateProductsXmlCompleted(Me, New ValidateProductsXmlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Nothing on this path turns default credentials back on. If the Url later moves back to a
        ''' local host, they stay off. Only the constructor enables them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/ValidateQlmProviders", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateQlmProviders() As <System.Xml.Serialization.XmlElementAttribute("results")> String
            ' An empty request carrying only the operation name.
            Dim results() As Object = Me.Invoke("ValidateQlmProviders", New Object(-1) {})
            ' The return comes from the "results" element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ValidateQlmProvidersAsync()
            Me.ValidateQlmProvidersAsync(Nothing)
        End Sub
        
        Public Overloads Sub ValidateQlmProvidersAsync(ByVal userState As Object)
            If (Me.ValidateQlmProvidersOperationCompleted Is Nothing) Then
                Me.ValidateQlmProvidersOperationCompleted = AddressOf Me.OnValidateQlmProvidersOperationCompleted
            End If
            ' The same empty request as the blocking ValidateQlmProviders.
            Me.InvokeAsync("ValidateQlmProviders", New Object(-1) {}, Me.ValidateQlmProvidersOperationCompleted, userState)
        End Sub
        
        Private Sub OnValidateQlmProvidersOperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidateQlmProvidersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "results" string.
                RaiseEvent ValidateQlmProvidersCompleted(Me, New ValidateQlmProvidersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return element name is "response" here, not "results". Copying a neighbouring
        ''' attribute with the wrong name would make the return value come back as Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/UpgradeDatabase", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpgradeDatabase() As <System.Xml.Serialization.XmlElementAttribute("response")> String
            ' An empty request.
            Dim results() As Object = Me.Invoke("UpgradeDatabase", New Object(-1) {})
            ' The return comes from the "response" element named in the attribute above.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpgradeDatabaseAsync()
            ' Appends Nothing as the state.
            Me.UpgradeDatabaseAsync(Nothing)
        End Sub
        
        Public Overloads Sub UpgradeDatabaseAsync(ByVal userState As Object)
            If (Me.UpgradeDatabaseOperationCompleted Is Nothing) Then
                Me.UpgradeDatabaseOperationCompleted = AddressOf Me.OnUpgradeDatabaseOperationCompleted
            End If
            ' The same empty request as the blocking UpgradeDatabase.
            Me.InvokeAsync("UpgradeDatabase", New Object(-1) {}, Me.UpgradeDatabaseOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpgradeDatabaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpgradeDatabaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "response" string.
                RaiseEvent UpgradeDatabaseCompleted(Me, New UpgradeDatabaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A cheap round trip. The blocking form still waits up to Timeout when the server cannot
        ''' be reached.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interactive-studios.net/qlmweb/Ping", RequestNamespace:="http://www.interactive-studios.net/qlmweb", ResponseNamespace:="http://www.interactive-studios.net/qlmweb", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Ping() As <System.Xml.Serialization.XmlElementAttribute("results")> String
            ' An empty request. The reply string comes from the "results" element.
            Dim results() As Object = Me.Invoke("Ping", New Object(-1) {})
            ' With Option Strict Off, a reply without the element gives Nothing here, not an
            ' exception.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so only one such call may be pending at a time on this
        ''' instance.
        ''' </summary>
        Public Overloads Sub PingAsync()
            ' Forwards to the full overload with Nothing as the state.
            Me.PingAsync(Nothing)
        End Sub
        
        Public Overloads Sub PingAsync(ByVal userState As Object)
            If (Me.PingOperationCompleted Is Nothing) Then
                Me.PingOperationCompleted = AddressOf Me.OnPingOperationCompleted
            End If
            ' The same empty request as the blocking Ping.
            Me.InvokeAsync("Ping", New Object(-1) {}, Me.PingOperationCompleted, userState)
        End Sub
        
        Private Sub OnPingOperationCompleted(ByVal arg As Object)
            If (Not (Me.PingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the "results" string.
                RaiseEvent PingCompleted(Me, New PingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base call is forwarded unchanged. It cancels the pending async call registered with
        ''' this userState. The call's completed event then reports Cancelled rather than a result.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' A call started through a no-state overload was registered with Nothing, so
            ' CancelAsync(Nothing) targets that call.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether default Windows credentials are turned on automatically. It returns True
        ''' only when the host text is "localhost", in any letter case, and the port is 1024 or
        ''' above. Examples: localhost on 8080 gives True, and LOCALHOST on 1024 gives True.
        ''' Localhost with no port gives False, because http then reports port 80 and https 443. A
        ''' machine name or a numeric loopback address on 8080 gives False, because only the host
        ''' text is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Is compares references. Nothing and the String.Empty instance return False here. A
            ' zero-length string that is a different instance is not caught and goes on to New
            ' Uri.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returning False here means the constructor turns on no default credentials for a
                ' missing address. It also means the Url setter skips its reset when the old
                ' address was missing.
                Return false
            End If
            ' A relative or malformed string makes New Uri throw UriFormatException, so this
            ' function throws instead of returning False. The exception propagates out of the
            ' constructor or the Url setter that called it.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port is the scheme's default port when the URL names none. That is why a plain
            ' http localhost address, which is port 80, counts as not local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Example: a localhost address on port 8080 passes both tests and returns True, so
                ' the constructor turns default credentials on.
                Return true
            End If
            ' Reached when the port is below 1024 or the host text differs. Example: localhost on
            ' port 80 fails the port test, because 80 is less than 1024.
            Return false
        End Function
    End Class
    
End Namespace
