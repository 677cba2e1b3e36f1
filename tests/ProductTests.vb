' Tests five stock and analysis reports against rows inserted straight into the database. Group,
' Item and NewParty insert master rows and return their keys, and Voucher adds dated vouchers with
' an optional item line. Each test then opens a report for the class's company. Row finds a
' rendered report row by its first cell, and Ticked builds the field a browser posts for one
' ticked check box list item, so filters go through the page's own buttons.
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>Stock, Non Moving Product, Product GP, Product Analysis and Account Analysis.</summary>
Public Class ProductTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own company and never sees
    ''' another test's rows.
    ''' </summary>
    Private ReadOnly companyNo As Integer = NewCompany()

    Private Function Group(name As String) As Integer
        Return CInt(Sql("insert into itemgroups (companyno, field02) values (@p0, @p1) returning field01", companyNo, name))
    End Function

    Private Function Item(name As String, groupId As Integer, Optional openingQty As Decimal = 0, Optional categoryId As Integer? = Nothing) As Integer
        Return CInt(Sql("insert into items (companyno, itemname, groupid, categoryid, openingqty) values (@p0, @p1, @p2, @p3, @p4) returning field01",
                        companyNo, name, groupId, categoryId, openingQty))
    End Function

    Private Function NewParty(name As String, Optional city As String = Nothing, Optional groupId As Integer? = Nothing, Optional opening As Decimal = 0) As Integer
        Return CInt(Sql("insert into accounts (companyno, accountname, city, groupid, opening) values (@p0, @p1, @p2, @p3, @p4) returning field01",
                        companyNo, name, city, groupId, opening))
    End Function

    ''' <summary>A voucher of the type with one item line (or none when itemId is 0).</summary>
    Private Sub Voucher(type As String, daysAgo As Integer, partyId As Integer, itemId As Integer, qty As Decimal, rate As Decimal)
        ' The voucher total is qty times rate, and its date lies daysAgo days before today. For
        ' example, 4 at 12 five days ago stores 48.
        Dim id = Sql("insert into vouchers (companyno, field98, field02, partyid, field06) values (@p0, @p1, @p2, @p3, @p4) returning field01",
                     companyNo, type, Today.AddDays(-daysAgo), partyId, qty * rate)
        ' Passing 0 gives a voucher with no item line, which the account analysis test uses for
        ' plain amounts.
        If itemId <> 0 Then Sql("insert into voucher_items (voucherid, itemid, qty, rate, amount) values (@p0, @p1, @p2, @p3, @p4)", id, itemId, qty, rate, qty * rate)
    End Sub

    ''' <summary>The cells after the first of the report row that starts with this text, or Nothing.</summary>
    Private Shared Function Row(page As Page, first As String) As String()
        ' The row must begin exactly with <tr><td> and the escaped text, and the lazy group stops
        ' at the first </tr>, so only one row is read.
        Dim m = Regex.Match(page.Html, "<tr><td>" & Regex.Escape(first) & "</td>(.*?)</tr>")
        If Not m.Success Then Return Nothing
        Return Regex.Matches(m.Groups(1).Value, "<td>(.*?)</td>").Select(Function(c) c.Groups(1).Value).ToArray()
    End Function

    ''' <summary>A check list's item ticked, as a browser posts it.</summary>
    Private Shared Function Ticked(page As Page, list As String, index As Integer) As Dictionary(Of String, String)
        ' Finds the input whose name ends in $list$index and takes its value attribute, which must
        ' come right after the name attribute.
        Dim m = Regex.Match(page.Html, "name=""([^""]*\$" & list & "\$" & index & ")"" value=""([^""]*)""")
        Return New Dictionary(Of String, String) From {{m.Groups(1).Value, m.Groups(2).Value}}
    End Function

    <Fact>
    Public Sub StockIsOpeningPlusInMinusOutWithExcelAndPdf()
        Dim name = Unique("Pen")
        Dim pen = Item(name, Group("Stationery"), openingQty:=5)
        Dim classification = Sql("insert into classifications (companyno, field02) values (@p0, 'Shop') returning field01", companyNo)
        Sql("insert into item_opening (productid, classificationid, qty, rate) values (@p0, @p1, 3, 10)", pen, classification)
        Dim party = NewParty("Buyer")
        Voucher("Purchase", 9, party, pen, 10, 8)
        Voucher("Sales", 5, party, pen, 4, 12)
        Voucher("Credit Note", 2, party, pen, 1, 12)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("Stock.aspx")
        ' Opening 8 is the item's 5 plus the 3 in item_opening. In is 10 bought plus 1 credit
        ' note, out is 4 sold, and closing is 8 + 11 - 4 = 15.
        Assert.Equal({"Stationery", "8", "11", "4", "15"}, Row(page, name))
        Voucher("Debit Note", 1, party, pen, 2, 8)
        ' The debit note is added after the page was built, so only the refresh shows it: out
        ' becomes 4 + 2 = 6 and closing 19 - 6 = 13.
        Assert.Equal({"Stationery", "8", "11", "6", "13"}, Row(browser.Post(page, button:="btnrefresh"), name))
        Assert.Equal("application/vnd.ms-excel", browser.Post(page, button:="btnexcel").ContentType)
        Dim pdf = browser.Post(page, button:="btnpdf")
        Assert.Equal("application/pdf", pdf.ContentType)
        Assert.StartsWith("%PDF", pdf.Html)
    End Sub

    <Fact>
    Public Sub NonMovingListsStockedItemsUnsoldForTheDaysInTheChosenGroup()
        Dim groupA = Group("A"), groupB = Group("B")
        Dim idle = Unique("Idle"), sold = Unique("Sold"), old = Unique("Old"), other = Unique("Other")
        Dim party = NewParty("Buyer")
        Item(idle, groupA, 2)
        Voucher("Sales", 5, party, Item(sold, groupA, 9), 1, 10)
        Voucher("Sales", 40, party, Item(old, groupA, 9), 1, 10)
        Item(other, groupB, 2)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("Nonmovingproduct.aspx")
        ' Idle has stock and no sale, so it is listed, while the sale 5 days ago keeps Sold off
        ' the default list.
        Assert.NotNull(Row(page, idle))
        Assert.Null(Row(page, sold))
        ' Old, sold 40 days ago, still counts as non moving; its third cell is the stock, 9
        ' opening less 1 sold.
        Assert.Equal("8", Row(page, old)(2))
        Assert.NotNull(Row(page, other))
        page = browser.Post(page, Ticked(page, "chkpgroup", 0), "btngroupok")
        Assert.Null(Row(page, other))
        ' With 50 days the 40-day-old sale falls inside the window, so Old stops being non moving.
        page = browser.Post(page, New Dictionary(Of String, String) From {{"txtdays", "50"}}, "btngetrecord")
        Assert.Null(Row(page, old))
        Assert.NotNull(Row(page, idle))
        page = browser.Post(page, New Dictionary(Of String, String) From {{"txtdays", "x"}}, "btngetrecord")
        Assert.Contains("Please enter the non moving days as a number.", page.Plain)
    End Sub

    <Fact>
    Public Sub GrossProfitCostsAtTheOpeningRateElseThePurchaseRate()
        Dim withOpening = Unique("Opening"), bought = Unique("Bought")
        Dim party = NewParty("Buyer")
        Dim first = Item(withOpening, Group("A"))
        Dim classification = Sql("insert into classifications (companyno, field02) values (@p0, 'Shop') returning field01", companyNo)
        Sql("insert into item_opening (productid, classificationid, qty, rate) values (@p0, @p1, 10, 60)", first, classification)
        Voucher("Purchase", 20, party, first, 5, 70)
        Voucher("Sales", 3, party, first, 2, 100)
        Dim second = Item(bought, Group("B"))
        Voucher("Purchase", 20, party, second, 4, 50)
        Voucher("Sales", 3, party, second, 1, 80)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("Productgpreport.aspx")
        ' The opening rate 60 wins over the purchase rate 70. Selling 2 at 100 gives 200 sales,
        ' 120 cost and 80 profit, and 80 / 200 = 40.00 percent.
        Assert.Equal({"A", "2", "200.00", "60.00", "120.00", "80.00", "40.00"}, Row(page, withOpening))
        ' With no opening, the purchase rate 50 is the cost: 80 - 50 = 30 profit, and 30 / 80 =
        ' 37.50 percent.
        Assert.Equal({"B", "1", "80.00", "50.00", "50.00", "30.00", "37.50"}, Row(page, bought))
        page = browser.Post(page, Ticked(page, "chkpgroup", 1), "btngroupok")
        Assert.Null(Row(page, withOpening))
        Assert.Equal({"", "", "80.00", "", "50.00", "30.00", "37.50"}, Row(page, "Total"))
        page = browser.Post(page, New Dictionary(Of String, String) From {{"txtfromdate", "2025-04-01"}}, "btnrefresh")
        Assert.Contains("Please enter From and To dates as dd/MM/yyyy.", page.Plain)
    End Sub

    <Fact>
    Public Sub ProductAnalysisRollsSalesUpCityWiseInTheChosenCategory()
        Dim category = Sql("insert into itemcategories (companyno, field02) values (@p0, 'Ink') returning field01", companyNo)
        Dim pen = Unique("Pen"), pad = Unique("Pad")
        Dim penId = Item(pen, Group("A"), categoryId:=CInt(category)), padId = Item(pad, Group("A"))
        Dim city = Unique("Pune")
        Voucher("Sales", 3, NewParty("One", city), penId, 2, 10)
        Voucher("Sales", 2, NewParty("Two", city), penId, 1, 10)
        Voucher("Sales", 2, NewParty("Three", city), padId, 5, 4)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Post(browser.Get("ProductAnalysis.aspx"), button:="btnCityView")
        ' All three buyers share one unique city. Before filtering, the first row for it is Pad's,
        ' and the city total is 3 + 5 = 8 pieces worth 30 + 20 = 50.
        Assert.Equal({pad, "5", "20.00"}, Row(page, city))
        Assert.Equal({"", "8", "50.00"}, Row(page, "Total " & city))
        ' Ticking the first category, the only one this company has, keeps only the pen and its 3
        ' pieces worth 30.
        page = browser.Post(page, Ticked(page, "chkcategory", 0), "Button1")
        Assert.Equal({pen, "3", "30.00"}, Row(page, city))
        Assert.Equal({"", "3", "30.00"}, Row(page, "Total " & city))
    End Sub

    <Fact>
    Public Sub AccountAnalysisTotalsTheYearPerAccountGroup()
        Dim debtors = Unique("Debtors")
        Dim groupId = CInt(Sql("insert into acgroups (companyno, field02, nature) values (@p0, @p1, 'DEBTORS') returning field01", companyNo, debtors))
        Dim one = NewParty("One", groupId:=groupId, opening:=100), two = NewParty("Two", groupId:=groupId)
        Voucher("Sales", 3, one, 0, 1, 500)
        Voucher("Receipt", 2, one, 0, 1, 200)
        Voucher("Credit Note", 1, two, 0, 1, 50)
        Voucher("Sales", 400, two, 0, 1, 999) ' before the year: part of the opening
        Dim page = OpenCompany(companyNo).Get("AccountAnalysis.aspx")
        ' Opening 1099 is One's 100 plus Two's 999 sale from before the year. Next come 500 from
        ' the sale and 250 from the receipt and credit note, then 1099 + 500 - 250 = 1349.
        Assert.Equal({"2", "1099.00", "500.00", "250.00", "1349.00"}, Row(page, debtors))
    End Sub
End Class
