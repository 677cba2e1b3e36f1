' Tests company setup, WhatsApp templates and WhatsApp linking through the pages and the database.
' Each test makes its own company, drives the pages with a browser, then checks both what the page
' shows again and what was stored. The WhatsApp tests also call the API whose address
' WhatsAppApiUrl reads from the web project's web.config, to link a scope or to read the messages
' it received.
Imports System.Net.Http
Imports System.Xml.Linq
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>Company Setup, WhatsApp Template and Link WhatsApp.</summary>
Public Class SetupTests
    <Fact>
    Public Sub SettingsAreSavedAndShownAgain()
        Dim companyNo = NewCompany()
        ' Two columns seed the repeater: billno, fixed at seq 1, and qty at seq 2.
        Sql("insert into salesbill_columns (companyno, col, caption, seq, width, show, isfixed) values (@p0, 'billno', 'Bill No', 1, 80, true, true), (@p0, 'qty', 'Qty', 2, 60, true, false)", companyNo)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("companysetup.aspx")
        ' Repeater row ctl01 gets seq 5, and row ctl02 gets seq 1 and width 150. Its chkshow is
        ' posted with no value, and the stored qty row reads 1|150|false.
        page = browser.Post(page, New Dictionary(Of String, String) From {
            {"DRPNOOFYEAR", "3"}, {"txtpath", "D:\Books"}, {"chkremoveprefix", "on"}, {"txtsessiontimeout", "1440"},
            {"drpwhatsappmode", "OFFICIAL"}, {"drpwhatsapplogin", "USER"}, {"txtwaphoneid", "1055"}, {"txtwabusinessid", "2077"}, {"txtwatoken", "tok"},
            {"txtBillBalanceColor", "#ff0000"}, {"txtFreightBalanceFontColor", "#00ff00"},
            {"ctl00$ContentPlaceHolder1$rptsalesbillcolumns$ctl01$txtseq", "5"}, {"ctl00$ContentPlaceHolder1$rptsalesbillcolumns$ctl02$txtseq", "1"}, {"ctl00$ContentPlaceHolder1$rptsalesbillcolumns$ctl02$txtwidth", "150"},
            {"ctl00$ContentPlaceHolder1$rptsalesbillcolumns$ctl02$chkshow", Nothing}}, "BTNSAVE")
        Assert.Contains("Settings saved.", page.Html)
        page = browser.Get("companysetup.aspx")
        ' Each setting is read back by its full control name after a fresh GET, so the values come
        ' from storage and not from the posted form.
        For Each field In {"DRPNOOFYEAR=3", "txtpath=D:\Books", "chkremoveprefix=on", "txtsessiontimeout=1440", "drpwhatsappmode=OFFICIAL", "drpwhatsapplogin=USER",
                           "txtwaphoneid=1055", "txtwabusinessid=2077", "txtwatoken=tok", "txtBillBalanceColor=#ff0000", "txtFreightBalanceFontColor=#00ff00"}
            Dim parts = field.Split("="c)
            Assert.Equal(parts(1), page.Fields(page.FullName(parts(0))))
        Next
        ' An unchecked checkbox posts nothing, so chkremovesuffix has no entry in the fields.
        Assert.False(page.Fields.ContainsKey(page.FullName("chkremovesuffix")))
        ' After the save, qty with seq 1 is listed before Bill No.
        Assert.Matches("(?s)Qty.*Bill No", page.Plain)
        Assert.Equal("1|150|false", CStr(Sql("select seq || '|' || width || '|' || show from salesbill_columns where companyno = @p0 and col = 'qty'", companyNo)))
        Assert.Equal("#ff0000", CStr(Sql("select billcolor from company where field01 = @p0", companyNo)))
    End Sub

    <Fact>
    Public Sub NoPageHidesAControlInsideAScriptElement()
        Dim browser = OpenCompany(NewCompany())
        ' Links are taken from the dashboard's hrefs to bare .aspx names, with an optional ./, /
        ' or ~/ prefix.
        Dim menu = Regex.Matches(browser.Get("Dashboard.aspx").Html, "href=""(?:\./|/|~/)?(\w+\.aspx)""").Select(Function(m) m.Groups(1).Value)
        For Each url In menu.Concat({"companysetup.aspx", "NewLedger.aspx", "LEDGER.aspx", "MobileCollection.aspx", "Outstandinganalysis.aspx", "oldDashboard.aspx"}).Distinct()
            For Each script As Match In Regex.Matches(browser.Get(url).Html, "<script\b[^>]*>(.*?)</script\s*>", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
                ' Any input, select or textarea tag inside a script body fails the test, with the
                ' page url as the message.
                Assert.False(Regex.IsMatch(script.Groups(1).Value, "<(input|select|textarea)\b"), url)
            Next
        Next
    End Sub

    <Fact>
    Public Sub ATimeoutOutOfRangeIsRefusedAndNoColumnsAreSaid()
        Dim companyNo = NewCompany()
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("companysetup.aspx")
        ' The new company has no salesbill_columns rows, and the page says so.
        Assert.Contains("No columns found", page.Plain)
        ' The refused save writes nothing: the timeout stays 20 and the path X is not kept.
        page = browser.Post(page, New Dictionary(Of String, String) From {{"txtsessiontimeout", "1441"}, {"txtpath", "X"}}, "BTNSAVE")
        Assert.Contains("Session timeout must be between 1 and 1440 minutes.", page.Html)
        Assert.Equal("20|", CStr(Sql("select sessiontimeout || '|' || coalesce(defaultpath, '') from company where field01 = @p0", companyNo)))
    End Sub

    <Fact>
    Public Sub ATemplateIsCreatedListedEditedAndDeleted()
        Dim companyNo = NewCompany()
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("wtemplate.aspx")
        page = browser.Post(page, New Dictionary(Of String, String) From {{"drpselectpage", "RM"}}, eventTarget:="drpselectpage")
        ' The variables for the chosen page may show in the ltspanvalue text or in the page body,
        ' so both are searched.
        Assert.Contains("{PartyName}", page.Text("ltspanvalue") & page.Plain)
        page = browser.Post(page, New Dictionary(Of String, String) From {{"txtformatename", "Due"}, {"txtmessage", "Dear {PartyName}, {Amount} is due."}}, "btnsavetemplate")
        Assert.Contains("Template saved.", page.Html)
        page = browser.Post(page, button:="btnview")
        Assert.Contains("Dear {PartyName}, {Amount} is due.", page.Plain)
        Dim id = Sql("select id from wtemplates where companyno = @p0", companyNo).ToString()
        ' Loading is a postback with the template key as the event argument, and the edit fields
        ' are filled from that template.
        page = browser.Post(page, eventTarget:="btnloadvar", eventArgument:=id)
        Assert.Equal("Due", page.Fields(page.FullName("txtTemplateName1")))
        page = browser.Post(page, New Dictionary(Of String, String) From {{"txtTemplateName1", "Overdue"}, {"txtMessage1", "Pay {Amount} now"}}, "btnupdate")
        Assert.Contains("Overdue", page.Plain)
        Assert.Equal("Pay {Amount} now", CStr(Sql("select message from wtemplates where id = @p0", CInt(id))))
        page = browser.Post(page, eventTarget:="btnDeleteTemplate", eventArgument:=id)
        ' count(*) comes back as a Long, hence 0L.
        Assert.Equal(0L, Sql("select count(*) from wtemplates where companyno = @p0", companyNo))
    End Sub

    <Fact>
    Public Sub ATemplateWithoutNameOrMessageIsRefused()
        Dim companyNo = NewCompany()
        Dim browser = OpenCompany(companyNo)
        ' A name without a message is refused and nothing is stored.
        Dim page = browser.Post(browser.Get("wtemplate.aspx"), New Dictionary(Of String, String) From {{"drpselectpage", "R"}, {"txtformatename", "Due"}}, "btnsavetemplate")
        Assert.Contains("Please enter template name and message.", page.Html)
        Assert.Equal(0L, Sql("select count(*) from wtemplates where companyno = @p0", companyNo))
    End Sub

    <Fact>
    Public Sub LinkWhatsAppShowsTheLoginStateOfTheCompanyScope()
        Dim companyNo = NewCompany()
        Dim browser = OpenCompany(companyNo)
        Assert.Contains("not linked for COMPANY-" & companyNo, browser.Get("LinkWhatsApp.aspx").Text("lblwalogin"))
        Using client As New HttpClient()
            ' Linking the COMPANY-n scope at the API turns the label to linked on the next load.
            client.PostAsync(WhatsAppApiUrl & "link?scope=COMPANY-" & companyNo, New StringContent("")).Result.EnsureSuccessStatusCode()
        End Using
        Assert.Equal("WhatsApp is linked for COMPANY-" & companyNo & ".", browser.Get("LinkWhatsApp.aspx").Text("lblwalogin"))
    End Sub

    <Fact>
    Public Sub AMessageFromATemplateIsPreviewedAndSentInOfficialModeToTheCloudApi()
        Dim companyNo = NewCompany()
        ' field02 of the company's years rows moves 400 days back, before the bill dated 10 days
        ' ago.
        Sql("update years set field02 = @p1 where companyno = @p0", companyNo, Today.AddDays(-400))
        Dim groupId = Sql("insert into acgroups (companyno, field02, nature) values (@p0, 'Debtors', 'DEBTORS') returning field01", companyNo)
        Dim partyId = Sql("insert into accounts (companyno, accountname, groupid, mobile1) values (@p0, 'Mehta', @p1, '9800000002') returning field01", companyNo, groupId)
        Sql("insert into vouchers (companyno, field98, field02, partyid, field06, billamt) values (@p0, 'Sales', @p1, @p2, 150, 150)", companyNo, Today.AddDays(-10), partyId)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Post(browser.Get("wtemplate.aspx"), New Dictionary(Of String, String) From {{"drpselectpage", "RA"}}, eventTarget:="drpselectpage")
        ' The company number in the message makes the expected text unique in the API's message
        ' list.
        browser.Post(page, New Dictionary(Of String, String) From {{"txtformatename", "Due"}, {"txtmessage", "Dear {PartyName}, " & companyNo & " owes {Amount}."}}, "btnsavetemplate")
        page = browser.Get("companysetup.aspx")
        browser.Post(page, New Dictionary(Of String, String) From {{"drpwhatsappmode", "OFFICIAL"}, {"txtwaphoneid", "5501"}, {"txtwatoken", "secret-token"}}, "BTNSAVE")
        page = browser.Get("Dashboard.aspx")
        Dim expected = "Dear Mehta, " & companyNo & " owes 150.00."
        ' Both posts tick agerow R0; the preview shows the filled template and the send reports
        ' one message.
        Assert.Contains(expected, browser.Post(page, New Dictionary(Of String, String) From {{"agerow", "R0"}}, "btnPreview").Plain)
        Assert.Contains("1 message(s) sent.", browser.Post(page, New Dictionary(Of String, String) From {{"agerow", "R0"}}, "btnwhatsapp").Plain)
        Using client As New HttpClient()
            ' In OFFICIAL mode the API records the message as sent via cloud, from the saved phone
            ' id 5501 to the party's mobile.
            Assert.Contains("{""via"":""cloud"",""from"":""5501"",""to"":""9800000002"",""message"":""" & expected & """", client.GetStringAsync(WhatsAppApiUrl & "messages").Result)
        End Using
    End Sub

    ''' <summary>Where the WhatsApp API stand-in listens (setting WhatsAppApiUrl).</summary>
    Private Shared ReadOnly Property WhatsAppApiUrl As String
        Get
            ' The path climbs four levels from the test output folder to the web project's
            ' web.config, and First throws if the key is missing.
            Dim config = XDocument.Load(IO.Path.Combine(AppContext.BaseDirectory, "../../../../src/web.config"))
            Return config.Descendants("add").First(Function(a) CStr(a.Attribute("key")) = "WhatsAppApiUrl").Attribute("value").Value
        End Get
    End Property
End Class
