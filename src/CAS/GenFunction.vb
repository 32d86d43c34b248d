Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core

    Public Class GenFunction

        ' A request without a signed-in user goes to the sign-in page, which sends it back here.
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            ' A missing session entry gives Nothing, which VB compares equal to "", so an absent
            ' user code and an empty one both redirect.
            If CStr(context.Session("UserCode")) = "" Then
                context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
            End If
        End Sub

        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userCode As String, ByVal formName As String)
            Dim folder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
            Directory.CreateDirectory(folder)
            ' One line of time, user, form and message, followed by the full exception text on the
            ' following lines when one is given.
            File.AppendAllText(Path.Combine(folder, "Laundry.log"), Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & userCode & " " & formName & " " & message & vbCrLf & If(ex Is Nothing, "", ex.ToString() & vbCrLf))
        End Sub

        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTags As Boolean)
            ' A fresh GUID key keeps each call a separate block, because a repeated type and key
            ' pair is registered only once.
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Guid.NewGuid().ToString(), script, addScriptTags)
        End Sub

        Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
            ' With "dd/MM/yyyy", " 14/12/2026 " parses after trimming, while "31/02/2026" returns
            ' False.
            Return Date.TryParseExact(text.Trim, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

    End Class

End Namespace
