' Stand-in for the four remote rpc/encoded SOAP services that frmInterop calls (Roman numerals,
' airport weather, Chicago travel times, California traffic), which can't be reached here.
' The program reaches it through the proxy setting: http_proxy=http://127.0.0.1:PORT.
' Usage: StubServer.exe [port]   (default 8642). The data files beside the exe are read at each call.
Imports System.IO
Imports System.Net
Imports System.Security
Imports System.Text
Imports System.Xml

''' <summary>
''' Answers one request at a time with an rpc/encoded SOAP reply. Answer reads the posted envelope
''' and passes the first element of the Body to Invoke, which chooses an operation by namespace and
''' local name and builds the response element. Answer then wraps that element in the envelope.
''' Roman numerals are worked out in code, while stations, travel times and highway restrictions
''' come from the data files. Any exception becomes a soap:Client fault sent with status 500,
''' including a missing parameter, an unknown station or a letter that is not a Roman numeral.
''' </summary>
Public Module StubServer

    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Public Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8642)
        Dim listener As New HttpListener

        ' A "*" host answers requests whatever host their absolute URL names, as proxied ones do.
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Console.WriteLine("Stand-in services listening on port " & port)
        Do
            Answer(listener.GetContext())
        Loop
    End Sub

    Private Sub Answer(ByVal ctx As HttpListenerContext)
        Dim status As Integer = 200
        Dim body As String

        Try
            Dim doc As New XmlDocument
            doc.Load(ctx.Request.InputStream)
            Dim ns As New XmlNamespaceManager(doc.NameTable)
            ns.AddNamespace("soap", SoapNs)
            Dim op As XmlElement = CType(doc.SelectSingleNode("/soap:Envelope/soap:Body/*", ns), XmlElement)
            body = Invoke(op)
        Catch ex As Exception
            status = 500
            body = "<soap:Fault><faultcode>soap:Client</faultcode><faultstring>" & SecurityElement.Escape(ex.Message) & "</faultstring><detail /></soap:Fault>"
        End Try

        Dim bytes() As Byte = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & _
            "<soap:Envelope xmlns:soap=""" & SoapNs & """ xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">" & _
            "<soap:Body soap:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & body & "</soap:Body></soap:Envelope>")
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = "text/xml; charset=utf-8"
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub

    ' Runs the operation named by the first element of the Body and returns its response element.
    Private Function Invoke(ByVal op As XmlElement) As String
        Dim result As String = "return"
        Dim value As String

        If op Is Nothing Then Throw New ArgumentException("The SOAP Body holds no operation.")
        Select Case op.NamespaceURI & "#" & op.LocalName
            Case "urn:Roman-IRoman#IntToRoman"
                value = Typed("string", IntToRoman(CInt(Param(op, "Int"))))
            Case "urn:Roman-IRoman#RomanToInt"
                value = Typed("int", CStr(RomanToInt(Param(op, "Rom"))))
            Case "capeconnect:AirportWeather:Station#getSummary"
                Dim f() As String = Station(Param(op, "arg0"))
                value = " xmlns:t=""http://www.capeclear.com/AirportWeather.xsd"" xsi:type=""t:WeatherSummary"">"
                Dim names() As String = {"location", "wind", "sky", "temp", "humidity", "pressure", "visibility"}
                For i As Integer = 0 To names.Length - 1
                    value &= "<" & names(i) & ">" & SecurityElement.Escape(f(i + 1)) & "</" & names(i) & ">"
                Next
            Case "capeconnect:AirportWeather:Station#getSkyConditions"
                value = Typed("string", Station(Param(op, "arg0"))(8))
            Case "http://tempuri.org/ChicagoTravelTimes#GetTravelTimes"
                result = "result"
                value = Typed("string", TravelTimes())
            Case "urn:xmethods-CATraffic#getTraffic"
                value = Typed("string", Traffic(Param(op, "hwynums")))
            Case Else
                Throw New ArgumentException("Unknown operation " & op.LocalName & " in " & op.NamespaceURI)
        End Select

        Return "<q1:" & op.LocalName & "Response xmlns:q1=""" & op.NamespaceURI & """><" & result & value & _
            "</" & result & "></q1:" & op.LocalName & "Response>"
    End Function

    Private Function Typed(ByVal xsdType As String, ByVal text As String) As String
        Return " xsi:type=""xsd:" & xsdType & """>" & SecurityElement.Escape(text)
    End Function

    Private Function Param(ByVal op As XmlElement, ByVal name As String) As String
        For Each child As XmlNode In op.ChildNodes
            If child.LocalName = name Then Return child.InnerText
        Next
        Throw New ArgumentException("Missing parameter " & name)
    End Function

    Private ReadOnly Numerals() As String = {"M", "CM", "D", "CD", "C", "XC", "L", "XL", "X", "IX", "V", "IV", "I"}
    Private ReadOnly Values() As Integer = {1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1}

    Private Function IntToRoman(ByVal number As Integer) As String
        Dim roman As New StringBuilder
        For i As Integer = 0 To Values.Length - 1
            While number >= Values(i)
                roman.Append(Numerals(i))
                number -= Values(i)
            End While
        Next
        Return roman.ToString()
    End Function

    Private Function RomanToInt(ByVal roman As String) As Integer
        Dim total As Integer = 0
        For i As Integer = 0 To roman.Length - 1
            Dim v As Integer = LetterValue(roman(i))
            ' A letter smaller than the one after it is subtracted, as the I in IV.
            If i + 1 < roman.Length AndAlso v < LetterValue(roman(i + 1)) Then total -= v Else total += v
        Next
        Return total
    End Function

    Private Function LetterValue(ByVal letter As Char) As Integer
        Dim i As Integer = Array.IndexOf(Numerals, CStr(letter))
        If i < 0 Then Throw New ArgumentException("'" & letter & "' is not a Roman numeral letter.")
        Return Values(i)
    End Function

    ' The lines of a data file beside the exe, less blank lines and # comments, split at "|".
    Private Function Rows(ByVal fileName As String) As List(Of String())
        Dim found As New List(Of String())
        For Each line As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, fileName))
            If line.Trim() <> "" AndAlso Not line.StartsWith("#") Then found.Add(line.Split("|"c))
        Next
        Return found
    End Function

    Private Function Station(ByVal id As String) As String()
        For Each row As String() In Rows("airports.txt")
            If row(0) = id Then Return row
        Next
        Throw New ArgumentException("Unknown station " & id)
    End Function

    Private Function TravelTimes() As String
        Dim text As String = ""
        For Each row As String() In Rows("chicago.txt")
            text &= row(0) & ": " & row(1) & " minutes" & vbLf
        Next
        Return text
    End Function

    Private Function Traffic(ByVal hwynums As String) As String
        Dim text As String = ""
        Dim restrictions As List(Of String()) = Rows("california.txt")
        For Each hwy As String In hwynums.Split(","c)
            Dim none As Boolean = True
            For Each row As String() In restrictions
                If row(0) = hwy.Trim() Then
                    text &= vbLf & "Highway " & row(0) & ": " & row(1)
                    none = False
                End If
            Next
            If none Then text &= vbLf & "Highway " & hwy.Trim() & ": no restrictions are reported."
        Next
        Return text
    End Function
End Module
