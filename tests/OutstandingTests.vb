' Checks a newer and an older outstanding-analysis page against a company seeded with six debtors,
' whose bills and receipts fall on either side of fromDate. Open posts the from date in each
' page's own format, and Row reads one party's line from the tbloutstanding table. Tests then
' drive filters, popups and downloads, comparing dues, period sales and status text.
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

Public Class OutstandingTests
    ' From = 30 days ago. Asha: S1 1000 (10 days ago), 400 received: Dues + Buying. Bharat: S2 500 (400 days ago): Dues + Not Buying.
    ' Chetan: opening 300, no bill: Dues + No Pattern. Dinesh: S3 200 (400 days ago) paid: Clear + Not Buying.
    ' Esha: S4 700 (5 days ago) paid: Regular. Farhan: nothing: left out.
    Private ReadOnly companyNo As Integer = NewCompany()
    Private ReadOnly asha As Integer
    ''' <summary>
    ''' The tests expect dues to count bills of any age but period sales to start here. So Bharat's
    ''' 400-day-old S2 gives dues of 500 and sales of 0.
    ''' </summary>
    Private ReadOnly fromDate As Date = Today.AddDays(-30)

    Public Sub New()
        Dim debtors = Sql("insert into acgroups (companyno, field02, nature) values (@p0, 'Debtors', 'DEBTORS') returning field01", companyNo)
        asha = Party(debtors, "Asha <Traders>", "Surat", 0)
        Dim bharat = Party(debtors, "Bharat", "Pune", 0), dinesh = Party(debtors, "Dinesh", "Pune", 0), esha = Party(debtors, "Esha", "Pune", 0)
        Party(debtors, "Chetan", "Pune", 300)
        Party(debtors, "Farhan", "Pune", 0)
        Voucher("Sales", 10, "S1", asha, 1000)
        Voucher("Receipt", 3, "R1", asha, 400)
        Voucher("Sales", 400, "S2", bharat, 500)
        Voucher("Sales", 400, "S3", dinesh, 200)
        Voucher("Receipt", 390, "R3", dinesh, 200)
        Dim s4 = Voucher("Sales", 5, "S4", esha, 700)
        Voucher("Receipt", 2, "R4", esha, 700)
        Dim item = Sql("insert into items (companyno, itemname) values (@p0, 'Cotton Yarn') returning field01", companyNo)
        ' S1 gets one item line, 10 at 100, which the product popup shows.
        Sql("insert into voucher_items (voucherid, itemid, qty, rate, amount) values ((select field01 from vouchers where partyid = @p0 and field12 = 'S1'), @p1, 10, 100, 1000)", asha, item)
    End Sub

    Private Function Party(group As Object, name As String, city As String, opening As Decimal) As Integer
        Return CInt(Sql("insert into accounts (companyno, accountname, groupid, city, mobile1, opening) values (@p0, @p1, @p2, @p3, '9100000002', @p4) returning field01",
                        companyNo, name, group, city, opening))
    End Function

    Private Function Voucher(type As String, daysAgo As Integer, billNo As String, party As Integer, total As Decimal) As Integer
        Return CInt(Sql("insert into vouchers (companyno, field98, field02, field12, partyid, field06, billamt) values (@p0, @p1, @p2, @p3, @p4, @p5, @p5) returning field01",
                        companyNo, type, Today.AddDays(-daysAgo), billNo, party, total))
    End Function

    ''' <summary>The cells after the first of the report row whose first cell is name, joined by "|".</summary>
    Private Shared Function Row(page As Page, name As String) As String
        ' Only the tbloutstanding table is searched, across lines, but each row inside it must
        ' still fit on one line.
        Dim table = Regex.Match(page.Html, "<table id=""tbloutstanding"".*?</table>", RegexOptions.Singleline).Value
        For Each tr As Match In Regex.Matches(table, "<tr>(.*?)</tr>")
            Dim cells = Regex.Matches(tr.Groups(1).Value, "<t[dh][^>]*>(.*?)</t[dh]>").Select(Function(c) WebUtility.HtmlDecode(Regex.Replace(c.Groups(1).Value, "<[^>]+>", ""))).ToList()
            ' The first cell names the row and is dropped from the result, so each row needs at
            ' least one cell.
            If cells(0) = name Then Return String.Join("|", cells.Skip(1))
        Next
        Return Nothing
    End Function

    Private Function Open(url As String, dates As Dictionary(Of String, String)) As (Browser As Browser, Page As Page)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get(url)
        ' The newer page is submitted with btnShow. The older one posts back with txtfromdate as
        ' the event target, as a change of the date box would.
        Return (browser, browser.Post(page, dates, If(url.StartsWith("New"), "btnShow", Nothing), If(url.StartsWith("New"), "", "txtfromdate")))
    End Function

    Private Function OpenNew() As (Browser As Browser, Page As Page)
        ' The newer page takes the date as yyyy-MM-dd; the older one as dd/MM/yyyy.
        Return Open("NewOutstandingAnalysis.aspx", New Dictionary(Of String, String) From {{"txtFromDate", fromDate.ToString("yyyy-MM-dd")}})
    End Function

    Private Function OpenOld() As (Browser As Browser, Page As Page)
        Return Open("Outstandinganalysis.aspx", New Dictionary(Of String, String) From {{"txtfromdate", fromDate.ToString("dd/MM/yyyy")}})
    End Function

    <Fact>
    Public Sub EachPartyGetsItsBuyingStatusAndTheStatusAndDuesNarrowIt()
        Dim o = OpenNew()
        ' For Asha, dues are 1000 - 400 = 600, and sales are 1000 from one bill in the period, the
        ' last one 10 days ago.
        Assert.Equal("Surat|9100000002|600.00|1000.00|1|" & Today.AddDays(-10).ToString("dd/MM/yyyy") & "|Dues + Buying", Row(o.Page, "Asha <Traders>"))
        Assert.EndsWith("|500.00|0.00|0|" & Today.AddDays(-400).ToString("dd/MM/yyyy") & "|Dues + Not Buying", Row(o.Page, "Bharat"))
        ' Chetan's 300 is only an opening, so no bill date is shown.
        Assert.EndsWith("|300.00|0.00|0||Dues + No Pattern", Row(o.Page, "Chetan"))
        Assert.EndsWith("|Clear + Not Buying", Row(o.Page, "Dinesh"))
        Assert.EndsWith("|0.00|700.00|1|" & Today.AddDays(-5).ToString("dd/MM/yyyy") & "|Regular", Row(o.Page, "Esha"))
        ' Farhan has no opening and no vouchers, so he gets no row.
        Assert.Null(Row(o.Page, "Farhan"))
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"drpStatus", "Dues + Not Buying"}}, eventTarget:="drpStatus")
        Assert.NotNull(Row(page, "Bharat"))
        Assert.Null(Row(page, "Asha <Traders>"))
        ' With only dues kept, Asha 600 + Bharat 500 + Chetan 300 = 1400. Sales of 1000 and the
        ' count of 1 come from Asha alone, since Esha has no dues.
        page = o.Browser.Post(page, New Dictionary(Of String, String) From {{"drpStatus", ""}, {"chkOnlyDues", "on"}}, eventTarget:="chkOnlyDues")
        Assert.Equal("||1400.00|1000.00|1||", Row(page, "Total"))
    End Sub

    <Fact>
    Public Sub FilterOkNarrowsTheReportAndClearFiltersShowsAll()
        Dim o = OpenNew()
        ' The Ok button's posted name is read from the page by matching its value.
        Dim ok = Regex.Match(o.Page.Html, "<input type=""submit"" name=""([^""]+)"" value=""Ok""").Groups(1).Value
        Dim surat = o.Page.Box("Surat")
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{surat.Key, surat.Value}}, ok)
        Assert.NotNull(Row(page, "Asha <Traders>"))
        Assert.Null(Row(page, "Bharat"))
        page = o.Browser.Post(page, eventTarget:="btnClearFilters")
        Assert.NotNull(Row(page, "Bharat"))
    End Sub

    <Fact>
    Public Sub APartysRowOpensItsBillsAndPurchases()
        Dim o = OpenNew()
        ' eventArgument carries Asha's field01 to the popup postback.
        Dim page = o.Browser.Post(o.Page, eventTarget:="ltPopup", eventArgument:=asha.ToString())
        Dim popup = Regex.Match(page.Html, "<h4>Pending Bills</h4>.*?<h4>Purchases</h4>(.*?)</table>", RegexOptions.Singleline)
        Assert.Contains("<td>S1</td><td>" & Today.AddDays(-10).ToString("dd/MM/yyyy") & "</td><td>10</td><td align=""right"">1000.00</td><td align=""right"">600.00</td>", popup.Value)
        ' Group 1 holds only the Purchases table, where S1 shows with its 1000 amount.
        Assert.Contains("<td>S1</td><td align=""right"">1000.00</td>", popup.Groups(1).Value)
        ' The popup heading shows the name HTML-encoded.
        Assert.Contains("Asha &lt;Traders&gt;</span>", page.Html)
    End Sub

    <Fact>
    Public Sub ExcelDownloadsTheAnalysisAndTheOldPagesReport()
        Dim n = OpenNew()
        Dim excel = n.Browser.Post(n.Page, button:="btnExcel")
        Assert.Equal("application/vnd.ms-excel", excel.ContentType)
        Assert.Contains("<td>Asha &lt;Traders&gt;</td>", excel.Html)
        Dim o = OpenOld()
        Assert.Contains("<td>Asha &lt;Traders&gt;</td>", o.Browser.Post(o.Page, button:="btnexcel").Html)
        ' Both posts reuse the first page, so the PDF comes from the report as first shown.
        Assert.StartsWith("%PDF", o.Browser.Post(o.Page, button:="btnpdf").Html)
    End Sub

    <Fact>
    Public Sub OldPageListsThePeriodsPendingBillsWithTheChosenColumns()
        Dim o = OpenOld()
        ' Only S1 is expected, with 1000 billed, 400 received and 600 pending. Bharat's S2 is
        ' older than the period, and Esha's S4 was fully received.
        Assert.Equal("1000.00|400.00|600.00|Ledger|Products", Row(o.Page, "Asha <Traders>"))
        Assert.Null(Row(o.Page, "Bharat"))
        Assert.Null(Row(o.Page, "Esha"))
        ' Boxes 0, 2 and 3 carry the chosen columns, which then come before the fixed ones.
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"ctl00$ContentPlaceHolder1$chkcolomnlist$0", "CITYNAME"}, {"ctl00$ContentPlaceHolder1$chkcolomnlist$2", "OPENING"},
                                                                               {"ctl00$ContentPlaceHolder1$chkcolomnlist$3", "CLOSING"}}, "btnokcol")
        Assert.Equal("CITYNAME|OPENING|CLOSING|Bill Amount|Received|Pending||", Row(page, "Party"))
        ' Asha's opening is 0 and her closing 600, in front of her 1000 bill.
        Assert.StartsWith("Surat|0.00|600.00|1000.00", Row(page, "Asha <Traders>"))
    End Sub

    <Fact>
    Public Sub OldPagesLedgerAndProductPopupsOpenFromTheRowAndClose()
        Dim o = OpenOld()
        Dim page = o.Browser.Post(o.Page, eventTarget:="ledgerData", eventArgument:=asha.ToString())
        Assert.Equal("Asha <Traders>", page.Text("lblpartyname"))
        Assert.Contains("<td>Sales</td><td>S1</td>", page.Html)
        ' Opening the product popup leaves the ledger rows on the page; btnCloseLedger then
        ' removes both.
        page = o.Browser.Post(page, eventTarget:="ltproduct", eventArgument:=asha.ToString())
        Assert.Equal("Products: Asha <Traders>", page.Text("popupTitle"))
        Assert.Contains("<td>Cotton Yarn</td><td align=""right"">10</td><td align=""right"">1000.00</td>", page.Html)
        Assert.Contains("<td>Sales</td><td>S1</td>", page.Html)
        page = o.Browser.Post(page, button:="btnCloseLedger")
        Assert.DoesNotContain("Cotton Yarn", page.Html)
        Assert.DoesNotContain("<td>Sales</td><td>S1</td>", page.Html)
    End Sub
End Class
