Imports Xunit

Public Class SignInTests

    <Fact>
    Public Sub PageWithoutSessionSendsToSignInAndBackWithParameterDates()
        Dim client As New PageClient()
        client.Open()
        Assert.Equal("/Login.aspx", client.Url.AbsolutePath)
        Assert.Contains("ReturnUrl=", client.Url.Query)

        client.SignIn("ADMIN")
        Assert.Equal("/Radiology/RadiologyReportReturn.aspx", client.Url.AbsolutePath)
        Assert.Equal(Date.Today.AddDays(-30).ToString("dd/MM/yyyy"), client.Value("txtFromDate"))
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), client.Value("txtToDate"))
        Assert.Equal("-30", client.Value("hidBackDays"))
    End Sub

End Class
