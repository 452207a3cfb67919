' Exposes one remote SOAP RPC operation, getTraffic, which takes the hwynums string and returns a
' string. It offers the operation as a blocking call and as a Begin/End asynchronous pair. Both
' paths pass the operation name and a one-element argument array to the base client, which sends
' the request to the Url set in the constructor.
Option Strict Off
Option Explicit On 

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CaliforniaTraffic
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CATrafficBinding", [Namespace]:="http://www.xmethods.net/sd/CATrafficService.wsdl")>  _
    Public Class CATrafficService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            Me.Url = "http://services.xmethods.net:80/soap/servlet/rpcrouter"
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="urn:xmethods-CATraffic", ResponseNamespace:="urn:xmethods-CATraffic")>  _
        Public Function getTraffic(ByVal hwynums As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Invoke looks up the SOAP settings by this method name, so the string must match the
            ' function's own name. The reply comes back as an object array, and slot 0 holds the
            ' "return" element.
            Dim results() As Object = Me.Invoke("getTraffic", New Object() {hwynums})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetTraffic(ByVal hwynums As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getTraffic", New Object() {hwynums}, callback, asyncState)
        End Function
        
        Public Function EndgetTraffic(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
End Namespace
