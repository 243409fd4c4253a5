Imports System.Globalization
Imports System.Web
Imports System.Web.UI

Public Class GenFunction

    ''' <summary>
    ''' Without a UserCode in the session, redirects to the sign-in page with the current raw URL,
    ''' encoded, as ReturnUrl, so the sign-in can send the browser back there.
    ''' </summary>
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If context.Session("UserCode") Is Nothing Then
            context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    ' Startup scripts run after the page's controls, client script blocks before them; both after partial postbacks too.
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal startupScript As Boolean)
        ' A fresh GUID key means every call registers its script, even the same script twice in
        ' one request, since a repeated key would be skipped.
        Dim key As String = Guid.NewGuid().ToString()
        If startupScript Then
            ScriptManager.RegisterStartupScript(page, page.GetType(), key, script, True)
        Else
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), key, script, True)
        End If
    End Sub

    Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
        Return value.ToString(format, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Invariant culture keeps the separators and AM/PM fixed whatever the server's culture; text
    ''' not matching the format gives False instead of throwing.
    ''' </summary>
    Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
        Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
    End Function

End Class
