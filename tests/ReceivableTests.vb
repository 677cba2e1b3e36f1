' Tests the receivable and payable reports on one fixed ledger built in the constructor: two
' debtors, one supplier and six vouchers, with freight split from the bill amount. Open loads a
' report page for that company, and Format switches its report format by a postback. Row reads a
' receivable table row by its party or bill cell. Most tests change one control, post back and
' compare the row figures with the amounts worked out in the class comment.
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

Public Class ReceivableTests
    ' Asha owes: opening 500, S1 1000 (900 + 100 freight, 100 days old), S2 2000 (10 days), less a receipt of
    ' 1200 (1100 + 100 freight): FIFO leaves 300 of S1 and all of S2. Bharat: S3 700 (600 + 100 freight, 40 days).
    ' Chetan (supplier): P1 5000 less a payment of 1500. Credit days 30.
    Private ReadOnly companyNo As Integer = NewCompany()
    Private ReadOnly asha As Integer

    ''' <summary>
    ''' xUnit runs the constructor before each test, so each test gets a new company with this same
    ''' ledger.
    ''' </summary>
    Public Sub New()
        Dim debtors = Sql("insert into acgroups (companyno, field02, nature) values (@p0, 'Debtors', 'DEBTORS') returning field01", companyNo)
        Dim creditors = Sql("insert into acgroups (companyno, field02, nature) values (@p0, 'Creditors', 'CREDITORS') returning field01", companyNo)
        asha = Party(debtors, "Asha <Traders>", "Surat", 500)
        Dim bharat = Party(debtors, "Bharat Stores", "Pune", 0)
        Dim chetan = Party(creditors, "Chetan Mills", "Surat", 0)
        Voucher("Sales", 100, "S1", asha, 1000, 100)
        Voucher("Sales", 10, "S2", asha, 2000, 0)
        Voucher("Receipt", 5, "R1", asha, 1200, 100)
        Voucher("Sales", 40, "S3", bharat, 700, 100)
        Voucher("Purchase", 20, "P1", chetan, 5000, 0)
        Voucher("Payment", 3, "PY1", chetan, 1500, 0)
    End Sub

    ''' <summary>
    ''' Every party gets the same mobile and 30 credit days, which the overdue, preview and send
    ''' tests rely on.
    ''' </summary>
    Private Function Party(group As Object, name As String, city As String, opening As Decimal) As Integer
        Return CInt(Sql("insert into accounts (companyno, accountname, groupid, city, mobile1, creditdays, opening) values (@p0, @p1, @p2, @p3, '9100000001', 30, @p4) returning field01",
                        companyNo, name, group, city, opening))
    End Function

    Private Sub Voucher(type As String, daysAgo As Integer, billNo As String, party As Integer, total As Decimal, freight As Decimal)
        ' billamt is the total less freight, so S1's 1000 with 100 freight is stored as a 900 bill
        ' and 100 freight.
        Sql("insert into vouchers (companyno, field98, field02, field12, partyid, field06, billamt, freightamt) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
            companyNo, type, Today.AddDays(-daysAgo), billNo, party, total, total - freight, freight)
    End Sub

    ''' <summary>The cells after the first two (checkbox, party / bill no) of the report row named so, joined by "|".</summary>
    Private Shared Function Row(page As Page, name As String) As String
        ' Singleline lets the table match span lines, but rows are matched without it, so each row
        ' must sit on one line. Cell text is stripped of tags and HTML-decoded, so names compare
        ' as plain text.
        Dim table = Regex.Match(page.Html, "<table id=""tblreceivable"".*?</table>", RegexOptions.Singleline).Value
        For Each tr As Match In Regex.Matches(table, "<tr>(.*?)</tr>")
            Dim cells = Regex.Matches(tr.Groups(1).Value, "<t[dh][^>]*>(.*?)</t[dh]>").Select(Function(c) WebUtility.HtmlDecode(Regex.Replace(c.Groups(1).Value, "<[^>]+>", ""))).ToList()
            If cells(1) = name Then Return String.Join("|", cells.Skip(2))
        Next
        Return Nothing
    End Function

    Private Function Open(Optional url As String = "RECEIVABLE.aspx") As (Browser As Browser, Page As Page)
        Dim browser = OpenCompany(companyNo)
        Return (browser, browser.Get(url))
    End Function

    Private Shared Function Format(b As Browser, page As Page, value As String) As Page
        Return b.Post(page, New Dictionary(Of String, String) From {{"drprecformatename", value}}, eventTarget:="drprecformatename")
    End Function

    <Fact>
    Public Sub DefaultShowsWhatEachPartyOwesAndTheFreightTickTakesFreightOut()
        Dim o = Open()
        Assert.Equal("Bill Amount|Freight Amount|Total", Row(o.Page, "Party"))
        ' Asha owes 500 + 1000 + 2000 - 1200 = 2300. Her 100 freight on S1 is cancelled by the 100
        ' freight in the receipt, leaving 0.
        Assert.Equal("2300.00|0.00|2300.00", Row(o.Page, "Asha <Traders>"))
        Assert.Equal("600.00|100.00|700.00", Row(o.Page, "Bharat Stores"))
        Assert.Equal("2900.00|100.00|3000.00", Row(o.Page, "Total"))
        Assert.Null(Row(o.Page, "Chetan Mills"))
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"chkfreight", Nothing}}, eventTarget:="chkfreight")
        ' After the chkfreight postback freight drops out, and Bharat's bill amount and total are
        ' both 600.
        Assert.Equal("600.00|600.00", Row(page, "Bharat Stores"))
    End Sub

    <Fact>
    Public Sub PayableShowsWhatTheCompanyOwesItsSuppliers()
        Dim o = Open("Payable.aspx")
        Assert.Equal("3500.00|0.00|3500.00", Row(o.Page, "Chetan Mills"))
        Assert.Null(Row(o.Page, "Asha <Traders>"))
    End Sub

    <Fact>
    Public Sub FifoKnocksTheReceiptOffTheOldestBillsFirst()
        Dim o = Open()
        Dim page = Format(o.Browser, o.Page, "fifodemo")
        ' The 1200 receipt first clears the 500 opening, so only 700 is set against the 3000 of
        ' bills, leaving 2300. No opening row remains.
        Assert.Equal("||3000.00|700.00|2300.00", Row(page, "Asha <Traders>"))
        Assert.Null(Row(page, "Opening"))
        ' S1 is dated 100 days back, with 1000 billed, 700 adjusted and 300 left; the newer S2
        ' gets nothing.
        Assert.Equal(Today.AddDays(-100).ToString("dd/MM/yyyy") & "|100|1000.00|700.00|300.00", Row(page, "S1"))
        Assert.EndsWith("|10|2000.00|0.00|2000.00", Row(page, "S2"))
    End Sub

    <Fact>
    Public Sub DayWiseBucketsFollowTheSavedRangesAndBadRangesAreRefused()
        Dim o = Open()
        Dim page = Format(o.Browser, o.Page, "agewises")
        Assert.Equal("0-30|31-60|61-90|91-120|Above 120|Total", Row(page, "Party"))
        ' The default ranges put S2 (10 days) in 0-30 and S1's remaining 300 (100 days) in 91-120.
        ' Bharat's S3, at 40 days, goes to 31-60.
        Assert.Equal("2000.00|0.00|0.00|300.00|0.00|2300.00", Row(page, "Asha <Traders>"))
        Assert.Equal("0.00|700.00|0.00|0.00|0.00|700.00", Row(page, "Bharat Stores"))
        ' The new limits 15, 45, 75 and 95 move S1, at 100 days, into the last bucket, and the
        ' limits are written to the company row.
        page = o.Browser.Post(page, New Dictionary(Of String, String) From {{"TXTRange1", "15"}, {"TXTRange2", "45"}, {"TXTRange3", "75"}, {"TXTRange4", "95"}}, "btnrangeok")
        Assert.Equal("2000.00|0.00|0.00|0.00|300.00|2300.00", Row(page, "Asha <Traders>"))
        Assert.Equal(95, CInt(Sql("select range4 from company where field01 = @p0", companyNo)))
        page = Format(o.Browser, page, "agewise")
        Assert.Equal("||2000.00|0.00|0.00|0.00|300.00|2300.00", Row(page, "Asha <Traders>"))
        Assert.EndsWith("|100|0.00|0.00|0.00|0.00|300.00|300.00", Row(page, "S1"))
        ' A second limit of 10, below the first of 15, raises an alert, and range2 keeps 45.
        page = o.Browser.Post(page, New Dictionary(Of String, String) From {{"TXTRange2", "10"}}, "btnrangeok")
        Assert.Contains("alert(", page.Html)
        Assert.Equal(45, CInt(Sql("select range2 from company where field01 = @p0", companyNo)))
    End Sub

    <Fact>
    Public Sub CityOkNarrowsTheReportToTheTickedCities()
        Dim o = Open()
        Dim pune = o.Page.Box("Pune")
        ' Box gives the posted name and value of the Pune city checkbox, so only Bharat's 700 is
        ' left in the total.
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{pune.Key, pune.Value}}, "btnokcity")
        Assert.NotNull(Row(page, "Bharat Stores"))
        Assert.Null(Row(page, "Asha <Traders>"))
        Assert.Equal("600.00|100.00|700.00", Row(page, "Total"))
    End Sub

    <Fact>
    Public Sub ColumnOkAddsTheTickedColumns()
        Dim o = Open()
        ' The column check list is posted under its full server name with the column as its value,
        ' and the new column goes before the amounts.
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"ctl00$ContentPlaceHolder1$chkcol$0", "CityName"}}, "btnokcol")
        Assert.Equal("CityName|Bill Amount|Freight Amount|Total", Row(page, "Party"))
        Assert.Equal("Pune|600.00|100.00|700.00", Row(page, "Bharat Stores"))
    End Sub

    <Fact>
    Public Sub OverDueShowsOnlyBillsPastTheirDueDays()
        Dim o = Open()
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"chkoverdue", "on"}}, eventTarget:="chkoverdue")
        ' With 30 credit days, only S1's 300 of Asha's debt is overdue because S2 at 10 days is
        ' not. Bharat's 40-day S3 stays whole.
        Assert.Equal("300.00|0.00|300.00", Row(page, "Asha <Traders>"))
        Assert.Equal("700.00", Row(page, "Bharat Stores").Split("|").Last())
    End Sub

    <Fact>
    Public Sub ExcelAndPdfDownloadTheReport()
        Dim o = Open()
        Dim excel = o.Browser.Post(o.Page, button:="btnexcel")
        Assert.Equal("application/vnd.ms-excel", excel.ContentType)
        Assert.Contains("Asha &lt;Traders&gt;", excel.Html)
        Assert.DoesNotContain("chkrow", excel.Html)
        Dim pdf = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"drppageoriantation", "landscape"}}, "btnpdf")
        Assert.Equal("application/pdf", pdf.ContentType)
        Assert.StartsWith("%PDF", pdf.Html)
        Assert.Contains("/Rotate 90", pdf.Html)
    End Sub

    <Fact>
    Public Sub PreviewFillsTheTemplateForTheTickedPartiesAndAsksForWhatIsMissing()
        Sql("insert into wtemplates (companyno, pagecode, name, message) values (@p0, 'RD', 'Due', 'Dear {PartyName}, {Amount} is due on {Date}.')", companyNo)
        Dim o = Open()
        ' Preview needs both a ticked party and a mobile option, and each missing one gives its
        ' own message.
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"drpmobile", "1"}}, "btnPreview")
        Assert.Contains("Please select at least one party.", page.Plain)
        page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"chkrow", asha.ToString()}}, "btnPreview")
        Assert.Contains("Please select a mobile option.", page.Plain)
        page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"chkrow", asha.ToString()}, {"drpmobile", "1"}}, "btnPreview")
        ' The RD template is filled with the party name, her 2300.00 balance and today's date.
        Assert.Contains("Dear Asha <Traders>, 2300.00 is due on " & Today.ToString("dd/MM/yyyy") & ".", page.Plain)
        Assert.Contains("9100000001", page.Plain)
    End Sub

    <Fact>
    Public Sub SendGoesOutWithTheLedgerAttached()
        Sql("insert into wtemplates (companyno, pagecode, name, message) values (@p0, 'RD', 'Due', 'Dear {PartyName}, {Amount} is due.')", companyNo)
        Dim o = Open()
        ' chkrow carries the account key. With chkledger on, the outbox row gets a ledger PDF
        ' named after the party.
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"chkrow", asha.ToString()}, {"drpmobile", "1"}, {"chkledger", "on"}}, "btnwhatsapp")
        Assert.Contains("Sent 1 message(s).", page.Plain)
        Assert.Equal("Dear Asha <Traders>, 2300.00 is due.", CStr(Sql("select message from wa_outbox where companyno = @p0 and mobile = '9100000001'", companyNo)))
        Assert.Equal("Ledger Asha <Traders>.pdf", CStr(Sql("select attachment from wa_outbox where companyno = @p0", companyNo)))
    End Sub
End Class
