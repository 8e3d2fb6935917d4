' The web site (001_ElroLio/src) through its running host (test/HostedSite.vb).
' Forms are posted the way a browser posts them: hidden fields, inputs and the __doPostBack target of a link.
Public Class Site
    Inherits HostedSite

    Public Sub New()
        ' The jobs List page is the probe that must answer 200 before any test runs.
        MyBase.New("/jobs/List.aspx")
    End Sub

    ''' <summary>
    ''' A plain GET; a redirect is not followed, so Location shows where the page sends the browser.
    ''' </summary>
    Public Function Open(path As String) As (Status As Integer, Text As String, Location As String)
        Return Send(CType(WebRequest.Create(Root & path), HttpWebRequest))
    End Function

    ' Posts the page's form back as a browser does when the link with the given text is clicked; fields maps a
    ' column name (the DetailsView row label) to the value typed or chosen there.
    Public Function Click(path As String, page As String, linkText As String, Optional fields As Dictionary(Of String, String) = Nothing) As (Status As Integer, Text As String, Location As String)
        Dim form As New Dictionary(Of String, String)
        ' This relies on hidden inputs rendering their attributes as name, id, value in that
        ' order; decoding restores values such as the view state that were HTML-encoded in the
        ' page.
        For Each m As Match In Regex.Matches(page, "<input type=""hidden"" name=""([^""]*)"" id=""[^""]*"" value=""([^""]*)""")
            form(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        ' The value attribute is optional, so a text input without one posts an empty string: its
        ' unmatched group yields "".
        For Each m As Match In Regex.Matches(page, "<input type=""text""(?: value=""([^""]*)"")?[^>]*name=""([^""]*)""")
            form(m.Groups(2).Value) = WebUtility.HtmlDecode(m.Groups(1).Value)
        Next
        ' Singleline lets the match span lines up to the first option marked selected before
        ' </select>; a select with no selected option is not posted at all.
        For Each m As Match In Regex.Matches(page, "<select name=""([^""]*)""[^>]*>(?:(?!</select>).)*?<option selected=""selected"" value=""([^""]*)""", RegexOptions.Singleline)
            form(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        ' Values from the caller are written last, so they replace what was scraped from the page.
        If fields IsNot Nothing Then
            For Each field In fields
                ' The label cell and the input or select must sit side by side in one table row;
                ' the control's posted name is taken from that row.
                form(Regex.Match(page, "<td>" & field.Key & "</td><td>(?:<input type=""text""[^>]*|<select) name=""([^""]*)""").Groups(1).Value) = field.Value
            Next
        End If
        ' The link's href calls __doPostBack with the target and argument quoted as &#39;; the
        ' link is found by its exact text.
        Dim link = Regex.Match(page, "__doPostBack\(&#39;([^&]*)&#39;,&#39;([^&]*)&#39;\)""[^>]*>" & linkText & "<")
        ' Setting the event target and argument is what makes the page raise the link's click on
        ' postback.
        form("__EVENTTARGET") = link.Groups(1).Value
        form("__EVENTARGUMENT") = WebUtility.HtmlDecode(link.Groups(2).Value)
        ' Every name and value is escaped for the urlencoded body the content type below
        ' announces.
        Dim body = String.Join("&", form.Select(Function(f) Uri.EscapeDataString(f.Key) & "=" & Uri.EscapeDataString(f.Value)))
        Dim request = CType(WebRequest.Create(Root & path), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/x-www-form-urlencoded"
        Using writer As New StreamWriter(request.GetRequestStream())
            writer.Write(body)
        End Using
        ' Sent without following redirects: a successful action shows up as a Location, a failed
        ' one as a 200 page.
        Return Send(request)
    End Function
End Class

''' <summary>
''' One Site serves every test in the class, so all share one database; each test uses its own key
''' values (9901, 9911, 9921...) so rows don't collide.
''' </summary>
Public Class SiteTests
    Implements IClassFixture(Of Site)

    ReadOnly site As Site

    Public Sub New(site As Site)
        Me.site = site
    End Sub

    Function Insert(table As String, fields As Dictionary(Of String, String)) As (Status As Integer, Text As String, Location As String)
        ' The Insert page is fetched first so the posted form carries its current hidden fields.
        Return site.Click("/" & table & "/Insert.aspx", site.Open("/" & table & "/Insert.aspx").Text, "Insert", fields)
    End Function

    Shared Function Publisher(id As String, name As String) As Dictionary(Of String, String)
        ' The keys are the DetailsView row labels that Click looks up, not posted field names.
        Return New Dictionary(Of String, String) From {{"pub_id", id}, {"pub_name", name}, {"city", "Boston"}, {"state", "MA"}, {"country", "USA"}}
    End Function

    Shared Function Title(id As String, name As String, publisher As String) As Dictionary(Of String, String)
        ' "publishers" is the foreign key row, where the value chosen is the parent's pub_id.
        Return New Dictionary(Of String, String) From {{"title_id", id}, {"title", name}, {"type", "fiction"}, {"publishers", publisher}, {"pubdate", "2020-05-01"}}
    End Function

    <Fact>
    Public Sub InsertEditAndDeleteARecordThroughThePages()
        ' A successful insert redirects to the table's List page.
        Assert.Equal("/publishers/List.aspx", Insert("publishers", Publisher("9901", "Lakeside Press")).Location)
        Assert.Equal("/titles/List.aspx", Insert("titles", Title("LK1001", "Night Lake", "9901")).Location)

        Dim details = site.Open("/titles/Details.aspx?title_id=LK1001").Text
        Assert.Contains("Night Lake", details)
        ' The foreign key field renders the parent as a link to its Details page with its display
        ' text.
        Assert.Contains("href=""/publishers/Details.aspx?pub_id=9901"">Lakeside Press</a>", details)

        Dim edit = site.Open("/titles/Edit.aspx?title_id=LK1001")
        ' Only price is typed; every other field posts the value the Edit page showed.
        Dim updated = site.Click("/titles/Edit.aspx?title_id=LK1001", edit.Text, "Update", New Dictionary(Of String, String) From {{"price", "12.50"}})
        Assert.Equal("/titles/List.aspx", updated.Location)
        ' Contains "12.5" passes whether the price is rendered as 12.5 or 12.50.
        Assert.Contains("12.5", site.Open("/titles/Details.aspx?title_id=LK1001").Text)

        details = site.Open("/titles/Details.aspx?title_id=LK1001").Text
        Assert.Equal("/titles/List.aspx", site.Click("/titles/Details.aspx?title_id=LK1001", details, "Delete").Location)
        Assert.DoesNotContain("Night Lake", site.Open("/titles/List.aspx").Text)
    End Sub

    <Fact>
    Public Sub ListFiltersByForeignKeyAndShowsTheSelectedRow()
        Insert("publishers", Publisher("9911", "North"))
        Insert("publishers", Publisher("9912", "South"))
        Insert("titles", Title("NO0001", "North Title", "9911"))
        Insert("titles", Title("SO0001", "South Title", "9912"))

        ' The query string names the foreign key, which sets the filter's first choice and limits
        ' the list to publisher 9912.
        Dim filtered = site.Open("/titles/List.aspx?publishers.pub_id=9912").Text
        Assert.Contains("South Title", filtered)
        Assert.DoesNotContain("North Title", filtered)

        Dim selected = site.Click("/titles/List.aspx?publishers.pub_id=9912", filtered, "Select").Text
        ' Cutting the page at DetailsView1 keeps the grid's own rows out of the assertion.
        Dim panel = selected.Substring(selected.IndexOf("DetailsView1"))
        Assert.Contains("SO0001", panel)
    End Sub

    <Fact>
    Public Sub AFailedInsertStaysOnThePageWithTheInput()
        Insert("publishers", Publisher("9921", "First"))
        ' The second insert reuses pub_id 9921, so the database refuses it.
        Dim failed = Insert("publishers", Publisher("9921", "Second"))
        Assert.Equal(200, failed.Status)
        ' The typed name comes back in the form instead of being lost.
        Assert.Contains("value=""Second""", failed.Text)
        Assert.Contains("UNIQUE constraint failed", failed.Text)
    End Sub

    <Fact>
    Public Sub AFailedUpdateStaysOnThePageWithTheInput()
        Insert("publishers", Publisher("9931", "Third"))
        Insert("titles", Title("TH0001", "Third Title", "9931"))
        Dim edit = site.Open("/titles/Edit.aspx?title_id=TH0001")
        ' "twelve" is not a number, so the update fails and the page must keep the input.
        Dim failed = site.Click("/titles/Edit.aspx?title_id=TH0001", edit.Text, "Update", New Dictionary(Of String, String) From {{"price", "twelve"}})
        Assert.Equal(200, failed.Status)
        Assert.Contains("value=""twelve""", failed.Text)
    End Sub

    <Fact>
    Public Sub AnEmptyRequiredFieldIsRefused()
        ' An empty job_desc on the jobs Insert page is stopped by the required-field validator.
        Dim refused = Insert("jobs", New Dictionary(Of String, String) From {{"job_desc", ""}, {"min_lvl", "10"}, {"max_lvl", "20"}})
        Assert.Equal(200, refused.Status)
        Assert.Contains("job_desc is required.", refused.Text)
    End Sub
End Class
