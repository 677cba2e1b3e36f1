Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Npgsql

''' <summary>A page as the browser got it, with the values its form would post.</summary>
Public Class Page
    Public Property Url As Uri
    Public Property Html As String
    Public Property Fields As New Dictionary(Of String, String)
    Public Property ContentType As String
    Public Property Bytes As Byte()
    Public Property Location As Uri

    ''' <summary>The text of the element with this id (tags removed, entities decoded).</summary>
    Public Function Text(id As String) As String
        Dim m = Regex.Match(Html, "<(\w+)[^>]*\bid=""(?:\w+_)?" & Regex.Escape(id) & """[^>]*>(.*?)</\1>", RegexOptions.Singleline)
        Return If(m.Success, WebUtility.HtmlDecode(Regex.Replace(m.Groups(2).Value, "<[^>]+>", "")).Trim(), Nothing)
    End Function

    ''' <summary>
    ''' The posted name of a control given by its ID (e.g. "txtDate" is "ctl00$ContentPlaceHolder1$txtDate"
    ''' inside the master); a name with "$" or one the page doesn't hold is kept as it is.
    ''' </summary>
    Public Function FullName(id As String) As String
        If id.Contains("$") Then Return id
        Dim m = Regex.Match(Html, "name=""((?:[\w]+\$)*" & Regex.Escape(id) & ")""")
        If m.Success Then Return m.Groups(1).Value
        m = Regex.Match(Html, "__doPostBack\((?:&#39;|')((?:[\w]+\$)*" & Regex.Escape(id) & ")(?:&#39;|')")
        Return If(m.Success, m.Groups(1).Value, id)
    End Function

    ''' <summary>The event target and argument of the __doPostBack link that shows this text.</summary>
    Public Function Link(text As String) As (Target As String, Argument As String)
        For Each m As Match In Regex.Matches(Markup, "<a href=""javascript:__doPostBack\(([^""]*)\)"">(.*?)</a>")
            Dim args = Regex.Matches(WebUtility.HtmlDecode(m.Groups(1).Value), "'((?:[^'\\]|\\.)*)'")
            If WebUtility.HtmlDecode(m.Groups(2).Value) = text Then Return (args(0).Groups(1).Value, args(1).Groups(1).Value)
        Next
        Throw New Exception("No link " & text & " on " & Url.ToString())
    End Function

    ''' <summary>The posted name and value of the list's checkbox labelled with this text: ticking it.</summary>
    Public Function Box(label As String) As KeyValuePair(Of String, String)
        Dim m = Regex.Match(Markup, "<input id=""(\w+)"" type=""checkbox"" name=""([^""]+)"" value=""([^""]*)"" /><label for=""\1"">" & Regex.Escape(WebUtility.HtmlEncode(label)) & "</label>")
        If Not m.Success Then Throw New Exception("No box " & label & " on " & Url.ToString())
        Return New KeyValuePair(Of String, String)(m.Groups(2).Value, WebUtility.HtmlDecode(m.Groups(3).Value))
    End Function

    ''' <summary>The page as a browser parses it: a script element's content is text, not controls.</summary>
    Public ReadOnly Property Markup As String
        Get
            Return Regex.Replace(Html, "<script\b[^>]*>.*?</script\s*>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
        End Get
    End Property

    ''' <summary>The page's visible text, tags removed.</summary>
    Public ReadOnly Property Plain As String
        Get
            Return WebUtility.HtmlDecode(Regex.Replace(Markup, "<[^>]+>", " "))
        End Get
    End Property
End Class

