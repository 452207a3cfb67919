Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Web.Services.Protocols
Imports System.Windows.Forms
Imports InteropTest
Imports Xunit

' Starts the stand-in services of stubs/ once and points the program's calls at them through
' the proxy setting, as the README's start command does.
Public Class StandInServices
    Public Sub New()
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        ' StubServer.Main loops forever, so it runs on its own thread, and making it a background
        ' thread stops it from keeping the test process alive.
        Dim server As New Thread(Sub() Stubs.StubServer.Main(New String() {CStr(port)}))
        server.IsBackground = True
        server.Start()
        ' Tries to connect up to 50 times, 100 ms apart (about five seconds), until the listener
        ' accepts. If it never does, the loop simply ends and the tests go on.
        For i As Integer = 1 To 50
            Try
                Using client As New TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As SocketException
                Thread.Sleep(100)
            End Try
        Next
        ' Set process-wide once the server answers, so every test in the process shares this
        ' proxy.
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
    End Sub
End Class

' frmInterop as Main opens it, shown (under Xvfb), driven by its own boxes and buttons.
Public Class FormTests
    Implements IClassFixture(Of StandInServices), IDisposable

    ''' <summary>
    ''' xUnit builds a new FormTests for each test, so each test gets a fresh form, and Dispose
    ''' disposes it.
    ''' </summary>
    Private ReadOnly form As New frmInterop

    ''' <summary>
    ''' Asking for the fixture makes xUnit create StandInServices once for the class, before this
    ''' constructor runs.
    ''' </summary>
    Public Sub New(ByVal services As StandInServices)
        ' Button.PerformClick does nothing unless the button can be selected, which needs a
        ' visible form.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Box(ByVal name As String) As TextBox
        ' Searches nested containers too. A name with no match fails at index 0, and a control
        ' that is not a TextBox fails the cast.
        Return CType(form.Controls.Find(name, True)(0), TextBox)
    End Function

    Private Sub Click(ByVal button As String)
        ' Runs the Click handler on this thread, so the service call ends, or its exception comes
        ' out here, before the assertions.
        CType(form.Controls.Find(button, True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub StartShowsTheWindow()
        Assert.True(form.Visible)
        ' The expected title keeps its trailing space.
        Assert.Equal("Interoperability Test Form for rpc/encoded XML Web Services ", form.Text)
    End Sub

    <Fact>
    Public Sub DelphiTurnsAnArabicNumberIntoRoman()
        Box("txtDelphiReq").Text = "2002"
        Click("cmbDelphi")
        Assert.Equal("MMII", Box("txtDelphiResp").Text)
        Box("txtDelphiReq").Text = "12abc"
        Click("cmbDelphi")
        Assert.Equal("XII", Box("txtDelphiResp").Text)
    End Sub

    <Fact>
    Public Sub DelphiUppercasesARomanNumeralAndShowsItsNumber()
        Box("txtDelphiReq").Text = "mcmxcix"
        Click("cmbDelphi")
        Assert.Equal("MCMXCIX", Box("txtDelphiReq").Text)
        ' The stub adds M 1000, subtracts C 100, adds M 1000, subtracts X 10, adds C 100,
        ' subtracts I 1 and adds X 10, giving 1999.
        Assert.Equal("1999", Box("txtDelphiResp").Text)
    End Sub

    <Fact>
    Public Sub DelphiRaisesTheFaultForTextThatIsNoRomanNumeral()
        Box("txtDelphiReq").Text = "Hello"
        ' Each input must lead to a fault that reaches the form as a SoapException.
        Assert.Throws(Of SoapException)(Sub() Click("cmbDelphi"))
        Box("txtDelphiReq").Text = "99999999999"
        Assert.Throws(Of SoapException)(Sub() Click("cmbDelphi"))
    End Sub

    <Fact>
    Public Sub CapeClearShowsTheSummaryAndSkyConditions()
        Box("txtCapeReq").Text = "koak"
        Click("cmbCapeClear")
        Assert.Equal("KOAK", Box("txtCapeReq").Text)
        Assert.Equal(New String() {
            "Location: Oakland, Metropolitan Oakland International Airport, CA, United States",
            "Temperature: 62 F (17 C)", "Sky condition: partly cloudy", "Wind: From the W (270 degrees) at 12 MPH",
            "Visibility: 10 mile(s)", "Barometric pressure: 30.02 in. Hg (1016 hPa)", "Humidity: 68%"}, Box("txtCapeResp").Lines)
        ' The summary fields and the sky text come from the KOAK row of airports.txt.
        Assert.Equal("Few clouds at 2,500 feet, scattered clouds at 12,000 feet.", Box("txtSky").Text)
    End Sub

    <Fact>
    Public Sub ApacheShowsChicagoTravelTimesOneToALine()
        Click("cmbApache")
        ' The stub joins lines with LF only, so the CR LF pairs checked here are not in its reply.
        Assert.StartsWith("Kennedy Expressway inbound: 23 minutes" & vbCrLf & "Kennedy Expressway outbound: 31 minutes" & vbCrLf, Box("txtApacheResp").Text)
    End Sub

    <Fact>
    Public Sub SecondApacheShowsTheRestrictionsOfEachHighwayAsked()
        Box("txtHighway").Text = "80, 5"
        Click("cmbApache2")
        ' "80, 5" is split at the comma and each part trimmed. Highway 80 matches two rows of
        ' california.txt, so it gives two lines.
        Assert.Equal("Traffic restrictions" & vbCrLf &
            "Highway 80: Chain controls in effect from Kingvale to Truckee (Nevada County)." & vbCrLf &
            "Highway 80: One lane closed near Auburn (Placer County) from 9 pm to 5 am for roadwork." & vbCrLf &
            "Highway 5: Trucks must use right lanes on the Grapevine (Kern County) due to high winds.", Box("txtApacheCA").Text)
    End Sub
End Class
