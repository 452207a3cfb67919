' Exposes two remote SOAP RPC operations that convert in opposite directions between an Integer
' and a string, each as a blocking call and a Begin/End pair. Requests go to the Url set in the
' constructor. Every wrapper passes its operation name to the base client and reads slot 0 of the
' returned object array.
Option Strict Off
Option Explicit On 

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DelphiRomanArabic
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IRomanbinding", [Namespace]:="http://www.borland.com/soapServices/")>  _
    Public Class IRomanservice
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            Me.Url = "http://www.ebob42.com/cgi-bin/Romulan.exe/soap/IRoman"
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:Roman-IRoman#IntToRoman", RequestNamespace:="urn:Roman-IRoman", ResponseNamespace:="urn:Roman-IRoman")>  _
        Public Function IntToRoman(ByVal [Int] As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The Integer is boxed into the argument array, and the serializer writes it as an
            ' SOAP-encoded integer.
            Dim results() As Object = Me.Invoke("IntToRoman", New Object() {[Int]})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginIntToRoman(ByVal [Int] As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The caller must finish this request with EndIntToRoman, passing the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("IntToRoman", New Object() {[Int]}, callback, asyncState)
        End Function
        
        Public Function EndIntToRoman(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:Roman-IRoman#RomanToInt", RequestNamespace:="urn:Roman-IRoman", ResponseNamespace:="urn:Roman-IRoman")>  _
        Public Function RomanToInt(ByVal Rom As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            Dim results() As Object = Me.Invoke("RomanToInt", New Object() {Rom})
            ' Under VB rules, CType of Nothing to Integer gives 0. A reply with an empty "return"
            ' element is therefore indistinguishable from a real 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginRomanToInt(ByVal Rom As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RomanToInt", New Object() {Rom}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke blocks until the reply arrives, and any fault from the request started by
        ''' BeginRomanToInt is thrown here.
        ''' </summary>
        Public Function EndRomanToInt(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
    End Class
End Namespace
