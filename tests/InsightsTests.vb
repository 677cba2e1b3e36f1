' Tests the payment behaviour, salesman efficiency, credit risk, party growth and cross-sell
' reports, plus the shared party filter, refresh and Excel download, on a fresh company per test.
' Party inserts a debtor with optional city, credit limit, salesman and opening balance. Voucher
' inserts a dated voucher whose bill amount equals its total. Each test seeds rows, opens the
' report with Show, checks cells from Rows, then posts dropdowns, filters or buttons on the
' returned page; WhatsApp sends are checked in wa_outbox.
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

Public Class InsightsTests
    Private ReadOnly companyNo As Integer = NewCompany()
    Private ReadOnly debtors As Integer = CInt(Sql("insert into acgroups (companyno, field02, nature) values (@p0, 'Debtors', 'DEBTORS') returning field01", companyNo))

    Private Function Party(name As String, Optional city As String = "Pune", Optional creditLimit As Decimal = 0, Optional salesman As String = Nothing,
                           Optional opening As Decimal = 0) As Integer
        Return CInt(Sql("insert into accounts (companyno, accountname, groupid, city, creditlimit, salesman, opening, mobile1) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, '9800000001') returning field01",
                        companyNo, name, debtors, city, creditLimit, salesman, opening))
    End Function

    Private Function Voucher(partyId As Integer, type As String, daysAgo As Integer, amount As Decimal) As Integer
        Return CInt(Sql("insert into vouchers (companyno, field98, field02, partyid, field06, billamt) values (@p0, @p1, @p2, @p3, @p4, @p4) returning field01",
                        companyNo, type, Today.AddDays(-daysAgo), partyId, amount))
    End Function

    Private Shared Function Day(daysAgo As Integer) As String
        ' The date boxes on these pages take yyyy-MM-dd.
        Return Today.AddDays(-daysAgo).ToString("yyyy-MM-dd")
    End Function

    <Fact>
    Public Sub PaymentBehaviourGradesTheAverageDaysToPayAgainstTheCreditDays()
        Dim inTime = Party(Unique("OnTime")), late = Party(Unique("Late")), never = Party(Unique("Never"))
        Voucher(inTime, "Sales", 100, 500) : Voucher(inTime, "Receipt", 70, 500)
        Voucher(late, "Sales", 100, 500) : Voucher(late, "Receipt", 69, 300) : Voucher(late, "Receipt", 69, 200)
        Voucher(never, "Sales", 100, 500)
        Dim shown = Show(companyNo, "PaymentBehaviour.aspx", New Dictionary(Of String, String) From {{"txtFromDate", Day(120)}, {"txtToDate", Day(0)}})
        Dim report = Rows(shown.Page)
        ' Sold 100 days ago and paid 70 days ago gives 30 days against 30 credit days, grade A.
        ' Two receipts 69 days ago give 31 days, grade B. The unpaid party is graded D.
        Assert.Equal({"30.0", "30", "A"}, report.Values.First(Function(r) r(0).StartsWith("OnTime")).Skip(5))
        Assert.Equal({"31.0", "30", "B"}, report.Values.First(Function(r) r(0).StartsWith("Late")).Skip(5))
        Assert.Equal("D", report.Values.First(Function(r) r(0).StartsWith("Never"))(7))
        ' Changing drpGrade posts back and leaves only B rows.
        Dim narrowed = shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{"drpGrade", "B"}}, eventTarget:="drpGrade")
        Assert.Equal({"B"}, Rows(narrowed).Values.Select(Function(r) r(7)))
    End Sub

    <Fact>
    Public Sub CollectionEfficiencySetsTheCollectionsAgainstTheDuesAtTheStartBySalesman()
        Dim a = Party(Unique("A"), salesman:="Ravi", opening:=1000)
        Dim b = Party(Unique("B"), salesman:="Ravi")
        ' Due at the start, 30 days ago: the first party's 1000 opening plus the second's 600 sale
        ' less 100 received, 1500. Collected in the period: 250 + 250 = 500, 33.33%. The other
        ' salesman's 500 opening with nothing collected gives 0%, and the total is 500 of 2000,
        ' 25%.
        Voucher(b, "Sales", 40, 600) : Voucher(b, "Receipt", 35, 100) : Voucher(b, "Receipt", 10, 250)
        Voucher(a, "Receipt", 5, 250)
        Party(Unique("C"), salesman:="Mohan", opening:=500)
        Dim report = Rows(Show(companyNo, "SalesmanEfficiency.aspx", New Dictionary(Of String, String) From {{"txtFromDate", Day(30)}, {"txtToDate", Day(0)}}).Page)
        Assert.Equal({"Ravi", "2", "1,500.00", "500.00", "33.33%"}, report("Ravi"))
        Assert.Equal({"Mohan", "1", "500.00", "0.00", "0.00%"}, report("Mohan"))
        Assert.Equal({"Total", "3", "2,000.00", "500.00", "25.00%"}, report("Total"))
    End Sub

    <Fact>
    Public Sub CreditRiskRatesBuyingPartiesOverTheLimitOrOverdue()
        Dim high = Party(Unique("High"), creditLimit:=1000)
        ' High owes 1300 against a 1000 limit, with 800 over 60 days old. Medium owes 600 against
        ' 500, and its 60-day sale is not yet overdue. Quiet has no limit and one sale 90 days
        ' ago.
        Voucher(high, "Sales", 61, 800) : Voucher(high, "Sales", 5, 500)
        Dim medium = Party(Unique("Medium"), creditLimit:=500)
        Voucher(medium, "Sales", 60, 400) : Voucher(medium, "Sales", 30, 200)
        Dim quiet = Party(Unique("Quiet"))
        Voucher(quiet, "Sales", 90, 1000)
        Dim shown = Show(companyNo, "CreditRisk.aspx")
        Dim report = Rows(shown.Page)
        Assert.Equal({"1,300.00", "1,000.00", "800.00"}, report.Values.First(Function(r) r(1).StartsWith("High")).Skip(3).Take(3))
        Assert.Equal("High", report.Values.First(Function(r) r(1).StartsWith("High"))(7))
        Assert.Equal({"600.00", "500.00", "0.00"}, report.Values.First(Function(r) r(1).StartsWith("Medium")).Skip(3).Take(3))
        Assert.Equal("Medium", report.Values.First(Function(r) r(1).StartsWith("Medium"))(7))
        ' The default view leaves out the party rated Low; ALL shows it.
        Assert.DoesNotContain(report.Values, Function(r) r(1).StartsWith("Quiet"))
        Dim highOnly = Rows(shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{"drpRisk", "HIGH"}}, eventTarget:="drpRisk"))
        Assert.Equal({"High"}, highOnly.Values.Select(Function(r) r(7)))
        Dim all = Rows(shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{"drpRisk", "ALL"}}, eventTarget:="drpRisk"))
        Assert.Equal("Low", all.Values.First(Function(r) r(1).StartsWith("Quiet"))(7))
    End Sub

    <Fact>
    Public Sub CreditRiskPreviewsAndSendsTheTemplateToTheTickedParties()
        Dim high = Party(Unique("High"), creditLimit:=1000)
        Voucher(high, "Sales", 61, 800) : Voucher(high, "Sales", 5, 500)
        Sql("insert into wtemplates (companyno, pagecode, name, message) values (@p0, 'CR', 'Risk', 'Dear {PartyName}, {Amount} due, {OverdueAmount} overdue ({Risk}).')", companyNo)
        Dim shown = Show(companyNo, "CreditRisk.aspx")
        Dim template = CStr(Sql("select id::text from wtemplates where companyno = @p0", companyNo))
        ' Preview with no party ticked is refused.
        Dim untickedPreview = shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{"drpselectformate", template}}, "btnPreview")
        Assert.Contains("Please select at least one party.", untickedPreview.Plain)
        Dim preview = shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{"drpselectformate", template}, {"chkParty", CStr(high)}}, "btnPreview")
        Dim name = CStr(Sql("select accountname from accounts where field01 = @p0", high))
        ' The preview shows each party's name in bold above its filled message, with thousands
        ' separators in the amounts.
        Assert.Contains($"<b>{name}</b><br />Dear {name}, 1,300.00 due, 800.00 overdue (High).", preview.Html)
        ' Sending chkParty as Nothing unticks the box carried over from the preview, so the send
        ' is refused and nothing reaches the outbox.
        Dim unticked = shown.Browser.Post(preview, New Dictionary(Of String, String) From {{"drpmobile", "1"}, {"chkParty", Nothing}}, "btnwhatsapp")
        Assert.Contains("Please select at least one party.", unticked.Plain)
        Assert.Equal(0L, Sql("select count(*) from wa_outbox where companyno = @p0", companyNo))
        ' Posted from the preview page, the tick is still in the form, so one message is sent.
        Dim sent = shown.Browser.Post(preview, New Dictionary(Of String, String) From {{"drpmobile", "1"}}, "btnwhatsapp")
        Assert.Contains("Sent 1 message(s).", sent.Plain)
        Assert.Equal($"Dear {name}, 1,300.00 due, 800.00 overdue (High).", CStr(Sql("select message from wa_outbox where companyno = @p0 and mobile = '9800000001'", companyNo)))
    End Sub

    <Fact>
    Public Sub PartyGrowthClassesEachPartyAgainstThePreviousMonth()
        Dim month = New Date(Today.Year, Today.Month, 1)
        Dim sale = Sub(partyId As Integer, day As Date, amount As Decimal) Sql("insert into vouchers (companyno, field98, field02, partyid, field06) values (@p0, 'Sales', @p1, @p2, @p3)", companyNo, day, partyId, amount)
        ' Pairs of last month's and this month's sales: +10% counts as Growing, +9.9% stays
        ' Steady, −10% is Declining, nothing last month is New, and nothing this month is Lost.
        Dim classes = {("Growing", 1000D, 1100D), ("Steady", 1000D, 1099D), ("Declining", 1000D, 900D), ("New", 0D, 300D), ("Lost", 500D, 0D)}
        For Each c In classes
            Dim id = Party(c.Item1 & Unique("-"))
            If c.Item2 > 0 Then sale(id, month.AddMonths(-1), c.Item2)
            If c.Item3 > 0 Then sale(id, month, c.Item3)
        Next
        Dim shown = Show(companyNo, "PartyGrowth.aspx", New Dictionary(Of String, String) From {{"txtMonth", month.ToString("yyyy-MM")}})
        Dim report = Rows(shown.Page)
        For Each c In classes
            ' Cell 5 holds the class; the "-" after each class name keeps the prefixes apart.
            Assert.Equal(c.Item1, report.Values.First(Function(r) r(0).StartsWith(c.Item1 & "-"))(5))
        Next
        Dim lost = shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{"drpStatus", "Lost"}}, eventTarget:="drpStatus")
        Assert.Equal({"Lost"}, Rows(lost).Values.Select(Function(r) r(5)))
    End Sub

    <Fact>
    Public Sub CrossSellListsWhatPeersBuyAndWhatThePartyStoppedBuying()
        Dim item = Function(name As String) CInt(Sql("insert into items (companyno, itemname) values (@p0, @p1) returning field01", companyNo, name))
        Dim x = item("Xylo"), w = item("Wax"), y = item("Yarn"), z = item("Zinc")
        Dim line = Sub(partyId As Integer, itemId As Integer, daysAgo As Integer) Sql("insert into voucher_items (voucherid, itemid, qty, amount) values (@p0, @p1, 1, 10)", Voucher(partyId, "Sales", daysAgo, 10), itemId)
        Dim p1 = Party(Unique("P1")), p2 = Party(Unique("P2")), p3 = Party(Unique("P3"))
        ' P1 bought Yarn 91 days ago and Zinc 90 days ago; P2 buys Xylo and Wax, and P3 buys Xylo.
        line(p1, y, 91) : line(p1, z, 90)
        line(p2, x, 10) : line(p2, w, 10) : line(p3, x, 10)
        Dim shown = Show(companyNo, "CrossSell.aspx", New Dictionary(Of String, String) From {{"txtMinPeer", "50"}, {"drpShow", "ANY"}})
        Dim row = Rows(shown.Page).Values.First(Function(r) r(0).StartsWith("P1"))
        ' Of P1's two peers, both buy Xylo (100%) and one buys Wax (50%), which meets the 50%
        ' minimum. Yarn at 91 days is lapsed; Zinc at 90 is not.
        Assert.Equal({"Xylo (100.00%)", "Wax (50.00%)"}, row(4).Split(", ").OrderByDescending(Function(s) s))
        Assert.Equal("Yarn (" & Today.AddDays(-91).ToString("dd/MM/yyyy") & ")", row(5))
        Dim lapsed = shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{"drpShow", "LAPSED"}}, eventTarget:="drpShow")
        ' LAPSED keeps only the party with a lapsed item.
        Assert.Equal({row(0)}, Rows(lapsed).Keys)
    End Sub

    <Fact>
    Public Sub ThePartyFilterNarrowsTheReportAndClearShowsAllAgain()
        Dim pune = Party(Unique("Pune"), city:="Pune"), nashik = Party(Unique("Nashik"), city:="Nashik")
        Voucher(pune, "Sales", 10, 100) : Voucher(nashik, "Sales", 10, 100)
        Dim shown = Show(companyNo, "PaymentBehaviour.aspx", New Dictionary(Of String, String) From {{"txtFromDate", Day(20)}})
        Assert.Equal(2, Rows(shown.Page).Count)
        Dim box = shown.Page.Box("Nashik")
        ' Finds the Ok button inside the pf panel in either attribute order; only one alternative
        ' matches, so joining both groups gives its name.
        Dim ok = Regex.Match(shown.Page.Html, "name=""([^""]+\$pf\$[^""]+)""[^>]*value=""Ok""|value=""Ok""[^>]*name=""([^""]+\$pf\$[^""]+)""")
        Dim filtered = shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{box.Key, box.Value}}, ok.Groups(1).Value & ok.Groups(2).Value)
        Assert.StartsWith("Nashik", Assert.Single(Rows(filtered).Keys))
        Dim cleared = shown.Browser.Post(filtered, eventTarget:="btnClearFilters")
        Assert.Equal(2, Rows(cleared).Count)
    End Sub

    <Fact>
    Public Sub RefreshShowsTheReportAgainAndExcelDownloadsIt()
        Voucher(Party(Unique("Excel")), "Sales", 0, 100)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Post(browser.Get("PartyGrowth.aspx"), button:="btnRefresh")
        Assert.Single(Rows(page))
        Dim excel = browser.Post(page, button:="btnExcel")
        ' The Excel download is an HTML table sent as application/vnd.ms-excel; the party is New
        ' because it has a sale this month and none before.
        Assert.Equal("application/vnd.ms-excel", excel.ContentType)
        Assert.Contains("New", excel.Html)
        Assert.StartsWith("Excel", Assert.Single(Rows(excel).Keys))
    End Sub
End Class
