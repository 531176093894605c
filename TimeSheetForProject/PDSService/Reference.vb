Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace PDSService
    
    ''' <summary>
    ''' SOAP client for Project Server's PDS. Every request is one XML text sent with the logon
    ''' cookie, and the reply is one XML text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PDSSoap", [Namespace]:="http://schemas.microsoft.com/office/project/server/webservices/PDS/")>  _
    Public Class PDS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The address comes from application settings at construction. Assign Url afterwards to
        ''' point one instance somewhere else.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = Global.TimeSheetForProject.My.MySettings.Default.TimeSheetForProject_PDSService_PDS
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.microsoft.com/office/project/server/webservices/PDS/SoapXMLRequest", RequestNamespace:="http://schemas.microsoft.com/office/project/server/webservices/PDS/", ResponseNamespace:="http://schemas.microsoft.com/office/project/server/webservices/PDS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SoapXMLRequest(ByVal sCookie As String, ByVal sXml As String) As String
            Dim results() As Object = Me.Invoke("SoapXMLRequest", New Object() {sCookie, sXml})
            Return CType(results(0),String)
        End Function
    End Class
End Namespace
