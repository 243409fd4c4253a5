Imports Xunit

Public Class SearchTests

    ''' <summary>
    ''' Each test signs in with its own client, so no session is shared between tests.
    ''' </summary>
    Private Shared Function SignedIn(Optional ByVal outletCode As String = "01") As PageClient
        Dim client As New PageClient()
        client.SignIn("ADMIN", outletCode)
        Return client
    End Function

    <Fact>
    Public Sub SearchByBillPadsTheNumberAndListsItsDeliveredReports()
        Dim client As PageClient = SignedIn()
        client.PostBack("btnrefresh", "B", "101")
        ' The page writes the padded number back into the search box, which is what Value reads.
        Assert.Equal("000101", client.Value("txtSearchType"))
        Assert.Equal({"B0001/1", "B0001/2"}, client.Reports())
        ' Outlet 01's parameters keep the Order No column visible, so the hiding script is absent.
        Assert.DoesNotContain("$('.OrdrActnce').css('display','none');", client.Html)
    End Sub

    <Fact>
    Public Sub SearchByPatientIdPadsToTheStoredWidth()
        Dim client As PageClient = SignedIn()
        client.PostBack("btnrefresh", "P", "101")
        ' Patient numbers are padded by PatientNumberConvert to the longest stored PT_NO, eight
        ' characters in this data.
        Assert.Equal("00000101", client.Value("txtSearchType"))
        Assert.Equal({"B0001/1", "B0001/2"}, client.Reports())
    End Sub

    <Fact>
    Public Sub SearchByNameKeepsBillsOnBothBoundDays()
        Dim client As PageClient = SignedIn()
        ' The bill lies ten days back; from and to on that same day still find it because the
        ' query's upper bound is the next midnight.
        Dim billDay As String = Date.Today.AddDays(-10).ToString("dd/MM/yyyy")
        client.PostBack("btnrefresh", "N", "joseph", billDay, billDay)
        Assert.Equal({"B0002/1"}, client.Reports())

        ' A range starting the day after the bill day, or ending the day before it, must exclude
        ' the bill.
        client.PostBack("btnrefresh", "N", "joseph", Date.Today.AddDays(-9).ToString("dd/MM/yyyy"), Date.Today.ToString("dd/MM/yyyy"))
        Assert.Empty(client.Reports())
        client.PostBack("btnrefresh", "N", "joseph", Date.Today.AddDays(-20).ToString("dd/MM/yyyy"), Date.Today.AddDays(-11).ToString("dd/MM/yyyy"))
        Assert.Empty(client.Reports())
    End Sub

    <Fact>
    Public Sub EmptySearchBoxGivesTheWarningOfItsType()
        Dim client As PageClient = SignedIn()
        client.PostBack("btnrefresh", "B", "")
        Assert.Contains("ShowError('Warning','Please Type a Bill number')", client.Html)
        ' A single space counts as empty, so the text is checked after trimming.
        client.PostBack("btnrefresh", "P", " ")
        Assert.Contains("ShowError('Warning','Please Type a Patient Number')", client.Html)
        client.PostBack("btnrefresh", "N", "")
        Assert.Contains("ShowError('Warning','Please Type a Patient Name')", client.Html)
        Assert.Empty(client.Reports())
    End Sub

    <Fact>
    Public Sub OutletWithoutOrderAcceptanceHidesOrderNoAndEmptyListKeepsReturnDisabled()
        Dim client As PageClient = SignedIn("02")
        ' Outlet 02's back days give -7 here, against -30 for outlet 01.
        Assert.Equal("-7", client.Value("hidBackDays"))
        client.PostBack("btnrefresh", "B", "101")
        Assert.Empty(client.Reports())
        Assert.Contains("$('.OrdrActnce').css('display','none');", client.Html)
        ' With no rows the Return button is rendered disabled.
        Assert.Matches("id=""btSave""[^>]*disabled=""disabled""", client.Html)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTextAndGridAndResetsTheDates()
        Dim client As PageClient = SignedIn()
        client.PostBack("btnrefresh", "N", "mathew", "01/01/2020", Date.Today.ToString("dd/MM/yyyy"))
        Assert.NotEmpty(client.Reports())

        ' Clear ignores the posted text and dates: the from date goes back to 30 days before
        ' today, from outlet 01's back days.
        client.PostBack("btnClear", "N", "mathew", "01/01/2020")
        Assert.Empty(client.Reports())
        Assert.Equal("", client.Value("txtSearchType"))
        Assert.Equal(Date.Today.AddDays(-30).ToString("dd/MM/yyyy"), client.Value("txtFromDate"))
    End Sub

End Class
