Imports System.Text.RegularExpressions
Imports Xunit

Public Class SignInTests

    <Fact>
    Public Sub PageWithoutSessionSendsToSignInAndBackWithParameterDates()
        Dim client As New PageClient()
        ' A fresh client has no session cookie, so the page redirects to the sign-in page with its
        ' own address as ReturnUrl.
        client.Open()
        Assert.Equal("/Login.aspx", client.Url.AbsolutePath)
        Assert.Contains("ReturnUrl=", client.Url.Query)

        client.SignIn("ADMIN")
        Assert.Equal("/Radiology/RadiologyReportReturn.aspx", client.Url.AbsolutePath)
        ' The default range follows outlet 01's -30 back days: from 30 days ago to today.
        Assert.Equal(Date.Today.AddDays(-30).ToString("dd/MM/yyyy"), client.Value("txtFromDate"))
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), client.Value("txtToDate"))
        Assert.Equal("-30", client.Value("hidBackDays"))
        ' The page's ready script stops at an element it does not find.
        For Each used As Match In Regex.Matches(client.Html, "getElementById\(""(\w+)""\)")
            Assert.Contains("id=""" & used.Groups(1).Value & """", client.Html)
        Next
    End Sub

End Class
