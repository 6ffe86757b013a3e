Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

' What a browser does with the page, for the tests: it signs in through the sign-in stand-in, keeps the form
' as the page's scripts leave it, and sends full postbacks (multipart, as the form's enctype says) and the
' ScriptManager's async postbacks, applying their partial answers to the form.
Public Class Browser

    Public Shared ReadOnly Site As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Public Const PageUrl As String = "/Insurance/EClaimRemittance.aspx"
    Private ReadOnly cookies As New CookieContainer()
    Public Form As String = ""
    Public Body As String = ""
    Public ContentType As String
    Public Location As String

    Public Function Send(ByVal url As String, Optional ByVal content() As Byte = Nothing, Optional ByVal contentType As String = Nothing, Optional ByVal async As Boolean = False) As String
        Dim request As HttpWebRequest = WebRequest.Create(Site & url)
        request.CookieContainer = cookies
        request.AllowAutoRedirect = False
        If content IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = contentType
            If async Then request.Headers.Add("X-MicrosoftAjax", "Delta=true")
            Using stream As Stream = request.GetRequestStream()
                stream.Write(content, 0, content.Length)
            End Using
        End If
        Using response As HttpWebResponse = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
            Me.ContentType = response.ContentType
            Location = response.Headers("Location")
            Body = reader.ReadToEnd()
        End Using
        Return Body
    End Function

    Public Sub SignIn(Optional ByVal user As String = "admin", Optional ByVal hospital As String = "H01")
        Send(PageUrl)
        Send(Location, Encoding.ASCII.GetBytes("UserCode=" & user & "&HoCode=" & hospital), "application/x-www-form-urlencoded")
        Form = Send(Location)
    End Sub

    ' The values that the form would send: its inputs, ticked boxes and text areas.
    Public Function Fields() As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Form, "<input[^>]*>")
            Dim name As String = Attribute(input.Value, "name"), type As String = If(Attribute(input.Value, "type"), "text")
            If name Is Nothing OrElse type = "button" OrElse type = "submit" OrElse type = "file" Then Continue For
            If (type = "checkbox" OrElse type = "radio") AndAlso Not input.Value.Contains("checked") Then Continue For
            values(name) = If(Attribute(input.Value, "value"), If(type = "checkbox", "on", ""))
        Next
        For Each area As Match In Regex.Matches(Form, "<textarea name=""([^""]*)""[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            values(WebUtility.HtmlDecode(area.Groups(1).Value)) = WebUtility.HtmlDecode(area.Groups(2).Value)
        Next
        Return values
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Dim found As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function

    ' A postback raised by target, with the form's fields changed by changes and, if given, a file chosen: a full one
    ' when the page names target among its full postback controls (the UpdatePanel's PostBackTriggers), else an
    ' async one, which carries no file.
    Public Function PostBack(ByVal target As String, Optional ByVal changes As Dictionary(Of String, String) = Nothing,
                             Optional ByVal fileField As String = Nothing, Optional ByVal fileName As String = "", Optional ByVal file() As Byte = Nothing) As String
        Dim full As Match = Regex.Match(Form, "_updateControls\(\[[^\]]*\], \[[^\]]*\], \[([^\]]*)\]")
        If Not full.Groups(1).Value.Replace("'", "").Split(","c).Contains(target) Then Return AsyncPostBack(target, changes)
        Dim values As Dictionary(Of String, String) = Prepare(target, changes)
        Dim boundary As String = "----TestBoundary" & DateTime.Now.Ticks
        Dim content As New MemoryStream()
        Dim write = Sub(text As String) content.Write(Encoding.UTF8.GetBytes(text), 0, Encoding.UTF8.GetByteCount(text))
        For Each field In values
            write("--" & boundary & vbCrLf & "Content-Disposition: form-data; name=""" & field.Key & """" & vbCrLf & vbCrLf & field.Value & vbCrLf)
        Next
        If fileField IsNot Nothing Then
            write("--" & boundary & vbCrLf & "Content-Disposition: form-data; name=""" & fileField & """; filename=""" & fileName & """" & vbCrLf & "Content-Type: text/xml" & vbCrLf & vbCrLf)
            content.Write(file, 0, file.Length)
            write(vbCrLf)
        End If
        write("--" & boundary & "--" & vbCrLf)
        Send(PageUrl, content.ToArray(), "multipart/form-data; boundary=" & boundary)
        If ContentType.StartsWith("text/html") Then Form = Body
        Return Body
    End Function

    ' An async postback of UpdatePanel1 raised by target, as the ScriptManager sends it; its answer updates the form.
    Private Function AsyncPostBack(ByVal target As String, Optional ByVal changes As Dictionary(Of String, String) = Nothing) As String
        Dim values As Dictionary(Of String, String) = Prepare(target, changes)
        values("ScriptManager1") = "UpdatePanel1|" & target
        values("__ASYNCPOST") = "true"
        Dim content As String = String.Join("&", values.Select(Function(f) Uri.EscapeDataString(f.Key) & "=" & Uri.EscapeDataString(f.Value)))
        Send(PageUrl, Encoding.UTF8.GetBytes(content), "application/x-www-form-urlencoded; charset=utf-8", True)
        Dim position As Integer = 0
        While position < Body.Length
            Dim length As Integer = CInt(Body.Substring(position, Body.IndexOf("|"c, position) - position))
            Dim parts() As String = Body.Substring(position).Split("|"c)
            Dim start As Integer = position + parts(0).Length + parts(1).Length + parts(2).Length + 3
            Dim text As String = Body.Substring(start, length)
            If parts(1) = "updatePanel" Then
                Dim open As Integer = Form.IndexOf("<div id=""" & parts(2) & """>") + parts(2).Length + 11
                Form = Form.Substring(0, open) & text & Form.Substring(ClosingDiv(open))
            ElseIf parts(1) = "hiddenField" Then
                Form = Regex.Replace(Form, "(<input[^>]*id=""" & parts(2) & """[^>]*value="")[^""]*", "${1}" & WebUtility.HtmlEncode(text).Replace("$", "$$"))
            End If
            position = start + length + 1
        End While
        Return Body
    End Function

    ' Where the div whose content starts at open ends.
    Private Function ClosingDiv(ByVal open As Integer) As Integer
        Dim depth As Integer = 1
        For Each tag As Match In New Regex("<div[\s>]|</div>").Matches(Form, open)
            depth += If(tag.Value = "</div>", -1, 1)
            If depth = 0 Then Return tag.Index
        Next
        Return Form.Length
    End Function

    Private Function Prepare(ByVal target As String, ByVal changes As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim values As Dictionary(Of String, String) = Fields()
        values("__EVENTTARGET") = target
        values("__EVENTARGUMENT") = ""
        If changes IsNot Nothing Then
            For Each change In changes
                If change.Value Is Nothing Then values.Remove(change.Key) Else values(change.Key) = change.Value
            Next
        End If
        Return values
    End Function

    ' The messages that the last answer gives the page's scripts: ShowError's and alert's.
    Public Function Messages() As List(Of String)
        Return Regex.Matches(Body.Replace("\u0027", "'"), "ShowError\('Warning','(.*?)'\)|alert\('(.*?)'\)").Cast(Of Match)().
            Select(Function(m) m.Groups(1).Value & m.Groups(2).Value).ToList()
    End Function

    ' The text of each data row of a grid (the header left out), cells joined by "|".
    Public Function Rows(ByVal gridId As String) As List(Of String)
        Dim grid As Match = Regex.Match(Form, "<table[^>]*id=""" & gridId & """.*?</table>", RegexOptions.Singleline)
        Return Regex.Matches(grid.Value, "<tr.*?</tr>", RegexOptions.Singleline).Cast(Of Match)().Skip(1).
            Select(Function(r) String.Join("|", Regex.Matches(r.Value, "<td.*?</td>", RegexOptions.Singleline).Cast(Of Match)().
                Select(Function(c) WebUtility.HtmlDecode(Regex.Replace(c.Value, "<[^>]*>", "")).Trim()))).ToList()
    End Function

    ' The style attribute of the element with this id.
    Public Function Style(ByVal id As String) As String
        Dim tag As Match = Regex.Match(Form, "<[a-z]+ [^>]*id=""" & id & """[^>]*>")
        Return Attribute(tag.Value, "style")
    End Function

End Class
