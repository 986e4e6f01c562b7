''' <summary>
''' Opens the page with its own cookies and posts it back as the page's __doPostBack does: its hidden
''' fields and chosen options, with __EVENTTARGET and __EVENTARGUMENT.
''' </summary>
Public Class Browser

    Public Const PagePath As String = "/admin/passwordresetportal/addomains/default.aspx"

    Private ReadOnly client As HttpClient

    ''' <summary>The page as last served.</summary>
    Public Property Html As String

    Public Sub New(site As Site)
        client = New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False}) With {.BaseAddress = New Uri(site.Url)}
    End Sub

    Public Function Open() As HttpResponseMessage
        Return Keep(client.GetAsync(PagePath).Result)
    End Function

    ''' <summary>Posts the page back; each of fields is "name=value" and replaces what the page holds.</summary>
    Public Function PostBack(target As String, argument As String, ParamArray fields() As String) As HttpResponseMessage
        Dim form As New Dictionary(Of String, String)
        For Each field As Match In Regex.Matches(Html, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
            form(field.Groups(1).Value) = WebUtility.HtmlDecode(field.Groups(2).Value)
        Next
        ' An enabled select posts its selected option, or its first when none is selected.
        For Each field As Match In Regex.Matches(Html, "<select (?!disabled)[^>]*name=""([^""]+)""[^>]*>([\s\S]*?)</select>")
            Dim options As Match() = Regex.Matches(field.Groups(2).Value, "<option value=""([^""]*)""( selected)?").Cast(Of Match).ToArray()
            form(field.Groups(1).Value) = WebUtility.HtmlDecode(If(options.FirstOrDefault(Function(o) o.Groups(2).Success), options(0)).Groups(1).Value)
        Next
        form("__EVENTTARGET") = target
        form("__EVENTARGUMENT") = argument
        For Each field In fields
            form(field.Split("="c)(0)) = field.Split("="c)(1)
        Next
        Return Keep(client.PostAsync(PagePath, New FormUrlEncodedContent(form)).Result)
    End Function

    ''' <summary>Clicks the postback link whose __doPostBack call stands between before and after.</summary>
    Public Function Click(before As String, after As String) As HttpResponseMessage
        Dim link As Match = Regex.Match(Html, Regex.Escape(before) & "__doPostBack\(&#39;([^&]*)&#39;,&#39;([^&]*)&#39;\)" & Regex.Escape(after))
        Assert.True(link.Success, "No link between " & before & " and " & after)
        Return PostBack(link.Groups(1).Value, link.Groups(2).Value)
    End Function

    ''' <summary>The grid's NetBIOS names, in their order.</summary>
    Public Function Rows() As String()
        Return Regex.Matches(Html, "class=""GridHyperlink""[^>]*>([^<]*)</a>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    Private Function Keep(response As HttpResponseMessage) As HttpResponseMessage
        If response.StatusCode = HttpStatusCode.OK Then Html = response.Content.ReadAsStringAsync().Result
        Return response
    End Function

End Class
