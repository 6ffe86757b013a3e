Imports System.Configuration
Imports System.IO
Imports System.Web.UI

Public Class GenFunction

    ' Sends a browser with no signed-in user to sign-in, to come back to this page.
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If Len(context.Session("UserCode")) = 0 Then
            context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    ' Appends the message and the exception to the site's error log (web.config setting ErrorLogFile).
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception)
        Dim logFile As String = Path.Combine(HttpRuntime.AppDomainAppPath, ConfigurationManager.AppSettings("ErrorLogFile"))
        File.AppendAllText(logFile, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine & Convert.ToString(ex) & Environment.NewLine)
        ' Mono at times does not raise the ThreadAbortException of Response.End or Redirect again at the end of the catch.
        If TypeOf ex Is Threading.ThreadAbortException Then Throw ex
    End Sub

    ' Registers the script with the page's ScriptManager, inside $(document).ready when addScriptTag is True.
    Public Sub RunScript(ByVal page As Page, ByVal script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag = True Then
            script = "$(document).ready(function() {   " & script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(page, page.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), script, True)
    End Sub

End Class
