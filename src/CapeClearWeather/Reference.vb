' Exposes a set of remote SOAP RPC station operations, each taking one string argument, with a
' plain sibling type that receives the structured summary reply. Every operation has three entry
' points. The blocking method calls Invoke. The Begin method starts the same request and returns
' an IAsyncResult. The End method, given that result, waits for the reply and unpacks it. All
' calls share the one Url set in the constructor and the base client's connection settings, so
' changing Url on an instance redirects every operation.
Option Strict Off
Option Explicit On 

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CapeClearWeather
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these wrappers. The binding attribute names
    ''' the WSDL binding whose operations the methods below carry.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="StationBinding", [Namespace]:="http://www.capeclear.com/AirportWeather.wsdl")>  _
    Public Class AirportWeather
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' This is the default endpoint only. Callers may assign Url after construction and
            ' before any call.
            Me.Url = "http://live.capescience.com:80/ccx/AirportWeather"
        End Sub
        
        ''' <summary>
        ''' The first argument is sent as the SOAPAction header. The namespaces qualify the RPC
        ''' wrapper elements of the request and the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("capeconnect:AirportWeather:Station#getOb", RequestNamespace:="capeconnect:AirportWeather:Station", ResponseNamespace:="capeconnect:AirportWeather:Station")>  _
        Public Function getOb(ByVal arg0 As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The string passed to Invoke must equal this function's name, because the base client
            ' finds the attribute above through it. Renaming one without the other breaks the
            ' call.
            Dim results() As Object = Me.Invoke("getOb", New Object() {arg0})
            ' Under VB rules, CType of Nothing to String gives Nothing, so an empty "return"
            ' element reaches the caller as Nothing rather than raising an error.
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetOb(ByVal arg0 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This returns at once. The caller must later pass the same IAsyncResult to EndgetOb,
            ' either from the callback or after waiting on it.
            Return Me.BeginInvoke("getOb", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndgetOb(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the reply arrives. A SOAP fault or transport error from the
            ' earlier BegingetOb is thrown here, not at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("capeconnect:AirportWeather:Station#getPressure", RequestNamespace:="capeconnect:AirportWeather:Station", ResponseNamespace:="capeconnect:AirportWeather:Station")>  _
        Public Function getPressure(ByVal arg0 As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("getPressure", New Object() {arg0})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetPressure(ByVal arg0 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This follows the same Begin/End contract as BegingetOb, and EndgetPressure must
            ' receive this result.
            Return Me.BeginInvoke("getPressure", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndgetPressure(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("capeconnect:AirportWeather:Station#getVisibility", RequestNamespace:="capeconnect:AirportWeather:Station", ResponseNamespace:="capeconnect:AirportWeather:Station")>  _
        Public Function getVisibility(ByVal arg0 As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' This call is synchronous, so it ties up the calling thread for the full network
            ' round trip.
            Dim results() As Object = Me.Invoke("getVisibility", New Object() {arg0})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetVisibility(ByVal arg0 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getVisibility", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndgetVisibility(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("capeconnect:AirportWeather:Station#getHumidity", RequestNamespace:="capeconnect:AirportWeather:Station", ResponseNamespace:="capeconnect:AirportWeather:Station")>  _
        Public Function getHumidity(ByVal arg0 As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The argument array holds one item, matching the single arg0 part of the RPC request.
            Dim results() As Object = Me.Invoke("getHumidity", New Object() {arg0})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetHumidity(ByVal arg0 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getHumidity", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndgetHumidity(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("capeconnect:AirportWeather:Station#getLocation", RequestNamespace:="capeconnect:AirportWeather:Station", ResponseNamespace:="capeconnect:AirportWeather:Station")>  _
        Public Function getLocation(ByVal arg0 As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' A SOAP fault reply surfaces from Invoke as an exception rather than as a returned
            ' string.
            Dim results() As Object = Me.Invoke("getLocation", New Object() {arg0})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetLocation(ByVal arg0 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getLocation", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndgetLocation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("capeconnect:AirportWeather:Station#getSummary", RequestNamespace:="capeconnect:AirportWeather:Station", ResponseNamespace:="capeconnect:AirportWeather:Station")>  _
        Public Function getSummary(ByVal arg0 As String) As <System.Xml.Serialization.SoapElementAttribute("return")> WeatherSummary
            ' The serializer rebuilds the reply as a WeatherSummary through the SOAP type mapping
            ' declared on that class.
            Dim results() As Object = Me.Invoke("getSummary", New Object() {arg0})
            ' CType here is only a downcast of the object that was already deserialized. A reply
            ' with no summary yields Nothing.
            Return CType(results(0),WeatherSummary)
        End Function
        
        Public Function BegingetSummary(ByVal arg0 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getSummary", New Object() {arg0}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Like the other End methods, this rethrows any failure of the request started by
        ''' BegingetSummary.
        ''' </summary>
        Public Function EndgetSummary(ByVal asyncResult As System.IAsyncResult) As WeatherSummary
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),WeatherSummary)
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("capeconnect:AirportWeather:Station#getSkyConditions", RequestNamespace:="capeconnect:AirportWeather:Station", ResponseNamespace:="capeconnect:AirportWeather:Station")>  _
        Public Function getSkyConditions(ByVal arg0 As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' This has the same single-string request and reply shape as getOb, differing only in
            ' operation name and SOAPAction.
            Dim results() As Object = Me.Invoke("getSkyConditions", New Object() {arg0})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetSkyConditions(ByVal arg0 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getSkyConditions", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndgetSkyConditions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("capeconnect:AirportWeather:Station#getTemperature", RequestNamespace:="capeconnect:AirportWeather:Station", ResponseNamespace:="capeconnect:AirportWeather:Station")>  _
        Public Function getTemperature(ByVal arg0 As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The temperature value is returned as raw text, and no numeric parsing happens in
            ' this client.
            Dim results() As Object = Me.Invoke("getTemperature", New Object() {arg0})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetTemperature(ByVal arg0 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getTemperature", New Object() {arg0}, callback, asyncState)
        End Function
        
        Public Function EndgetTemperature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("capeconnect:AirportWeather:Station#getWind", RequestNamespace:="capeconnect:AirportWeather:Station", ResponseNamespace:="capeconnect:AirportWeather:Station")>  _
        Public Function getWind(ByVal arg0 As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' If this string is changed to another operation's name, the call uses that
            ' operation's SOAPAction.
            Dim results() As Object = Me.Invoke("getWind", New Object() {arg0})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetWind(ByVal arg0 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getWind", New Object() {arg0}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calling EndgetWind twice on the same IAsyncResult, or with a result from another Begin
        ''' method, is outside the Begin/End contract.
        ''' </summary>
        Public Function EndgetWind(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
    
    ''' <summary>
    ''' This attribute maps the class to the SOAP-encoded type name and namespace used in the
    ''' getSummary reply, so both must match what the server sends.
    ''' </summary>
    <System.Xml.Serialization.SoapTypeAttribute("WeatherSummary", "http://www.capeclear.com/AirportWeather.xsd")>  _
    Public Class WeatherSummary
        
        ''' <summary>
        ''' Each public field is filled from the child element of the same name. All values stay
        ''' strings, and a field whose element is absent keeps its default of Nothing.
        ''' </summary>
        Public location As String
        
        Public wind As String
        
        Public sky As String
        
        Public temp As String
        
        Public humidity As String
        
        Public pressure As String
        
        Public visibility As String
    End Class
End Namespace
