' Builds sales books directly in the database and checks the party buying pattern report built
' from them. SalesBooks inserts parties, items and bills, and each insert returns the new row's
' field01 as its id. Row turns the rendered HTML into one pipe-joined string, so a whole row is
' compared at once. Pattern counts every purchase back from a fixed 30/06/2026, so each gap and
' age in the expected rows is fixed.
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>Sales bills and their lines for the Sales reports' tests.</summary>
Public Module SalesBooks
    Public Function Party(companyNo As Integer, name As String, Optional city As String = Nothing, Optional refParty As String = Nothing, Optional groupId As Object = Nothing, Optional mobile As String = Nothing) As Integer
        Return CInt(Sql("insert into accounts (companyno, accountname, city, refparty, groupid, mobile1) values (@p0, @p1, @p2, @p3, @p4, @p5) returning field01", companyNo, name, city, refParty, groupId, mobile))
    End Function

    Public Function Item(companyNo As Integer, name As String) As Integer
        Return CInt(Sql("insert into items (companyno, itemname) values (@p0, @p1) returning field01", companyNo, name))
    End Function

    ''' <summary>A sales bill with one line of the item (or an expense line when item is Nothing); returns its id.</summary>
    Public Function Sale(companyNo As Integer, partyId As Integer, day As Date, item As Object, amount As Decimal, Optional billNo As String = "B1", Optional expense As String = Nothing) As Integer
        Dim id = CInt(Sql("insert into vouchers (companyno, field98, field02, field12, partyid, field06) values (@p0, 'Sales', @p1, @p2, @p3, @p4) returning field01", companyNo, day, billNo, partyId, amount))
        ' Each bill gets one line of quantity 2 at half the amount, so the line total equals the
        ' bill's amount; for example, 100 gives a rate of 50.
        Sql("insert into voucher_items (voucherid, itemid, expensename, qty, rate, amount) values (@p0, @p1, @p2, 2, @p3, @p4)", id, item, expense, amount / 2, amount)
        Return id
    End Function

    ''' <summary>The text of the report's row that holds this text.</summary>
    Public Function Row(page As Page, text As String) As String
        ' Matches each tr that holds no nested tr. It keeps the first one with a cell whose whole
        ' text is the given text, so Rice would not match Stopped Rice.
        Dim m = Regex.Matches(page.Html, "<tr>((?:(?!<tr>).)*?)</tr>", RegexOptions.Singleline).FirstOrDefault(Function(r) r.Groups(1).Value.Contains(">" & text & "<"))
        ' Every run of tags becomes one pipe, so <td>Ravi</td><td>Surat</td> reads |Ravi|Surat|.
        ' An empty cell adds no pipe of its own.
        Return If(m Is Nothing, Nothing, Regex.Replace(m.Groups(1).Value, "(<[^>]+>)+", "|"))
    End Function
End Module

Public Class BuyingPatternTests
    Private Shared ReadOnly AsOn As New Date(2026, 6, 30)

    ''' <summary>A company whose one party buys four products in four patterns, seen as on 30/06/2026.</summary>
    Private Function Pattern() As (Browser As Browser, Page As Page)
        Dim companyNo = NewCompany()
        Dim party = SalesBooks.Party(companyNo, "Ravi Traders", "Surat")
        Dim other = SalesBooks.Party(companyNo, "Mehta Stores", "Pune")
        For Each buys In {("Regular Soap", {60, 30, 10}), ("Due Oil", {100, 70, 40}), ("Stopped Rice", {200, 180, 160}), ("Once Salt", {5})}
            Dim item = SalesBooks.Item(companyNo, buys.Item1)
            For Each daysAgo In buys.Item2
                Sale(companyNo, party, AsOn.AddDays(-daysAgo), item, 100)
            Next
        Next
        Sale(companyNo, other, AsOn.AddDays(-300), SalesBooks.Item(companyNo, "Pune Sugar"), 100)
        ' Looks up the item just created instead of adding a second one, so Pune Sugar is one
        ' product bought twice, 100 days apart.
        Sale(companyNo, other, AsOn.AddDays(-200), CInt(Sql("select field01 from items where companyno = @p0 and itemname = 'Pune Sugar'", companyNo)), 100)
        Dim browser = OpenCompany(companyNo)
        Return (browser, browser.Get("PartyBuyingPattern.aspx"))
    End Function

    <Fact>
    Public Sub EachProductIsClassedByItsGapAndDaysSinceLastPurchase()
        Dim t = Pattern()
        Dim page = t.Browser.Post(t.Page, New Dictionary(Of String, String) From {{"txtAsOn", "2026-06-30"}, {"drpStatus", "ALL"}}, "btnShow")
        ' Soap's three buys span 50 days from first to last, which makes a 25-day gap, and the 10
        ' days since the last buy lie within that gap.
        Assert.Equal("|Ravi Traders|Surat|Regular Soap|3|20/06/2026|25|10|Regular|", Row(page, "Regular Soap"))
        ' Oil has a 30-day gap but 40 days since its last buy; Rice has a 20-day gap and 160 days.
        ' The expected rows class them as Due and Stopped.
        Assert.EndsWith("|30|40|Due|", Row(page, "Due Oil"))
        Assert.EndsWith("|20|160|Stopped|", Row(page, "Stopped Rice"))
        ' A single purchase has no gap, and its empty cell merges into the next pipe, so the row
        ' goes straight from the date to the 5 days since.
        Assert.EndsWith("|1|25/06/2026|5|One Time|", Row(page, "Once Salt"))
    End Sub

    <Fact>
    Public Sub LateShowsDueAndStoppedAndSearchAndCityNarrowIt()
        Dim t = Pattern()
        ' With no drpStatus posted, the view lists only Due and Stopped products and drops Regular
        ' and One Time.
        Dim page = t.Browser.Post(t.Page, New Dictionary(Of String, String) From {{"txtAsOn", "2026-06-30"}}, "btnShow")
        Assert.NotNull(Row(page, "Due Oil"))
        Assert.NotNull(Row(page, "Stopped Rice"))
        Assert.NotNull(Row(page, "Pune Sugar"))
        Assert.Null(Row(page, "Regular Soap"))
        Assert.Null(Row(page, "Once Salt"))
        page = t.Browser.Post(page, New Dictionary(Of String, String) From {{"txtSearch", "rice"}}, "btnShow")
        Assert.NotNull(Row(page, "Stopped Rice"))
        Assert.Null(Row(page, "Due Oil"))
        Dim pune = page.Box("Pune")
        ' The search is emptied in the same post, so the Pune city box alone narrows the rows.
        page = t.Browser.Post(page, New Dictionary(Of String, String) From {{"txtSearch", ""}, {pune.Key, pune.Value}}, "btnShow")
        Assert.NotNull(Row(page, "Pune Sugar"))
        Assert.Null(Row(page, "Due Oil"))
        page = t.Browser.Post(page, eventTarget:="btnClearFilters")
        Assert.NotNull(Row(page, "Due Oil"))
    End Sub

    <Fact>
    Public Sub ExcelSendsTheReport()
        Dim t = Pattern()
        Dim page = t.Browser.Post(t.Page, New Dictionary(Of String, String) From {{"txtAsOn", "2026-06-30"}}, "btnExcel")
        Assert.Equal("application/vnd.ms-excel", page.ContentType)
        Assert.Contains("Stopped Rice", page.Html)
    End Sub
End Class
