' Tests the ABC analysis, stock ageing, call-to-collection, follow-up and daily MIS reports on a
' fresh company per test. Helpers insert debtors, dated vouchers, items with item lines, and
' calls. Each test seeds rows, opens the report through Show or OpenCompany, and reads the result
' through Rows and Row. It then posts filters or buttons on the returned page to check the
' narrowed result. Party names carry a Unique suffix and are matched by prefix.
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

Public Class InsightsAnalysisAndFollowUpTests
    Private ReadOnly companyNo As Integer = NewCompany()
    ''' <summary>
    ''' The one Debtors group every Party joins, created per test instance like companyNo.
    ''' </summary>
    Private ReadOnly debtors As Integer = CInt(Sql("insert into acgroups (companyno, field02, nature) values (@p0, 'Debtors', 'DEBTORS') returning field01", companyNo))

    Private Function Party(name As String) As Integer
        Return CInt(Sql("insert into accounts (companyno, accountname, groupid, city, mobile1) values (@p0, @p1, @p2, 'Pune', '9800000002') returning field01", companyNo, name, debtors))
    End Function

    ''' <summary>
    ''' Only the total goes in field06, with no billamt; the new id is returned so Line can attach
    ''' an item.
    ''' </summary>
    Private Function Voucher(partyId As Integer, type As String, daysAgo As Integer, amount As Decimal) As Integer
        Return CInt(Sql("insert into vouchers (companyno, field98, field02, partyid, field06) values (@p0, @p1, @p2, @p3, @p4) returning field01",
                        companyNo, type, Today.AddDays(-daysAgo), partyId, amount))
    End Function

    Private Function Item(name As String, Optional groupId As Object = Nothing, Optional openingQty As Decimal = 0) As Integer
        Return CInt(Sql("insert into items (companyno, itemname, groupid, openingqty) values (@p0, @p1, @p2, @p3) returning field01", companyNo, name, groupId, openingQty))
    End Function

    ''' <summary>
    ''' The voucher's amount and the line's amount both equal the quantity, so a line of 6 is worth
    ''' 6.
    ''' </summary>
    Private Sub Line(partyId As Integer, type As String, daysAgo As Integer, itemId As Integer, qty As Decimal)
        Sql("insert into voucher_items (voucherid, itemid, qty, amount) values (@p0, @p1, @p2, @p2)", Voucher(partyId, type, daysAgo, qty), itemId, qty)
    End Sub

    ''' <summary>
    ''' Logs a call dated daysAgo with its reminder reminderDaysAgo, where a negative value puts the
    ''' reminder in the future; the default promise is 0.
    ''' </summary>
    Private Function [Call](partyId As Integer, daysAgo As Integer, reminderDaysAgo As Integer, Optional promise As Decimal = 0, Optional user As String = "Asha") As Integer
        Return CInt(Sql("insert into calls (companyno, partyid, calldate, reminderdate, promisebill, username) values (@p0, @p1, @p2, @p3, @p4, @p5) returning id",
                        companyNo, partyId, Today.AddDays(-daysAgo), Today.AddDays(-reminderDaysAgo), promise, user))
    End Function

    ''' <summary>
    ''' Dates in these reports show as dd/MM/yyyy.
    ''' </summary>
    Private Shared Function Day(daysAgo As Integer) As String
        Return Today.AddDays(-daysAgo).ToString("dd/MM/yyyy")
    End Function

    ''' <summary>The row with a cell that starts so.</summary>
    Private Shared Function Row(page As Page, start As String) As String()
        ' First throws when no cell starts so, failing the test instead of returning nothing.
        Return Rows(page).Values.First(Function(r) r.Any(Function(c) c.StartsWith(start)))
    End Function

    <Fact>
    Public Sub AbcAnalysisClassesPartiesByTheirCumulativeShare()
        Dim shares = {("Big", 700D, "A"), ("Mid", 200D, "B"), ("Small", 100D, "C")}
        For Each s In shares
            Voucher(Party(s.Item1 & Unique("-")), "Sales", 5, s.Item2)
        Next
        Dim shown = Show(companyNo, "AbcAnalysis.aspx")
        ' Sales of 700, 200 and 100 out of 1000 give cumulative shares of 70%, 90% and 100%,
        ' classed A, B and C; cell 1, the suffixed name, is skipped.
        Assert.Equal({"1", "700.00", "70.00%", "70.00%", "A"}, Row(shown.Page, "Big-").Where(Function(c, i) i <> 1))
        Assert.Equal({"B", "90.00%"}, {Row(shown.Page, "Mid-")(5), Row(shown.Page, "Mid-")(4)})
        Assert.Equal("C", Row(shown.Page, "Small-")(5))
        ' An A limit of 90 is not below the B limit, so the page refuses it.
        Dim refused = shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{"txtA", "90"}}, "btnShow")
        Assert.Contains("A up to % must be below B up to %.", refused.Plain)
    End Sub

    <Fact>
    Public Sub AbcAnalysisOfProductsByQuantityFollowsTheProductGroups()
        Dim tools = CInt(Sql("insert into itemgroups (companyno, field02) values (@p0, 'Tools') returning field01", companyNo))
        Dim buyer = Party(Unique("Buyer"))
        Line(buyer, "Sales", 3, Item("Hammer", tools), 6) : Line(buyer, "Sales", 3, Item("Saw", tools), 4) : Line(buyer, "Sales", 3, Item("Glue"), 90)
        Dim shown = Show(companyNo, "AbcAnalysis.aspx", New Dictionary(Of String, String) From {{"drpAnalyse", "PRODUCT"}, {"drpMeasure", "QTY"}})
        ' By quantity Glue (90) ranks before Hammer (6) and Saw (4).
        Assert.Equal({"Glue", "Hammer", "Saw"}, Rows(shown.Page).Values.Select(Function(r) r(1)))
        ' Takes the form name of the first product-group checkbox; posting it with the Tools id
        ' ticks that group.
        Dim box = Regex.Match(shown.Page.Html, "name=""([^""]+chkPGroup\$\d+)""").Groups(1).Value
        Dim narrowed = shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{box, CStr(tools)}}, "btnShow")
        ' Within Tools, Hammer has 6 of 10, 60%, class A; Saw lifts the cumulative share to 100%
        ' and is C, so B is skipped.
        Assert.Equal({"Hammer 60.00% A", "Saw 100.00% C"}, Rows(narrowed).Values.Select(Function(r) r(1) & " " & r(4) & " " & r(5)))
        Assert.Equal(3, Rows(shown.Browser.Post(narrowed, eventTarget:="btnClearProduct")).Count)
    End Sub

    <Fact>
    Public Sub StockAgeingFindsWhatToReorderAndWhatIsDead()
        Dim buyer = Party(Unique("Buyer"))
        Dim reorder = Item("Reorder"), dead = Item("Dead", openingQty:=5), ok = Item("Fine", openingQty:=140), over = Item("Over", openingQty:=1000)
        ' Reorder buys 100 and sells 90, keeping 10; Dead keeps 4 of 5, and its one sale is 200
        ' days old; Fine keeps 50 of 140, and Over keeps 990 of 1000.
        Line(buyer, "Purchase", 30, reorder, 100) : Line(buyer, "Sales", 10, reorder, 90)
        Line(buyer, "Sales", 200, dead, 1)
        Line(buyer, "Sales", 10, ok, 90) : Line(buyer, "Sales", 10, over, 10)
        Dim shown = Show(companyNo, "StockAgeing.aspx")
        Dim report = Rows(shown.Page)
        Assert.Equal({"10", "90", "Reorder"}, {report("Reorder")(2), report("Reorder")(3), report("Reorder")(7)})
        Assert.Equal({"4", "0", "0.00", "", Day(200), "Dead"}, report("Dead").Skip(2))
        Assert.Equal("OK", report("Fine")(7))
        Assert.Equal("Overstock", report("Over")(7))
        ' Changing drpStatus posts back by itself and leaves only the Dead row.
        Dim deadOnly = shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{"drpStatus", "Dead"}}, eventTarget:="drpStatus")
        Assert.Equal({"Dead"}, Rows(deadOnly).Keys)
    End Sub

    <Fact>
    Public Sub CallToCollectionCountsACallConvertedWhenPaidWithinTheDays()
        Dim paid = Party(Unique("Paid")), late = Party(Unique("Late"))
        ' Both calls are 20 days old. A receipt 13 days ago falls within the 7-day window from the
        ' call date, while 12 days ago is 8 days after it, so only the first call converts.
        [Call](paid, 20, 15, 500) : Voucher(paid, "Receipt", 13, 500)
        [Call](late, 20, 15, 300) : Voucher(late, "Receipt", 12, 300)
        Dim shown = Show(companyNo, "CallConversion.aspx", New Dictionary(Of String, String) From {{"txtWindow", "7"}})
        ' Grouped by the user who logged the calls: 2 calls, 1 converted, 50%, 800 promised and
        ' 500 collected within the window.
        Assert.Equal({"Asha", "2", "1", "50.00%", "800.00", "500.00"}, Rows(shown.Page)("Asha"))
        Dim byParty = shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{"drpGroupBy", "Party"}}, eventTarget:="drpGroupBy")
        Assert.Equal({"1", "1", "100.00%"}, Row(byParty, "Paid").Skip(1).Take(3))
        Assert.Equal({"1", "0", "0.00%"}, Row(byParty, "Late").Skip(1).Take(3))
    End Sub

    <Fact>
    Public Sub FollowUpTodayListsEachPartyWithItsReasons()
        ' Due has a reminder today with a 300 promise. Broken's reminder was two days ago with
        ' only 100 paid. Kept paid 300 and gets no reason. Remind has a reminder today and no
        ' promise. Later's reminder is tomorrow, so it is not listed.
        Dim due = Party(Unique("Due")) : [Call](due, 5, 0, 300)
        Dim broken = Party(Unique("Broken")) : [Call](broken, 10, 2, 300) : Voucher(broken, "Receipt", 3, 100)
        Dim kept = Party(Unique("Kept")) : [Call](kept, 10, 2, 300) : Voucher(kept, "Receipt", 3, 300)
        Dim remind = Party(Unique("Remind")) : [Call](remind, 3, 0)
        Dim later = Party(Unique("Later")) : [Call](later, 3, -1)
        ' A sale 61 days old is overdue and one 60 days old is not. The inactive party's last sale
        ' is 91 days old, past the 90 entered, and it owes nothing, so it is listed only as
        ' inactive.
        Dim overdue = Party(Unique("Overdue")) : Voucher(overdue, "Sales", 61, 800)
        Dim recent = Party(Unique("Recent")) : Voucher(recent, "Sales", 60, 800)
        Dim inactive = Party(Unique("Inactive")) : Voucher(inactive, "Sales", 91, 50) : Voucher(inactive, "Receipt", 91, 50)
        Dim shown = Show(companyNo, "FollowUpToday.aspx", New Dictionary(Of String, String) From {{"txtInactiveDays", "90"}})
        ' The eight hex digits Unique appended are stripped so rows key on the base name; cell 5
        ' holds the reasons.
        Dim reasons = Rows(shown.Page).Values.ToDictionary(Function(r) Regex.Replace(r(1), "[0-9a-f]{8}$", ""), Function(r) r(5))
        Assert.Equal(New Dictionary(Of String, String) From {
            {"Due", "Promise due: 300.00"}, {"Broken", "Promise broken (" & Day(2) & "): 300.00"}, {"Remind", "Call reminder: " & Day(0)},
            {"Overdue", "Overdue: 800.00"}, {"Inactive", "Inactive: last sale " & Day(91)}}, reasons)
        Dim ticks = shown.Page.Fields.Keys.Where(Function(k) k.Contains("chkReasons$")).ToList() ' untick all but Overdue (the third)
        Dim overdueOnly = shown.Browser.Post(shown.Page, ticks.Where(Function(k) Not k.EndsWith("$2")).ToDictionary(Function(k) k, Function(k) CStr(Nothing)), eventTarget:=ticks(2))
        Assert.StartsWith("Overdue", Assert.Single(Rows(overdueOnly).Values)(1))
    End Sub

    <Fact>
    Public Sub FollowUpTodaySendsTheFuTemplateToTheTickedParties()
        Dim overdue = Party(Unique("Overdue")) : Voucher(overdue, "Sales", 61, 800)
        Sql("insert into wtemplates (companyno, pagecode, name, message) values (@p0, 'FU', 'Follow', 'Dear {PartyName}: {Reasons}, {Amount} due on {Date}.')", companyNo)
        Dim shown = Show(companyNo, "FollowUpToday.aspx", New Dictionary(Of String, String) From {{"txtInactiveDays", "90"}})
        Dim template = CStr(Sql("select id::text from wtemplates where companyno = @p0", companyNo))
        ' The template dropdown takes the template id, read back as text.
        Dim sent = shown.Browser.Post(shown.Page, New Dictionary(Of String, String) From {{"drpselectformate", template}, {"drpmobile", "1"}, {"chkParty", CStr(overdue)}}, "btnwhatsapp")
        Assert.Contains("Sent 1 message(s).", sent.Plain)
        Dim name = CStr(Sql("select accountname from accounts where field01 = @p0", overdue))
        ' {Reasons} becomes "Overdue: 800.00", {Amount} the 800.00 owed and {Date} today.
        Assert.Equal($"Dear {name}: Overdue: 800.00, 800.00 due on {Day(0)}.", CStr(Sql("select message from wa_outbox where companyno = @p0", companyNo)))
    End Sub

    <Fact>
    Public Sub DailyMisShowsTheDayAndThePreviousAndNextDays()
        Dim party1 = Party(Unique("P"))
        ' The previous day has sales of 100 and 50, a 70 receipt and a call with a 300 promise due
        ' that day; today has one 10 sale and a call.
        Voucher(party1, "Sales", 1, 100) : Voucher(party1, "Sales", 1, 50) : Voucher(party1, "Receipt", 1, 70) : Voucher(party1, "Sales", 0, 10)
        [Call](party1, 1, 1, 300) : [Call](party1, 0, 5)
        ' A 400 sale 62 days old, which was 61 days old on the previous day.
        Voucher(Party(Unique("Old")), "Sales", 62, 400)
        Dim browser = OpenCompany(companyNo)
        Dim today = browser.Get("DailyMis.aspx")
        Assert.Equal({"1", "10.00"}, Rows(today)("Sales").Skip(1))
        Dim yesterday = browser.Post(today, button:="btnPrevDay")
        Assert.Contains("Daily MIS: " & Day(1), yesterday.Plain)
        Dim report = Rows(yesterday)
        Assert.Equal({"2", "150.00"}, report("Sales").Skip(1))
        Assert.Equal({"1", "70.00"}, report("Receipts").Skip(1))
        Assert.Equal("1", report("Calls logged")(1))
        Assert.Equal({"1", "300.00"}, report("Promises due").Skip(1))
        ' Overdue is measured from the day shown: on the previous day the sale is 61 days old,
        ' which is over 60 but not over 61 once that limit is entered.
        Assert.Equal({"1", "400.00"}, report("Overdue outstanding (over 60 days)").Skip(1))
        Assert.Equal("0", Rows(browser.Post(yesterday, New Dictionary(Of String, String) From {{"txtOverdueDays", "61"}}, "btnShow"))("Overdue outstanding (over 61 days)")(1))
        Assert.Contains("Daily MIS: " & Day(0), browser.Post(yesterday, button:="btnNextDay").Plain)
    End Sub
End Class
