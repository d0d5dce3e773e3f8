Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Web

''' <summary>
''' What a browser does with the page, without its script: GET, then post the form back with the
''' fields it holds (hidden fields, text, checked radios and boxes, selected options), as a
''' clicked button or an __EVENTTARGET postback sends it. One Browser is one session (cookies).
''' Redirects are not followed: Location tells where the page sent the browser.
''' </summary>
Public Class Browser

    Private ReadOnly site As Site
    Private ReadOnly cookies As New CookieContainer()
    Private url As Uri
    Private action As Uri
    Private fields As New List(Of KeyValuePair(Of String, String))
    Public Html As String = ""
    Public Status As Integer
    Public Location As String = ""

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    Public Function Open(ByVal path As String) As Browser
        Return Send(New Uri(New Uri(site.BaseUrl), path), Nothing)
    End Function

    ''' <summary>Sets a text field or the chosen value(s) of a radio list, check box or select.</summary>
    Public Function Fill(ByVal name As String, ParamArray values As String()) As Browser
        fields.RemoveAll(Function(f) f.Key = name)
        For Each value As String In values
            fields.Add(New KeyValuePair(Of String, String)(name, value))
        Next
        Return Me
    End Function

    ''' <summary>Posts the form as a click on the submit or image button of that name.</summary>
    Public Function Click(ByVal name As String) As Browser
        Dim button As Match = Regex.Match(Html, "<input(?:[^>""]|""[^""]*"")*name=""" & Regex.Escape(name) & """(?:[^>""]|""[^""]*"")*>")
        Assert.True(button.Success, "no button " & name)
        Assert.DoesNotContain("disabled", button.Value)
        Dim posted As New List(Of KeyValuePair(Of String, String))(fields)
        If button.Value.Contains("type=""image""") Then
            posted.Add(New KeyValuePair(Of String, String)(name & ".x", "5"))
            posted.Add(New KeyValuePair(Of String, String)(name & ".y", "5"))
        Else
            posted.Add(New KeyValuePair(Of String, String)(name, Attribute(button.Value, "value")))
        End If
        Return Send(action, posted)
    End Function

    ''' <summary>Posts the form as __doPostBack(target) does: link buttons, auto-postback lists.</summary>
    Public Function PostBack(ByVal target As String) As Browser
        Dim posted As New List(Of KeyValuePair(Of String, String))(fields)
        posted.RemoveAll(Function(f) f.Key = "__EVENTTARGET" OrElse f.Key = "__EVENTARGUMENT")
        posted.Add(New KeyValuePair(Of String, String)("__EVENTTARGET", target))
        posted.Add(New KeyValuePair(Of String, String)("__EVENTARGUMENT", ""))
        Return Send(action, posted)
    End Function

    ''' <summary>The texts of a list box's options, in order.</summary>
    Public Function Items(ByVal name As String) As List(Of String)
        Return Regex.Matches(SelectTag(name), "<option[^>]*>([^<]*)</option>").Cast(Of Match)().Select(Function(m) HttpUtility.HtmlDecode(m.Groups(1).Value)).ToList()
    End Function

    ''' <summary>Selects options by their texts, as a click with Ctrl held does.</summary>
    Public Function SelectItems(ByVal name As String, ParamArray texts As String()) As Browser
        Dim values As New List(Of String)
        For Each m As Match In Regex.Matches(SelectTag(name), "<option([^>]*)>([^<]*)</option>")
            If texts.Contains(HttpUtility.HtmlDecode(m.Groups(2).Value)) Then values.Add(Attribute(m.Groups(1).Value, "value"))
        Next
        Assert.Equal(texts.Length, values.Count)
        Return Fill(name, values.ToArray())
    End Function

    ''' <summary>The opening tag of the element with that id.</summary>
    Public Function Tag(ByVal id As String) As String
        Return Regex.Match(Html, "<[a-z]+(?:[^>""]|""[^""]*"")*\sid=""" & Regex.Escape(id) & """(?:[^>""]|""[^""]*"")*>").Value
    End Function

    Private Function SelectTag(ByVal name As String) As String
        Return Regex.Match(Html, "<select[^>]*name=""" & Regex.Escape(name) & """[\s\S]*?</select>").Value
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Dim m As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(m.Success, HttpUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    Private Function Send(ByVal target As Uri, ByVal posted As List(Of KeyValuePair(Of String, String))) As Browser
        Dim request As HttpWebRequest = CType(WebRequest.Create(target), HttpWebRequest)
        request.CookieContainer = cookies
        request.AllowAutoRedirect = False
        request.UserAgent = "Mozilla/5.0 (X11; Linux x86_64) AppleWebKit/537.36 (KHTML, like Gecko) Chrome/156.0 Safari/537.36"
        If posted IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            Dim body As String = String.Join("&", posted.Select(Function(f) HttpUtility.UrlEncode(f.Key) & "=" & HttpUtility.UrlEncode(f.Value)))
            Using writer As New StreamWriter(request.GetRequestStream())
                writer.Write(body)
            End Using
        End If
        Dim response As HttpWebResponse
        Try
            response = CType(request.GetResponse(), HttpWebResponse)
        Catch ex As WebException When ex.Response IsNot Nothing
            response = CType(ex.Response, HttpWebResponse)
        End Try
        Using response
            Status = CInt(response.StatusCode)
            Location = If(response.Headers("Location"), "")
            Using reader As New StreamReader(response.GetResponseStream())
                Html = reader.ReadToEnd()
            End Using
        End Using
        url = target
        ReadForm()
        Return Me
    End Function

    ''' <summary>Reads the fields a browser would post from the returned form.</summary>
    Private Sub ReadForm()
        fields = New List(Of KeyValuePair(Of String, String))
        Dim form As Match = Regex.Match(Html, "<form[^>]*>")
        action = If(form.Success, New Uri(url, Attribute(form.Value, "action")), url)
        For Each m As Match In Regex.Matches(Html, "<input(?:[^>""]|""[^""]*"")*>|<select[\s\S]*?</select>|<textarea[^>]*>[^<]*</textarea>")
            Dim tag As String = Regex.Match(m.Value, "^<(?:[^>""]|""[^""]*"")*>").Value
            Dim name As String = Attribute(tag, "name")
            If name Is Nothing OrElse Regex.IsMatch(tag, "\sdisabled") Then Continue For
            If m.Value.StartsWith("<select") Then
                For Each o As Match In Regex.Matches(m.Value, "<option([^>]*)>")
                    If o.Groups(1).Value.Contains("selected") Then Fill(name, fields.Where(Function(f) f.Key = name).Select(Function(f) f.Value).Concat({Attribute(o.Groups(1).Value, "value")}).ToArray())
                Next
            ElseIf m.Value.StartsWith("<textarea") Then
                Fill(name, HttpUtility.HtmlDecode(Regex.Replace(m.Value, "^<[^>]*>(\r?\n)?|</textarea>$", "")))
            Else
                Select Case Attribute(tag, "type")
                    Case "submit", "image", "button"
                    Case "radio", "checkbox"
                        If tag.Contains("checked") Then Fill(name, If(Attribute(tag, "value"), "on"))
                    Case Else
                        Fill(name, If(Attribute(tag, "value"), ""))
                End Select
            End If
        Next
    End Sub

End Class
