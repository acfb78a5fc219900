''' <summary>
''' A page of the running Visual Basic site, loaded over HTTP, that posts back a drop-down change
''' as a browser does. sites.sh sets VB_SITE_URL.
''' </summary>
Public Class SitePage
    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("VB_SITE_URL"), "http://127.0.0.1:8081/")
    Public ReadOnly Url As String
    Public ReadOnly Html As String

    Private Sub New(ByVal url As String, ByVal html As String)
        Me.Url = url
        Me.Html = html
    End Sub

    Public Shared Function Open(ByVal page As String) As SitePage
        Using client As New WebClient()
            Return New SitePage(BaseUrl & page, client.DownloadString(BaseUrl & page))
        End Using
    End Function

    ''' <summary>
    ''' Picks text in the list and posts the form back with its hidden fields and the other lists'
    ''' selections.
    ''' </summary>
    Public Function Change(ByVal list As String, ByVal text As String) As SitePage
        Assert.Contains(text, Options(list))
        Dim form As New NameValueCollection
        For Each field As Match In Regex.Matches(Html, "<input type=""hidden"" name=""([^""]*)"" id=""[^""]*"" value=""([^""]*)""")
            form(field.Groups(1).Value) = WebUtility.HtmlDecode(field.Groups(2).Value)
        Next
        ' A browser posts no disabled list.
        For Each field As Match In Regex.Matches(Html, "<select name=""(\w+)""(?![^>]*disabled)")
            form(field.Groups(1).Value) = Selected(field.Groups(1).Value)
        Next
        form(list) = text
        form("__EVENTTARGET") = list
        Dim action As String = WebUtility.HtmlDecode(Regex.Match(Html, "<form [^>]*action=""([^""]*)""").Groups(1).Value)
        Dim target As String = New Uri(New Uri(Url), action).ToString()
        Using client As New WebClient()
            Try
                Return New SitePage(target, Encoding.UTF8.GetString(client.UploadValues(target, form)))
            Catch ex As WebException
                Throw New Exception(New IO.StreamReader(ex.Response.GetResponseStream()).ReadToEnd())
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Follows the link with this text, as a click does.
    ''' </summary>
    Public Function Follow(ByVal text As String) As SitePage
        Dim href As String = WebUtility.HtmlDecode(Regex.Match(Html, "<a [^>]*href=""([^""]*)""[^>]*>" & Regex.Escape(text) & "</a>").Groups(1).Value)
        Assert.NotEqual("", href)
        Return Open(New Uri(New Uri(Url), href).ToString().Substring(BaseUrl.Length))
    End Function

    Public Function Options(ByVal list As String) As List(Of String)
        Dim body As String = Regex.Match(Html, "<select name=""" & list & """.*?</select>", RegexOptions.Singleline).Value
        Return Matches(body, "<option(?: \w+=""[^""]*"")*>([^<]*)</option>")
    End Function

    ''' <summary>
    ''' The selected item's text, or the first item's when none is marked.
    ''' </summary>
    Public Function Selected(ByVal list As String) As String
        Dim body As String = Regex.Match(Html, "<select name=""" & list & """.*?</select>", RegexOptions.Singleline).Value
        Dim chosen As List(Of String) = Matches(body, "<option selected=""selected""(?: \w+=""[^""]*"")*>([^<]*)</option>")
        Return If(chosen.Count > 0, chosen(0), Options(list)(0))
    End Function

    ''' <summary>
    ''' The HTML that the control with this id draws, from its start tag to the end tag that closes it.
    ''' </summary>
    Public Function Control(ByVal id As String) As String
        Dim start As Match = Regex.Match(Html, "<(\w+) id=""" & id & """")
        If Not start.Success Then Return ""
        Dim depth As Integer = 0
        Dim tag As New Regex("<(/?)" & start.Groups(1).Value & "\b")
        Dim found As Match = tag.Match(Html, start.Index)
        Do
            depth += If(found.Groups(1).Value = "", 1, -1)
            If depth = 0 Then Return Html.Substring(start.Index, Html.IndexOf(">"c, found.Index) + 1 - start.Index)
            found = found.NextMatch()
        Loop
    End Function

    ''' <summary>
    ''' The texts of the links that the control draws, in order.
    ''' </summary>
    Public Function Links(ByVal id As String) As List(Of String)
        Return Matches(Control(id), "<a [^>]*>([^<]*)</a>")
    End Function

    ''' <summary>
    ''' The items of each cell of the control's table, a row a string: cells joined by " | ", the
    ''' texts of a cell's items by ",". Children blocks are left out.
    ''' </summary>
    Public Function Grid(ByVal id As String) As List(Of String)
        Dim rows As New List(Of String)
        For Each row As String In Matches(Control(id), "(?s)<tr>(.*?)</tr>")
            Dim cells As New List(Of String)
            For Each cell As String In Matches(row, "(?s)<td[^>]*>(.*?)</td>")
                cell = Regex.Replace(cell, "<div id=[^>]*>(?><div[^>]*>(?<d>)|</div>(?<-d>)|[^<]+|<(?!/?div))*(?(d)(?!))</div>", "")
                cells.Add(String.Join(",", Matches(cell, "<div>.*?>([^<>]+)</\w+></div>")))
            Next
            rows.Add(String.Join(" | ", cells))
        Next
        Return rows
    End Function

    Public Shared Function Matches(ByVal html As String, ByVal pattern As String) As List(Of String)
        Dim result As New List(Of String)
        For Each found As Match In Regex.Matches(html, pattern)
            result.Add(WebUtility.HtmlDecode(found.Groups(found.Groups.Count - 1).Value))
        Next
        Return result
    End Function
End Class
