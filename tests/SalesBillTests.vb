' Tests the sales bill list and the bill ledger opened from it. Bills builds a new company with
' two bills in different areas, one with a freight expense line and one on the Retail price list,
' plus column settings. It returns the list filtered to January 2026, and Open then raises the
' bill's ledger postback. The bill key is kept in a field because Open needs it after Bills.
Imports Xunit

Public Class SalesBillTests
    Private companyNo As Integer
    Private bill As Integer

    ''' <summary>Bill S/101 (Soap 100 and a freight expense of 20) of a party in area North, and a Retail bill in area South.</summary>
    Private Function Bills() As (Browser As Browser, Page As Page)
        companyNo = NewCompany()
        Dim north = Party(companyNo, "Ravi Traders", "Surat", mobile:="9000000001")
        Dim south = Party(companyNo, "Mehta Stores", "Pune")
        Sql("update accounts set area = 'North' where field01 = @p0", north)
        Sql("update accounts set area = 'South' where field01 = @p0", south)
        bill = Sale(companyNo, north, #2026-01-10#, Item(companyNo, "Soap"), 100, "S/101")
        Sql("insert into voucher_items (voucherid, expensename, amount) values (@p0, 'Freight', 20)", bill)
        Dim retail = Sale(companyNo, south, #2026-01-12#, Item(companyNo, "Rice"), 300, "S/102")
        Sql("update vouchers set pricelist = 'Retail' where field01 = @p0", retail)
        ' Columns are shown by seq, giving Quantity, Product and Amount, with Rate hidden by show
        ' false.
        Sql("insert into salesbill_columns (companyno, col, caption, seq, width, show) values (@p0, 'item', 'Product', 2, 150, true), (@p0, 'qty', 'Quantity', 1, 60, true), " &
            "(@p0, 'amount', 'Amount', 3, 80, true), (@p0, 'rate', 'Rate', 4, 80, false)", companyNo)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Post(browser.Get("salesinvoice.aspx"), New Dictionary(Of String, String) From {{"txtfromdate", "01/01/2026"}, {"txttodate", "31/01/2026"}}, "btnrefresh")
        Return (browser, page)
    End Function

    Private Function Open(t As (Browser As Browser, Page As Page)) As Page
        ' Checks that the list really offers this postback, with its apostrophes HTML-encoded,
        ' before posting the same target and bill key.
        Assert.Contains("__doPostBack(&#39;" & t.Page.FullName("showledger") & "&#39;,&#39;" & bill & "&#39;)", t.Page.Html)
        Return t.Browser.Post(t.Page, eventTarget:="showledger", eventArgument:=bill.ToString())
    End Function

    <Fact>
    Public Sub AnOpenedBillShowsItsLinesInTheConfiguredColumns()
        Dim t = Bills()
        Dim page = Open(t)
        ' Header order and widths follow salesbill_columns, and the freight expense line is not
        ' shown among the bill lines.
        Assert.Contains("<tr><th width=""60"">Quantity</th><th width=""150"">Product</th><th width=""80"">Amount</th></tr>", page.Html)
        Assert.Equal("|2|Soap|100.00|", Row(page, "Soap"))
        Assert.DoesNotContain(">Freight<", page.Html)
        page = t.Browser.Post(page, button:="btnCloseLedger")
        ' Closing the ledger removes the bill lines from the page.
        Assert.Null(Row(page, "Soap"))
    End Sub

    <Fact>
    Public Sub PriceListAreaAndIncludeExpenseNarrowTheBills()
        Dim t = Bills()
        Assert.Equal("|10/01/2026|S/101|Ravi Traders|Surat|North|100.00|", Row(t.Page, "S/101"))
        Dim page = t.Browser.Post(t.Page, New Dictionary(Of String, String) From {{"chkinckexp", "on"}}, eventTarget:="chkinckexp")
        ' Including expenses adds the 20 freight: 100 + 20 = 120.
        Assert.EndsWith("|120.00|", Row(page, "S/101"))
        page = t.Browser.Post(page, New Dictionary(Of String, String) From {{"drppricelist", "Retail"}}, eventTarget:="drppricelist")
        Assert.Null(Row(page, "S/101"))
        Assert.NotNull(Row(page, "S/102"))
        ' The price list is posted empty again, so only the area filter narrows the list.
        page = t.Browser.Post(page, New Dictionary(Of String, String) From {{"drppricelist", ""}, {"drparea", "North"}}, eventTarget:="drparea")
        Assert.NotNull(Row(page, "S/101"))
        Assert.Null(Row(page, "S/102"))
    End Sub

    <Fact>
    Public Sub TheOpenBillGoesOutAsPdfExcelAndWhatsApp()
        Dim t = Bills()
        Dim page = Open(t)
        Assert.Equal("application/pdf", t.Browser.Post(page, button:="btnpdf").ContentType)
        Assert.Equal("|2|Soap|100.00|", Row(t.Browser.Post(page, button:="btnexcel"), "Soap"))
        page = t.Browser.Post(page, button:="btnPreview")
        Assert.Contains("Bill No: S/101<br/>Date: 10/01/2026<br/>Amount: 100.00", page.Html)
        page = t.Browser.Post(page, button:="btnwhatsapp")
        Assert.Contains("WhatsApp sent to 9000000001", page.Html)
        ' The slash in bill number S/101 becomes an underscore in the attachment name.
        Assert.Equal("SalesBill_S_101.pdf", CStr(Sql("select attachment from wa_outbox where companyno = @p0 and mobile = '9000000001' and message like '%S/101%'", companyNo)))
    End Sub
End Class
