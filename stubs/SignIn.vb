' Stand-in for the hospital system's sign-in, which is not part of this page. GenFunction.CheckSession sends a
' browser without a signed-in user here (~/Login.aspx, mapped in web.config). It takes the code of a user of the
' schema's users table and that user's hospital, sets Session("UserCode") and Session("HoCode"), and sends the
' browser back to ReturnUrl.
Imports System.Configuration
Imports System.Web.SessionState
Imports Npgsql

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        Dim message As String = ""
        If request.HttpMethod = "POST" Then
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                con.Open()
                Using cmd As New NpgsqlCommand("SELECT COUNT(*) FROM users WHERE user_code = @user AND hoc_code = @hospital", con)
                    cmd.Parameters.AddWithValue("user", request.Form("UserCode"))
                    cmd.Parameters.AddWithValue("hospital", request.Form("HoCode"))
                    If CLng(cmd.ExecuteScalar()) > 0 Then
                        context.Session("UserCode") = request.Form("UserCode")
                        context.Session("HoCode") = request.Form("HoCode")
                        context.Response.Redirect(If(request.QueryString("ReturnUrl"), "~/Insurance/EClaimRemittance.aspx"), False)
                        Return
                    End If
                End Using
            End Using
            message = "<p>Unknown user or hospital.</p>"
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><h1>Sign in</h1>" & message &
            "<form method=""post"">User code <input name=""UserCode"" id=""UserCode"" /> Hospital <input name=""HoCode"" id=""HoCode"" />" &
            " <input type=""submit"" id=""SignIn"" value=""Sign in"" /></form></body></html>")
    End Sub

End Class
