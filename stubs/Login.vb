' Stand-in for the hospital information system's sign-in, which lies outside this project.
' It asks for no password and keeps no users: it only fills the session that the pages read.
Imports System.Web
Imports System.Web.SessionState

Public Class Login
    Implements IHttpHandler, IRequiresSessionState

    ' The hospital and outlet of the parameter row in src/App_Data/Radiology.sql.
    Private Const DefaultHoCode As String = "01"
    Private Const DefaultOutletCode As String = "01"

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        Dim userCode As String = ""
        Dim hoCode As String = DefaultHoCode
        Dim outletCode As String = DefaultOutletCode
        Dim message As String = ""
        If request.HttpMethod = "POST" Then
            userCode = If(request.Form("UserCode"), "").Trim()
            hoCode = If(request.Form("HoCode"), "").Trim()
            outletCode = If(request.Form("OutletCode"), "").Trim()
            If userCode.Length > 0 Then
                context.Session("UserCode") = userCode
                context.Session("HoCode") = hoCode
                context.Session("OutletCode") = outletCode
                Dim returnUrl As String = request.QueryString("ReturnUrl")
                context.Response.Redirect(If(String.IsNullOrEmpty(returnUrl), "~/Radiology/RadiologyReportReturn.aspx", returnUrl))
                Return
            End If
            message = "Please type a user code"
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post"">" &
            "<p>" & HttpUtility.HtmlEncode(message) & "</p>" &
            "<p><label>User code <input type=""text"" name=""UserCode"" value=""" & HttpUtility.HtmlAttributeEncode(userCode) & """ /></label></p>" &
            "<p><label>Hospital code <input type=""text"" name=""HoCode"" value=""" & HttpUtility.HtmlAttributeEncode(hoCode) & """ /></label></p>" &
            "<p><label>Outlet code <input type=""text"" name=""OutletCode"" value=""" & HttpUtility.HtmlAttributeEncode(outletCode) & """ /></label></p>" &
            "<p><input type=""submit"" value=""Sign in"" /></p></form></body></html>")
    End Sub

End Class
