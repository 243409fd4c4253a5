Imports Xunit

Public Class GenFunctionTests

    <Fact>
    Public Sub DeliveryTimeRoundTripsThroughTheGridsFormat()
        Dim genFun As New GenFunction()
        Dim delivered As New Date(2026, 12, 5, 15, 7, 9)
        ' hh is the 12-hour clock, so 15:07:09 appears as 03:07:09 and only the tt designator PM
        ' restores 15 when parsing back.
        Dim text As String = genFun.GetDateString(delivered, "dd/MM/yyyy hh:mm:ss tt")
        Assert.Equal("05/12/2026 03:07:09 PM", text)

        Dim parsed As Date
        Assert.True(genFun.ConvertToDate(text, parsed, "dd/MM/yyyy hh:mm:ss tt"))
        Assert.Equal(delivered, parsed)
        ' A date alone lacks the time that the exact format demands, so parsing fails.
        Assert.False(genFun.ConvertToDate("12/05/2026", parsed, "dd/MM/yyyy hh:mm:ss tt"))
    End Sub

End Class
