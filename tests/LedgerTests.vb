' Checks the party ledger pages against one seeded company whose figures make bill, freight and
' combined amounts differ. The constructor builds a debtors group, three parties and five vouchers
' dated from yearFrom. xUnit makes a new instance per test, so each test starts from its own
' company. Tests open a page with Open, post filters, links or buttons, and read table rows
' through Row to compare the balances traced below.
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

Public Class LedgerTests
    ' Asha (Surat <West>, ref. D'Souza): opening 500 (50 freight), S0 300 (30 freight) the year before, S1 1000 (100 freight),
    ' R1 600 (60 freight). Bharat (Pune, ref. D'Souza): S2 700. Chetan (Pune, ref. Kiran): P1 400.
    Private ReadOnly companyNo As Integer = NewCompany()
    ''' <summary>
    ''' This is the start of the April–March year holding today: from April on it is 1 April of this
    ''' year, and from January to March it is 1 April of the year before.
    ''' </summary>
    Private ReadOnly yearFrom As New Date(If(Today.Month >= 4, Today.Year, Today.Year - 1), 4, 1)
    Private ReadOnly asha, bharat As Integer

    Public Sub New()
        Dim group = Sql("insert into acgroups (companyno, field02, nature) values (@p0, 'Debtors', 'DEBTORS') returning field01", companyNo)
        asha = Party(group, "Asha <Traders>", "Surat <West>", "D'Souza", 500, 50)
        bharat = Party(group, "Bharat", "Pune", "D'Souza", 0, 0)
        Dim chetan = Party(group, "Chetan", "Pune", "Kiran", 0, 0)
        ' S0 is dated 30 days before yearFrom, so the tests expect it folded into Asha's opening:
        ' 500 + 300 = 800, of which 50 + 30 = 80 is freight.
        Voucher("Sales", -30, "S0", asha, 300, 30)
        Voucher("Sales", 1, "S1", asha, 1000, 100)
        Voucher("Receipt", 2, "R1", asha, 600, 60)
        Voucher("Sales", 3, "S2", bharat, 700, 0)
        Voucher("Purchase", 4, "P1", chetan, 400, 0)
    End Sub

    Private Function Party(group As Object, name As String, city As String, refParty As String, opening As Decimal, opFreight As Decimal) As Integer
        Return CInt(Sql("insert into accounts (companyno, accountname, groupid, city, refparty, mobile1, opening, opfreight) values (@p0, @p1, @p2, @p3, @p4, '9100000009', @p5, @p6) returning field01",
                        companyNo, name, group, city, refParty, opening, opFreight))
    End Function

    Private Sub Voucher(type As String, day As Integer, billNo As String, party As Integer, total As Decimal, freight As Decimal)
        ' billamt is the total less the freight, so S1 stores 900 bill and 100 freight.
        Sql("insert into vouchers (companyno, field98, field02, field12, partyid, field06, billamt, freightamt) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
            companyNo, type, yearFrom.AddDays(day), billNo, party, total, total - freight, freight)
    End Sub

    ''' <summary>The cells of the first row (in the HTML from the marker on) holding a cell with this text, joined by "|".</summary>
    Private Shared Function Row(page As Page, marker As String, text As String) As String
        ' When the marker is absent, IndexOf gives -1 and Math.Max falls back to the whole page.
        ' Otherwise rows before the marker are skipped, which keeps the ledger and list tables
        ' apart.
        Dim html = page.Html.Substring(Math.Max(0, page.Html.IndexOf(marker)))
        ' The row pattern has no Singleline option and needs a bare <tr>, so only rows written on
        ' one line without attributes are seen.
        For Each tr As Match In Regex.Matches(html, "<tr>(.*?)</tr>")
            ' Each td or th has its inner tags stripped and its entities decoded, so a name like
            ' Asha <Traders> compares as typed.
            Dim cells = Regex.Matches(tr.Groups(1).Value, "<t[dh][^>]*>(.*?)</t[dh]>").Select(Function(c) WebUtility.HtmlDecode(Regex.Replace(c.Groups(1).Value, "<[^>]+>", ""))).ToList()
            ' A cell must equal text exactly, and the first such row wins.
            If cells.Contains(text) Then Return String.Join("|", cells)
        Next
        Return Nothing
    End Function

    Private Function Open(url As String) As (Browser As Browser, Page As Page)
        ' Each call gets its own browser from OpenCompany, paired with the first page fetched
        ' through it.
        Dim browser = OpenCompany(companyNo)
        Return (browser, browser.Get(url))
    End Function

    <Fact>
    Public Sub OpenedLedgerShowsOpeningEachVoucherWithRunningBalanceAndClosing()
        Dim o = Open("NewLedger.aspx")
        Dim link = o.Page.Link("Asha <Traders>")
        ' In the combined view, the 800 opening plus 1000 for S1 gives 1800 Dr, and less 600 for
        ' R1 gives 1200 Dr.
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"rblAmountView", "both"}}, eventTarget:=link.Target, eventArgument:=link.Argument)
        Assert.Equal("Asha <Traders>", page.Text("lblPartyName"))
        Assert.Equal("D'Souza", page.Text("lblRefParty"))
        Assert.Equal(yearFrom.ToString("dd/MM/yyyy") & "|Opening||||800.00 Dr", Row(page, "<h3>Ledger", "Opening"))
        Assert.EndsWith("|Sales|S1|1000.00||1800.00 Dr", Row(page, "<h3>Ledger", "S1"))
        Assert.EndsWith("|Receipt|R1||600.00|1200.00 Dr", Row(page, "<h3>Ledger", "R1"))
        Assert.EndsWith("|Closing||||1200.00 Dr", Row(page, "<h3>Ledger", "Closing"))
        ' S0 falls before yearFrom, so it shows only inside the opening.
        Assert.Null(Row(page, "<h3>Ledger", "S0"))
        ' The list row's first cell is empty, followed by the party, its opening and its closing.
        Assert.Equal("|Asha <Traders>|800.00|1200.00", Row(page, "tblledger", "Asha <Traders>"))
        page = o.Browser.Post(page, button:="btnCloseLedger")
        Assert.DoesNotContain("<h3>Ledger", page.Html)
    End Sub

    <Fact>
    Public Sub BillOnlyAndFreightOnlyViewsTakeTheirPartsOfEachAmount()
        Dim o = Open("NewLedger.aspx")
        Dim link = o.Page.Link("Asha <Traders>")
        ' Without rblAmountView the bill view applies: opening 450 + 270 = 720, plus 900 gives
        ' 1620, less 540 for R1 gives 1080.
        Dim page = o.Browser.Post(o.Page, eventTarget:=link.Target, eventArgument:=link.Argument)
        Assert.EndsWith("|Sales|S1|900.00||1620.00 Dr", Row(page, "<h3>Ledger", "S1"))
        Assert.EndsWith("|Closing||||1080.00 Dr", Row(page, "<h3>Ledger", "Closing"))
        ' In the freight view the opening is 80, and 80 + 100 - 60 = 120 at closing.
        page = o.Browser.Post(page, New Dictionary(Of String, String) From {{"rblAmountView", "freight"}}, eventTarget:="rblAmountView")
        Assert.Equal(yearFrom.ToString("dd/MM/yyyy") & "|Opening||||80.00 Dr", Row(page, "<h3>Ledger", "Opening"))
        Assert.EndsWith("|Closing||||120.00 Dr", Row(page, "<h3>Ledger", "Closing"))
        Dim old = Open("LEDGER.aspx")
        Assert.Equal("|Asha <Traders>|720.00|1080.00", Row(old.Page, "tblledger", "Asha <Traders>"))
        ' The older LEDGER.aspx shows bill figures by default and freight figures once chkfreight
        ' is ticked.
        page = old.Browser.Post(old.Page, New Dictionary(Of String, String) From {{"chkfreight", "on"}}, eventTarget:="chkfreight")
        Assert.Equal("|Asha <Traders>|80.00|120.00", Row(page, "tblledger", "Asha <Traders>"))
    End Sub

    <Fact>
    Public Sub FiltersNarrowTheListAndClearFiltersBringsItBack()
        Dim o = Open("NewLedger.aspx")
        Dim pune = o.Page.Box("Pune")
        ' Pune keeps Bharat and Chetan: openings of 0, and closings of 700 and -400, which total
        ' 300.
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{pune.Key, pune.Value}}, "btnApplyCity")
        Assert.Null(Row(page, "tblledger", "Asha <Traders>"))
        Assert.Equal("|Total|0.00|300.00", Row(page, "tblledger", "Total"))
        page = o.Browser.Post(page, eventTarget:="btnClearFilters")
        Assert.NotNull(Row(page, "tblledger", "Asha <Traders>"))
        Dim old = Open("LEDGER.aspx")
        Dim surat = old.Page.Box("Surat <West>")
        page = old.Browser.Post(old.Page, New Dictionary(Of String, String) From {{surat.Key, surat.Value}}, "btnokcity")
        ' Surat leaves only Asha, so the total equals her bill-view 720 and 1080.
        Assert.Equal("|Total|720.00|1080.00", Row(page, "tblledger", "Total"))
        ' Dev copies Bharat's company and group with a new city. btnRefresh, posted from the first
        ' page, then rebuilds the city boxes to include Agra.
        Sql("insert into accounts (companyno, accountname, groupid, city) select companyno, 'Dev', groupid, 'Agra' from accounts where field01 = @p0", bharat)
        Assert.Contains(">Agra</label>", o.Browser.Post(o.Page, button:="btnRefresh").Html)
    End Sub

    <Fact>
    Public Sub SavedColumnsShowOnTheList()
        Dim o = Open("NewLedger.aspx")
        ' Ticking box 0 with CITYNAME and saving makes the column stay on a fresh GET.
        o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"ctl00$ContentPlaceHolder1$chkcolumns$0", "CITYNAME"}}, "btnSaveColumns")
        Dim page = o.Browser.Get("NewLedger.aspx")
        Assert.Equal("|Party|CITYNAME|Opening|Closing", Row(page, "tblledger", "Party"))
        Assert.Equal("|Bharat|Pune|0.00|700.00", Row(page, "tblledger", "Bharat"))
    End Sub

    <Fact>
    Public Sub GroupLedgerListsReferencePartiesAndShowsTheirCombinedLedger()
        Dim o = Open("GroupLedger.aspx")
        ' Grouping by Refparty, D'Souza covers Asha and Bharat: count 2, opening 800 + 0, closing
        ' 1200 + 700 = 1900. Kiran covers only Chetan's 400 purchase, shown as -400.
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"drpgroupledger", "Refparty"}}, eventTarget:="drpgroupledger")
        Assert.Equal("D'Souza|2|800.00|1900.00", Row(page, "tblgroupledger", "D'Souza"))
        Assert.Equal("Kiran|1|0.00|-400.00", Row(page, "tblgroupledger", "Kiran"))
        Dim link = page.Link("D'Souza")
        page = o.Browser.Post(page, eventTarget:=link.Target, eventArgument:=link.Argument)
        Assert.Equal("D'Souza", page.Text("lblpartyname"))
        ' The combined ledger adds a party column. S2 is the last voucher of either party, so it
        ' brings the running balance to 1900 Dr.
        Assert.EndsWith("|Sales|S2|Bharat|700.00||1900.00 Dr", Row(page, "<h3>Ledger", "S2"))
        Assert.EndsWith("|Closing|||||1900.00 Dr", Row(page, "<h3>Ledger", "Closing"))
        ' The summary view drops the voucher rows but keeps the closing.
        page = o.Browser.Post(page, New Dictionary(Of String, String) From {{"chkviewsummary", "on"}}, eventTarget:="chkviewsummary")
        Assert.Null(Row(page, "<h3>Ledger", "S2"))
        Assert.EndsWith("|Closing|||||1900.00 Dr", Row(page, "<h3>Ledger", "Closing"))
        Dim pdf = o.Browser.Post(page, button:="btnpdf")
        Assert.StartsWith("%PDF", pdf.Html)
    End Sub

    <Fact>
    Public Sub GeneratePdfDownloadsTheTickedPartiesLedgersOrAsksForOne()
        Dim o = Open("NewLedger.aspx")
        ' Posting with no chkrow gives the message instead of a file.
        Dim page = o.Browser.Post(o.Page, button:="btnGeneratePdf")
        Assert.Equal("Please select at least one party.", page.Text("pnlMessage"))
        ' Landscape is checked through the page rotation entry in the PDF body.
        Dim pdf = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"chkrow", asha.ToString()}, {"drpOrientationPdf", "landscape"}}, "btnGeneratePdf")
        Assert.Equal("application/pdf", pdf.ContentType)
        Assert.Contains("/Rotate 90", pdf.Html)
        ' The Excel export is posted from the first page with no party ticked and still lists
        ' Asha, HTML-encoded.
        Dim excel = o.Browser.Post(o.Page, button:="btnExcel")
        Assert.Contains("Asha &lt;Traders&gt;", excel.Html)
    End Sub

    <Fact>
    Public Sub WhatsAppSendsTheTemplateWithTheLedgerAttached()
        ' The braces are filled per party: {Closing} with the bill-view 1080.00, and {ToDate} with
        ' the day before the next 1 April after yearFrom.
        Sql("insert into wtemplates (companyno, pagecode, name, message) values (@p0, 'AL', 'Ledger', 'Dear {PartyName}, closing {Closing} on {ToDate}.')", companyNo)
        Dim o = Open("LEDGER.aspx")
        ' Without drpmobile the preview is refused. With drpmobile 1, one message reaches
        ' wa_outbox with the ledger PDF named after the party.
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"chkrow", asha.ToString()}}, "btnPreview")
        Assert.Contains("Please select a mobile option.", page.Plain)
        page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"chkrow", asha.ToString()}, {"drpmobile", "1"}}, "btnwhatsapp")
        Assert.Contains("Sent 1 message(s).", page.Plain)
        Assert.Equal("Dear Asha <Traders>, closing 1080.00 on " & yearFrom.AddYears(1).AddDays(-1).ToString("dd/MM/yyyy") & ".",
                     CStr(Sql("select message from wa_outbox where companyno = @p0", companyNo)))
        Assert.Equal("Ledger Asha <Traders>.pdf", CStr(Sql("select attachment from wa_outbox where companyno = @p0", companyNo)))
    End Sub
End Class
