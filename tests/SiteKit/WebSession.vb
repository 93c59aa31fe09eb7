Imports System.Net
Imports System.Text.RegularExpressions

' Test helper shared by the site's test projects: a browser session against the started site
' (scripts/site-start.sh, http://127.0.0.1:8080/spamcenter/) that keeps its cookies and posts forms
' back with their hidden fields, as a browser does.
Public Class WebSession
    Public Const Root As String = "http://127.0.0.1:8080/spamcenter/"
    Private ReadOnly cookies As New CookieContainer()
    Public Html As String = ""
    Public Url As String = ""

    Public Function [Get](path As String) As String
        Return Send(path, Nothing)
    End Function

    ' Posts the current page's form: its hidden and text fields, with the given fields (names may be
    ' the end of the control's full name, e.g. "txtUserName" or "btnLogin") set or added.
    Public Function Post(fields As IDictionary(Of String, String)) As String
        Dim form As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input[^>]*>", RegexOptions.IgnoreCase)
            Dim name = Attr(m.Value, "name"), type = Attr(m.Value, "type").ToLower()
            If name <> "" AndAlso (type = "hidden" OrElse type = "text" OrElse type = "password") Then form(name) = WebUtility.HtmlDecode(Attr(m.Value, "value"))
        Next
        For Each f In fields
            form(If(FullName(f.Key), f.Key)) = f.Value
        Next
        Dim body = String.Join("&", form.Select(Function(kv) WebUtility.UrlEncode(kv.Key) & "=" & WebUtility.UrlEncode(kv.Value)))
        Return Send(Url, body)
    End Function

    ' Posts the current page back as the control with the given id (ending, or full name) would, with the argument.
    Public Function PostBack(id As String, argument As String) As String
        Return Post(New Dictionary(Of String, String) From {{"__EVENTTARGET", If(FullName(id), id)}, {"__EVENTARGUMENT", argument}})
    End Function

    ' The full name of the form field whose name ends with the given control id.
    Public Function FullName(id As String) As String
        Dim m = Regex.Match(Html, "name=""([^""]*\$)?" & Regex.Escape(id) & """")
        Return If(m.Success, m.Groups(1).Value & id, Nothing)
    End Function

    Public Function SignIn(user As String, password As String) As String
        [Get]("login.aspx")
        Return Post(New Dictionary(Of String, String) From {{"txtUserName", user}, {"txtPassword", password}, {"btnLogin", "Login"}})
    End Function

    Private Function Send(path As String, body As String) As String
        Dim req = CType(WebRequest.Create(New Uri(New Uri(Root), path)), HttpWebRequest)
        req.CookieContainer = cookies
        req.Timeout = 120000
        If body IsNot Nothing Then
            req.Method = "POST"
            req.ContentType = "application/x-www-form-urlencoded"
            Using w As New IO.StreamWriter(req.GetRequestStream()) : w.Write(body) : End Using
        End If
        Dim resp As HttpWebResponse
        Try
            resp = CType(req.GetResponse(), HttpWebResponse)
        Catch ex As WebException When ex.Response IsNot Nothing
            resp = CType(ex.Response, HttpWebResponse)
        End Try
        Using r As New IO.StreamReader(resp.GetResponseStream())
            Html = r.ReadToEnd()
        End Using
        Url = resp.ResponseUri.ToString()
        Return Html
    End Function

    Private Shared Function Attr(tag As String, name As String) As String
        Dim m = Regex.Match(tag, "\s" & name & "=""([^""]*)""", RegexOptions.IgnoreCase)
        Return If(m.Success, m.Groups(1).Value, "")
    End Function
End Class
