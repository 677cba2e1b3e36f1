' Checks dashboard figures computed from seeded parties and vouchers: receivable and payable cards
' split into bill and freight, month totals, age-wise buckets, due promises and the WhatsApp send
' from the age-wise table. Party makes a group of the given nature plus an account whose opening
' is split into bill and freight. Voucher dates a voucher some days back with its bill and freight
' parts. Books gives a company whose year starts 400 days ago, so every seeded date counts. Sends
' are checked through the wa_outbox rows they leave.
Imports System.Text.RegularExpressions
Imports Xunit

Public Class DashboardTests
    ''' <summary>
    ''' Each party gets its own group with nature as both name and nature; opfreight = opening −
    ''' opbill, so opening 100 with opbill 80 leaves 20 of freight.
    ''' </summary>
    Private Shared Function Party(companyNo As Integer, nature As String, name As String, Optional opening As Decimal = 0, Optional opbill As Decimal = 0, Optional mobile As String = Nothing) As Integer
        Dim groupId = Sql("insert into acgroups (companyno, field02, nature) values (@p0, @p1, @p1) returning field01", companyNo, nature)
        Return CInt(Sql("insert into accounts (companyno, accountname, groupid, city, opening, opbill, opfreight, mobile1) values (@p0, @p1, @p2, 'Surat', @p3, @p4, @p3 - @p4, @p5) returning field01",
                        companyNo, name, groupId, opening, opbill, mobile))
    End Function

    ''' <summary>
    ''' The total goes in field06 and splits as billamt = total − freight and freightamt = freight:
    ''' 1000 with 100 freight stores a 900 bill part.
    ''' </summary>
    Private Shared Sub Voucher(companyNo As Integer, partyId As Integer, type As String, daysAgo As Integer, total As Decimal, Optional freight As Decimal = 0)
        Sql("insert into vouchers (companyno, field98, field02, partyid, field06, billamt, freightamt) values (@p0, @p1, @p2, @p3, @p4, @p4 - @p5, @p5)",
            companyNo, type, Today.AddDays(-daysAgo), partyId, total, freight)
    End Sub

    ''' <summary>A company whose year began 400 days ago, so every bill below falls in it.</summary>
    Private Shared Function Books() As Integer
        Dim companyNo = NewCompany()
        Sql("update years set field02 = @p1 where companyno = @p0", companyNo, Today.AddDays(-400))
        Return companyNo
    End Function

    <Fact>
    Public Sub CardsShowReceivableAndPayableWithBillAndFreightAndTheMonthFigures()
        Dim companyNo = Books()
        Dim customer = Party(companyNo, "DEBTORS", "Customer", 100, 80)
        Voucher(companyNo, customer, "Sales", 0, 1000, 100)
        Voucher(companyNo, customer, "Receipt", 0, 300)
        Dim supplier = Party(companyNo, "CREDITORS", "Supplier")
        Voucher(companyNo, supplier, "Purchase", 0, 500, 50)
        Voucher(companyNo, supplier, "Payment", 0, 200)
        Dim page = OpenCompany(companyNo).Get("Dashboard.aspx")
        ' Receivable: opening 100 (80 bill, 20 freight) + sale 1000 (900 + 100) − receipt 300 =
        ' 800, with the receipt taken off the bill part: 80 + 900 − 300 = 680, and freight 20 +
        ' 100 = 120. Payable: 500 − 200 = 300, bill 450 − 200 = 250, freight 50.
        Assert.Equal({"800.00", "680.00", "120.00"}, {page.Text("lbltotalreceivable"), page.Text("lblbillreceivable"), page.Text("lblfrieghtreceivable")})
        Assert.Equal({"300.00", "250.00", "50.00"}, {page.Text("lbltotalpayable"), page.Text("lblbillpayable"), page.Text("lblfrieghtpayable")})
        ' The bill-only card is absent while the company has freight.
        Assert.Null(page.Text("lblototal"))
        ' The month row shows this month's sales and receipts under an invariant-culture month
        ' label.
        Assert.Matches(Today.ToString("MMM yyyy", Globalization.CultureInfo.InvariantCulture) & "\s+1000.00\s+300.00", page.Plain)
    End Sub

    <Fact>
    Public Sub ACompanyWithoutFreightShowsTheBillOnlyCardsOnBothDashboards()
        Dim companyNo = Books()
        ' With hasfreight off, both dashboards show the bill-only totals and drop the split cards.
        Sql("update company set hasfreight = false where field01 = @p0", companyNo)
        Voucher(companyNo, Party(companyNo, "DEBTORS", "Customer"), "Sales", 0, 700)
        Voucher(companyNo, Party(companyNo, "CREDITORS", "Supplier"), "Purchase", 0, 400)
        Dim browser = OpenCompany(companyNo)
        For Each url In {"Dashboard.aspx", "oldDashboard.aspx"}
            Dim page = browser.Get(url)
            Assert.Equal("700.00", page.Text("lblototal"))
            Assert.Equal("400.00", page.Text("lblonlybpay"))
            Assert.Null(page.Text("lblbillreceivable"))
            Assert.Null(page.Text("lbltotalpayable"))
        Next
    End Sub

    <Fact>
    Public Sub AgeWiseSetsWhatIsOwedAgainstTheLatestBills()
        Dim companyNo = Books()
        Dim customer = Party(companyNo, "DEBTORS", "Customer")
        Voucher(companyNo, customer, "Sales", 45, 250)
        Voucher(companyNo, customer, "Sales", 5, 100)
        Voucher(companyNo, customer, "Receipt", 2, 50)
        Voucher(companyNo, Party(companyNo, "CREDITORS", "Supplier"), "Purchase", 100, 80)
        Dim page = OpenCompany(companyNo).Get("Dashboard.aspx")
        ' Singleline lets .*? cross lines, and the lazy match stops at the first </table> after
        ' the heading, so only that table is searched.
        Dim receivable = Regex.Match(page.Html, "Age Wise Receivable.*?</table>", RegexOptions.Singleline).Value
        ' 300 is owed (250 + 100 − 50) and is set against the newest bills first: the 5-day bill
        ' of 100 fills 0-30, the remaining 200 goes to the 45-day bill in 31-60, and 61-90 stays
        ' zero.
        Assert.Matches(">0-30<.*?>100.00<.*?>31-60<.*?>200.00<.*?>61-90<.*?>0.00<", receivable)
        Assert.Matches(">91-120<.*?>80.00<", Regex.Match(page.Html, "Age Wise Payable.*?</table>", RegexOptions.Singleline).Value)
    End Sub

    <Fact>
    Public Sub ThePromisePanelShowsPromisesThatAreDue()
        Dim companyNo = Books()
        Dim customer = Party(companyNo, "DEBTORS", "Shah <& Co>")
        ' The first call's reminder is today, so it is listed; the second's is three days away and
        ' its 999 must not appear. The <, & and > in the name check that the cells are
        ' HTML-encoded.
        Sql("insert into calls (companyno, partyid, calldate, reminderdate, promisebill, promisefreight) values (@p0, @p1, @p2, @p2, 500, 25)", companyNo, customer, Today)
        Sql("insert into calls (companyno, partyid, calldate, reminderdate, promisebill) values (@p0, @p1, @p2, @p3, 999)", companyNo, customer, Today, Today.AddDays(3))
        Dim page = OpenCompany(companyNo).Get("Dashboard.aspx")
        Assert.Contains("<td>Shah &lt;&amp; Co&gt;</td><td>500.00</td><td>25.00</td><td>" & Today.ToString("dd/MM/yyyy") & "</td>", page.Html)
        Assert.DoesNotContain("999.00", page.Html)
    End Sub

    <Fact>
    Public Sub WhatsAppPreviewsAndSendsToTheTickedRowsPartiesWithTheLedger()
        Dim companyNo = Books()
        Sql("insert into wtemplates (companyno, pagecode, name, message) values (@p0, 'RA', 'Due', 'Dear {PartyName}, {Amount} is due ({Days} days).')", companyNo)
        Voucher(companyNo, Party(companyNo, "DEBTORS", "Mehta", mobile:="9800000001"), "Sales", 10, 150)
        Dim item = Sql("insert into items (companyno, itemname) values (@p0, 'Blue Widget') returning field01", companyNo)
        ' Hangs an item line on the company's newest voucher, the 150 sale just made, so the
        ' ledger has an item to print.
        Sql("insert into voucher_items (voucherid, itemid, qty, rate, amount) select max(field01), @p1, 3, 50, 150 from vouchers where companyno = @p0", companyNo, item)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("Dashboard.aspx")
        ' agerow R0 ticks the first age-wise row; {Days} is filled with the bucket label, 0-30 for
        ' a bill ten days old.
        Dim preview = browser.Post(page, New Dictionary(Of String, String) From {{"agerow", "R0"}}, "btnPreview")
        Assert.Contains("Dear Mehta, 150.00 is due (0-30 days).", preview.Plain)
        Dim sent = browser.Post(page, New Dictionary(Of String, String) From {{"agerow", "R0"}, {"chkledger", "on"}, {"chkpdetail", "on"}, {"drppageoriantation", "landscape"}}, "btnwhatsapp")
        Assert.Contains("1 message(s) sent.", sent.Plain)
        ' The SQL joins mobile, message and attachment name with |; chkledger adds the "<party>
        ' Ledger.pdf" attachment, and with chkpdetail the stored PDF's text includes the item
        ' name.
        Assert.Equal("9800000001|Dear Mehta, 150.00 is due (0-30 days).|Mehta Ledger.pdf",
                     CStr(Sql("select mobile || '|' || message || '|' || attachment from wa_outbox where companyno = @p0", companyNo)))
        Assert.Contains("Blue Widget", PdfText(CType(Sql("select attachmentdata from wa_outbox where companyno = @p0", companyNo), Byte())))
    End Sub

    <Fact>
    Public Sub NothingTickedOrNoMobileOptionSendsNothing()
        Dim companyNo = Books()
        Sql("insert into wtemplates (companyno, pagecode, name, message) values (@p0, 'RA', 'Due', 'Pay {Amount}')", companyNo)
        Voucher(companyNo, Party(companyNo, "DEBTORS", "Mehta", mobile:="9800000001"), "Sales", 10, 150)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("Dashboard.aspx")
        ' With no row ticked, or with an empty mobile option, the send is refused; count(*) comes
        ' back as a 64-bit number, hence 0L.
        Assert.Contains("Please tick at least one row.", browser.Post(page, button:="btnwhatsapp").Plain)
        Assert.Contains("Please select a mobile option.", browser.Post(page, New Dictionary(Of String, String) From {{"agerow", "R0"}, {"drpmobile", ""}}, "btnwhatsapp").Plain)
        Assert.Equal(0L, Sql("select count(*) from wa_outbox where companyno = @p0", companyNo))
    End Sub
End Class
