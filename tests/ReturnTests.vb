Imports Xunit

Public Class ReturnTests

    ' The page method's argument as the page's script builds it from a listed row.
    Private Shared Function ReturnData(ByVal client As PageClient, ByVal bmcSlno As String) As String
        ' All values but bmcSlno come from the first listed row; with NOSUCH the other fields stay
        ' those of the listed report.
        Return String.Format("{{""bmcslno"":""{0}"",""bmccnt"":""{1}"",""pdcode"":""{2}"",""pdcodesub"":""{3}"",""delby"":""NURSE"",""deltime"":""{4}"",""FlCode"":""{5}"",""scanNo"":""{6}""}}",
            bmcSlno, client.Value("hidBmcCnt"), client.Value("hidPdCode"), client.Value("hidPdCodeSub"), client.Value("hidDelTime"), client.Value("hidFlCode"), client.Value("hdnScanNo"))
    End Function

    <Fact>
    Public Sub ReturnedReportLeavesTheList()
        Dim client As New PageClient()
        client.SignIn("ADMIN")
        client.PostBack("btnrefresh", "B", "105")
        Assert.Equal({"B0005/1"}, client.Reports())

        ' The saved return adds a REPORT_RETURN row, so the same bill search no longer lists the
        ' report.
        Assert.Equal("{""d"":""Success""}", client.ReportReturn("{""data"":[" & ReturnData(client, "B0005") & "]}"))
        client.PostBack("btnrefresh", "B", "105")
        Assert.Empty(client.Reports())
    End Sub

    <Fact>
    Public Sub ReportThatCannotBeStoredFailsTheWholeReturn()
        Dim client As New PageClient()
        client.SignIn("ADMIN")
        client.PostBack("btnrefresh", "B", "102")
        Dim listed As String = ReturnData(client, "B0002")

        ' The second item cannot be stored, so the transaction rolls back both and the first
        ' report stays listed.
        Assert.Equal("{""d"":""Failure""}", client.ReportReturn("{""data"":[" & listed & "," & ReturnData(client, "NOSUCH") & "]}"))
        client.PostBack("btnrefresh", "B", "102")
        Assert.Equal({"B0002/1"}, client.Reports())
    End Sub

End Class
