Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions
Imports Xunit

' Uses the page served by scripts/start.sh as a browser does: the sign-in, full postbacks and the page method.
Public Class PageClient

    Public Const SiteUrl As String = "http://127.0.0.1:8080"
    Public Const PageUrl As String = SiteUrl & "/Radiology/RadiologyReportReturn.aspx"

    ''' <summary>
    ''' The cookie container carries the session cookie from SignIn to later requests, so one
    ''' PageClient acts as one signed-in browser.
    ''' </summary>
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})

    ''' <summary>
    ''' Redirects are followed, so Html and Url hold the final response and where the server finally
    ''' sent the client.
    ''' </summary>
    Public Property Html As String
    Public Property Url As Uri

    Public Sub Open()
        Load(New HttpRequestMessage(HttpMethod.Get, PageUrl))
    End Sub

    ''' <summary>
    ''' HoCode is fixed at 01; ReturnUrl makes the sign-in redirect back to the report page.
    ''' </summary>
    Public Sub SignIn(ByVal userCode As String, Optional ByVal outletCode As String = "01")
        Post(SiteUrl & "/Login.aspx?ReturnUrl=" & Uri.EscapeDataString("/Radiology/RadiologyReportReturn.aspx"),
             New Dictionary(Of String, String) From {{"UserCode", userCode}, {"HoCode", "01"}, {"OutletCode", outletCode}})
    End Sub

    ' A postback of the search or clear button, with the form as the page last rendered it.
    Public Sub PostBack(ByVal button As String, ByVal searchType As String, ByVal searchText As String, Optional ByVal fromDate As String = Nothing, Optional ByVal toDate As String = Nothing)
        Dim form As New Dictionary(Of String, String)
        ' Copies each hidden field whose name starts with two underscores, such as __VIEWSTATE, so
        ' the server accepts the postback as coming from the last rendered page; the pattern
        ' expects name, id and value in that order.
        For Each hidden As Match In Regex.Matches(Html, "name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            form(hidden.Groups(1).Value) = WebUtility.HtmlDecode(hidden.Groups(2).Value)
        Next
        ' Names the control whose postback event the server runs, as __doPostBack would set it.
        form("__EVENTTARGET") = button
        form("hidSearchType") = searchType
        form("cmbSearchType") = searchType
        form("txtSearchType") = searchText
        form("txtFromDate") = If(fromDate, Value("txtFromDate"))
        form("txtToDate") = If(toDate, Value("txtToDate"))
        form("hidBackDays") = Value("hidBackDays")
        Post(PageUrl, form)
    End Sub

    Public Function ReportReturn(ByVal json As String) As String
        ' Sends the JSON straight to the page method and returns the raw body, such as
        ' {"d":"Success"}, without checking the status.
        Dim response As HttpResponseMessage = _client.PostAsync(PageUrl & "/ReportReturn", New StringContent(json, Encoding.UTF8, "application/json")).Result
        Return response.Content.ReadAsStringAsync().Result
    End Function

    ' The value of the first input whose id holds the name, as the page's script finds it.
    Public Function Value(ByVal name As String) As String
        ' The optional prefix and numeric suffix let a name match grid-row ids, so for row fields
        ' the first row's value is returned; Nothing when no input matches.
        Dim found As Match = Regex.Match(Html, "id=""(\w+_)?" & name & "(_\d+)?""[^>]*value=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(3).Value), Nothing)
    End Function

    ' The listed reports as BMC_SLNO/BMC_CNT.
    Public Function Reports() As List(Of String)
        ' Expects each row's hidBmcSlno input directly before its hidBmcCnt input, with type
        ' before value; other markup gives an empty list.
        Return Regex.Matches(Html, "hidBmcSlno_\d+"" type=""hidden"" value=""(\w+)"" />\s*<input [^>]*hidBmcCnt_\d+"" type=""hidden"" value=""(\d+)""").
            Cast(Of Match)().Select(Function(m) m.Groups(1).Value & "/" & m.Groups(2).Value).ToList()
    End Function

    Private Sub Post(ByVal url As String, ByVal form As Dictionary(Of String, String))
        Load(New HttpRequestMessage(HttpMethod.Post, url) With {.Content = New FormUrlEncodedContent(form)})
    End Sub

    Private Sub Load(ByVal request As HttpRequestMessage)
        Dim response As HttpResponseMessage = _client.SendAsync(request).Result
        Html = response.Content.ReadAsStringAsync().Result
        Url = response.RequestMessage.RequestUri
        ' The body is read before the status check so a failing assertion shows the server's page.
        Assert.True(response.IsSuccessStatusCode, Html)
    End Sub

End Class