''' <summary>A browser: keeps cookies, follows redirects, posts forms back as ASP.NET expects.</summary>
Public Class Browser
    Private ReadOnly client As HttpClient
    Public Shared ReadOnly BaseUrl As New Uri(If(Environment.GetEnvironmentVariable("CRM_URL"), "http://127.0.0.1:8080/"))

    ''' <summary>With FollowRedirects off, a redirect is returned as it is: see Page.Location.</summary>
    Public Property FollowRedirects As Boolean

    Public Sub New(Optional followRedirects As Boolean = True)
        Me.FollowRedirects = followRedirects
        client = New HttpClient(New HttpClientHandler() With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False}) With {.Timeout = TimeSpan.FromSeconds(120)}
    End Sub

    Public Function [Get](path As String) As Page
        Return Read(client.GetAsync(New Uri(BaseUrl, path)).Result)
    End Function

    ''' <summary>Posts the page's form back: its own values, then the changes, then the clicked button.</summary>
    Public Function Post(page As Page, Optional changes As Dictionary(Of String, String) = Nothing, Optional button As String = Nothing,
                         Optional eventTarget As String = "", Optional eventArgument As String = "") As Page
        Dim values As New Dictionary(Of String, String)(page.Fields)
        If changes IsNot Nothing Then
            For Each change In changes
                Dim name = page.FullName(change.Key)
                If change.Value Is Nothing Then values.Remove(name) Else values(name) = change.Value
            Next
        End If
        values("__EVENTTARGET") = If(eventTarget = "", "", page.FullName(eventTarget))
        values("__EVENTARGUMENT") = eventArgument
        If button IsNot Nothing Then values(page.FullName(button)) = Site.ButtonValue(page, page.FullName(button))
        Dim action = Regex.Match(page.Html, "<form[^>]*action=""([^""]*)""")
        Dim target = If(action.Success, New Uri(page.Url, WebUtility.HtmlDecode(action.Groups(1).Value)), page.Url)
        ' A link with a PostBackUrl posts the form to that page (a cross-page post).
        Dim crossPage = Regex.Match(page.Html, "WebForm_DoPostback\(&quot;" & Regex.Escape(values("__EVENTTARGET")) & "&quot;,&quot;[^&]*&quot;,&quot;([^&]+)&quot;", RegexOptions.IgnoreCase)
        If eventTarget <> "" AndAlso crossPage.Success Then target = New Uri(page.Url, crossPage.Groups(1).Value)
        Return Read(client.PostAsync(target, New FormUrlEncodedContent(values)).Result)
    End Function

    Private Function Read(response As HttpResponseMessage) As Page
        Dim page As New Page With {.Url = response.RequestMessage.RequestUri, .Bytes = response.Content.ReadAsByteArrayAsync().Result,
            .ContentType = If(response.Content.Headers.ContentType?.MediaType, "")}
        page.Html = Text.Encoding.UTF8.GetString(page.Bytes)
        page.Location = If(response.Headers.Location Is Nothing, Nothing, New Uri(page.Url, response.Headers.Location))
        If page.Location IsNot Nothing AndAlso FollowRedirects Then Return Read(client.GetAsync(page.Location).Result)
        If CInt(response.StatusCode) >= 400 Then Throw New Exception($"{response.StatusCode} from {page.Url}: {page.Plain}")
        Site.ReadFields(page)
        Return page
    End Function
End Class

''' <summary>What the tests share: the site's database and the form parsing.</summary>
Public Module Site
    Private ReadOnly Property ConnectionString As String
        Get
            Dim config = XDocument.Load(IO.Path.Combine(AppContext.BaseDirectory, "../../../../src/web.config"))
            Return config.Descendants("connectionStrings").Elements("add").First().Attribute("connectionString").Value
        End Get
    End Property

    ''' <summary>Runs SQL on the site's database (@p0, @p1 ... are the values); returns the first value.</summary>
    Public Function Sql(text As String, ParamArray values As Object()) As Object
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            Using cmd As New NpgsqlCommand(text, connection)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>A new company with one financial year (April to March, holding today); returns its number.</summary>
    Public Function NewCompany(Optional name As String = Nothing) As Integer
        Dim companyNo = CInt(Sql("insert into company (field02) values (@p0) returning field01", If(name, Unique("Company "))))
        Dim from = New Date(If(Today.Month >= 4, Today.Year, Today.Year - 1), 4, 1)
        Sql("insert into years (companyno, field02, field03) values (@p0, @p1, @p2)", companyNo, from, from.AddYears(1).AddDays(-1))
        Return companyNo
    End Function

    ''' <summary>A browser logged in as a new user (no role, so every page) with the company open.</summary>
    Public Function OpenCompany(companyNo As Integer) As Browser
        Dim name = Unique("user")
        Sql("insert into users (username, password) values (@p0, 'secret')", name)
        Dim browser As New Browser(followRedirects:=False)
        browser.Post(browser.Get("LOGIN.aspx"), New Dictionary(Of String, String) From {{"txtUser", name}, {"txtPass", "secret"}}, "btnLogin")
        Dim page = browser.Get("CompanyList.aspx")
        Dim row = Regex.Match(page.Html, "<td>" & companyNo & "</td>.*?__doPostBack\((?:&#39;|')([^&']+)", RegexOptions.Singleline)
        browser.Post(page, eventTarget:=row.Groups(1).Value)
        browser.FollowRedirects = True
        Return browser
    End Function

    ''' <summary>The page shown (its Show pressed, with these boxes) for a new user of the company.</summary>
    Public Function Show(companyNo As Integer, pageName As String, Optional boxes As Dictionary(Of String, String) = Nothing) As (Browser As Browser, Page As Page)
        Dim browser = OpenCompany(companyNo)
        Return (browser, browser.Post(browser.Get(pageName), boxes, "btnShow"))
    End Function

    ''' <summary>The report's rows by their first cell that is text (the party or group), cells as text.</summary>
    Public Function Rows(page As Page) As Dictionary(Of String, String())
        Dim result As New Dictionary(Of String, String())
        For Each row As Match In Regex.Matches(page.Html, "<tr><td>(.*?)</td></tr>", RegexOptions.Singleline)
            Dim cells = Regex.Split(row.Groups(1).Value, "</td><td>").Select(Function(c) WebUtility.HtmlDecode(Regex.Replace(c, "<[^>]+>", "")).Trim()).ToArray()
            result(cells.First(Function(c) c <> "")) = cells
        Next
        Return result
    End Function

    ''' <summary>A name no other test run used.</summary>
    Public Function Unique(prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    Friend Sub ReadFields(page As Page)
        Dim form = Regex.Match(page.Markup, "<form.*?</form>", RegexOptions.Singleline)
        Dim html = If(form.Success, form.Value, page.Markup)
        For Each input As Match In Regex.Matches(html, "<input\b[^>]*>", RegexOptions.IgnoreCase)
            Dim tag = input.Value
            Dim name = Attr(tag, "name"), type = If(Attr(tag, "type"), "text").ToLower()
            If name Is Nothing OrElse type = "submit" OrElse type = "button" OrElse type = "image" OrElse type = "file" Then Continue For
            If (type = "checkbox" OrElse type = "radio") AndAlso Not Regex.IsMatch(tag, "\bchecked\b") Then Continue For
            page.Fields(name) = If(Attr(tag, "value"), If(type = "checkbox", "on", ""))
        Next
        For Each sel As Match In Regex.Matches(html, "<select\b([^>]*)>(.*?)</select>", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            Dim name = Attr(sel.Groups(1).Value, "name")
            If name Is Nothing Then Continue For
            Dim options = Regex.Matches(sel.Groups(2).Value, "<option\b([^>]*)>(.*?)</option>", RegexOptions.Singleline)
            Dim chosen = options.Cast(Of Match)().FirstOrDefault(Function(o) Regex.IsMatch(o.Groups(1).Value, "\bselected\b"))
            If chosen Is Nothing Then chosen = options.Cast(Of Match)().FirstOrDefault()
            If chosen IsNot Nothing Then page.Fields(name) = If(Attr(chosen.Groups(1).Value, "value"), WebUtility.HtmlDecode(chosen.Groups(2).Value))
        Next
        For Each area As Match In Regex.Matches(html, "<textarea\b([^>]*)>(.*?)</textarea>", RegexOptions.Singleline)
            Dim name = Attr(area.Groups(1).Value, "name")
            If name IsNot Nothing Then page.Fields(name) = WebUtility.HtmlDecode(area.Groups(2).Value)
        Next
    End Sub

    ''' <summary>The value a pressed button posts: only a button a browser has (outside scripts, enabled) can be pressed.</summary>
    Friend Function ButtonValue(page As Page, name As String) As String
        Dim m = Regex.Match(page.Markup, "<input\b[^>]*\bname=""" & Regex.Escape(name) & """[^>]*>")
        If Not m.Success OrElse Regex.IsMatch(m.Value, "\sdisabled=") Then Throw New Exception("No button " & name & " a browser can press on " & page.Url.ToString())
        Return If(Attr(m.Value, "value"), "")
    End Function

    ''' <summary>The text of a PDF's content streams, inflated.</summary>
    Public Function PdfText(pdf As Byte()) As String
        Dim result As New Text.StringBuilder()
        For Each m As Match In Regex.Matches(Text.Encoding.Latin1.GetString(pdf), "stream\r?\n(.*?)\r?\nendstream", RegexOptions.Singleline)
            Using reader As New IO.StreamReader(New IO.Compression.ZLibStream(New IO.MemoryStream(Text.Encoding.Latin1.GetBytes(m.Groups(1).Value)), IO.Compression.CompressionMode.Decompress), Text.Encoding.Latin1)
                result.Append(reader.ReadToEnd())
            End Using
        Next
        Return result.ToString()
    End Function

    Private Function Attr(tag As String, name As String) As String
        Dim m = Regex.Match(tag, "\b" & name & "=""([^""]*)""", RegexOptions.IgnoreCase)
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function
End Module
