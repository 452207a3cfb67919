' Acts as a SOAP RPC client proxy for a remote travel-times service, exposing each of three remote
' operations as a blocking call plus a Begin/End pair for asynchronous use. Every method passes
' the operation name and its argument array to the inherited Invoke, BeginInvoke or EndInvoke.
' These serialize the request, send it over HTTP to the Url set in the constructor, and return the
' response parts as an Object array. The first element of that array is cast to String and
' returned. Each End call needs the IAsyncResult returned by the matching Begin call.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ChicagoTraffic
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ChicagoTravelTimesBinding", [Namespace]:="http://www.roadservice.example/definitions/ChicagoTravelTimesRemoteInterface")>  _
    Public Class ChicagoTravelTimesService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The constructor fixes the endpoint; assign Url afterwards to target another server
        ''' before making any call.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "http://services.example:8080/ChicagoTravelTimesService/servlet/rpcro"& _ 
                "uter"
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://tempuri.org/ChicagoTravelTimes", ResponseNamespace:="http://tempuri.org/ChicagoTravelTimes")>  _
        Public Function GetThoroughfares() As <System.Xml.Serialization.SoapElementAttribute("result")> String
            ' New Object(-1) {} is a zero-length array, so the operation is sent with no
            ' parameters, and the single response part arrives in results(0).
            Dim results() As Object = Me.Invoke("GetThoroughfares", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns at once; the callback runs when the response arrives, and the result is read by
        ''' passing the IAsyncResult to EndGetThoroughfares.
        ''' </summary>
        Public Function BeginGetThoroughfares(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetThoroughfares", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke blocks until the call started by BeginGetThoroughfares completes, and a SOAP
        ''' fault from the server surfaces here as an exception.
        ''' </summary>
        Public Function EndGetThoroughfares(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://tempuri.org/ChicagoTravelTimes", ResponseNamespace:="http://tempuri.org/ChicagoTravelTimes")>  _
        Public Function GetTravelTimesByCriteria(ByVal thoroughfares As String) As <System.Xml.Serialization.SoapElementAttribute("result")> String
            ' The thoroughfares string is sent as the only parameter, unchanged, in whatever
            ' format the remote service expects.
            Dim results() As Object = Me.Invoke("GetTravelTimesByCriteria", New Object() {thoroughfares})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTravelTimesByCriteria(ByVal thoroughfares As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTravelTimesByCriteria", New Object() {thoroughfares}, callback, asyncState)
        End Function
        
        Public Function EndGetTravelTimesByCriteria(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://tempuri.org/ChicagoTravelTimes", ResponseNamespace:="http://tempuri.org/ChicagoTravelTimes")>  _
        Public Function GetTravelTimes() As <System.Xml.Serialization.SoapElementAttribute("result")> String
            Dim results() As Object = Me.Invoke("GetTravelTimes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Pair this with EndGetTravelTimes, passing the returned IAsyncResult to obtain the
        ''' string.
        ''' </summary>
        Public Function BeginGetTravelTimes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTravelTimes", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetTravelTimes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
End Namespace
