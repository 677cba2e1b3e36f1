' Takes three correction pages through a browser, each test on a fresh company: splitting party
' openings and voucher totals into bill and freight, entering previous-year amounts, and typing
' product opening rates. Each test seeds rows with Sql and opens the page through OpenCompany. It
' then posts form fields whose names RowField reads from the HTML, and checks both the stored row
' and the page drawn again. In the split tests a row leaves the list once its parts are stored.
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>Vou. Cheking, Previous Year Amount and Product Opening Rate.</summary>
Public Class IntegrityTests
    ''' <summary>The posted name of a box or button in a grid row (0 = first data row).</summary>
    Friend Shared Function RowField(page As Page, grid As String, row As Integer, id As String) As String
        ' Takes the row-th name attribute ending in $grid$…$id, in HTML order. Grid and id go into
        ' the pattern unescaped, and a row past the last match throws ArgumentOutOfRangeException.
        Return Regex.Matches(page.Html, "name=""([^""]*\$" & grid & "\$[^""]*\$" & id & ")""").Cast(Of Match)()(row).Groups(1).Value
    End Function

    ''' <summary>
    ''' Bill and freight default to 0. The first test shows a party with opening 1000 and no split
    ''' being listed, while 500 split as 400 + 100 is not.
    ''' </summary>
    Private Shared Function Party(companyNo As Integer, name As String, opening As Decimal, Optional bill As Decimal = 0, Optional freight As Decimal = 0) As Integer
        Return CInt(Sql("insert into accounts (companyno, accountname, opening, opbill, opfreight) values (@p0, @p1, @p2, @p3, @p4) returning field01",
                        companyNo, name, opening, bill, freight))
    End Function

    ''' <summary>
    ''' Only the first grid row is filled, so each post edits whichever party or voucher is listed
    ''' first.
    ''' </summary>
    Private Shared Function Split(page As Page, grid As String, bill As String, freight As String) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {{RowField(page, grid, 0, "TXTBILLAMT"), bill}, {RowField(page, grid, 0, "TXTFAMOUNT"), freight}}
    End Function

    <Fact>
    Public Sub AnOpeningSplitIsStoredAndThePartyLeavesTheList()
        Dim companyNo = NewCompany()
        ' Only Wrong & Co lacks a split, so the difference label carries its whole 1000, and its
        ' name comes back HTML-encoded as &amp;.
        Dim wrong = Party(companyNo, "Wrong & Co", 1000)
        Party(companyNo, "Right Co", 500, 400, 100)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("integrity.aspx")
        Assert.Contains("Wrong &amp; Co", page.Html)
        Assert.DoesNotContain("Right Co", page.Html)
        Assert.Equal("1,000.00", page.Text("LBLOPENINGDIFF"))
        ' 700 + 300 equals the 1000 opening, so the split is stored, the list empties and the
        ' difference drops to 0.00.
        page = browser.Post(page, Split(page, "grdmaster", "700", "300"), RowField(page, "grdmaster", 0, "BTNUPDATE"))
        Assert.Equal("700.00|300.00", CStr(Sql("select opbill || '|' || opfreight from accounts where field01 = @p0", wrong)))
        Assert.DoesNotContain("Wrong &amp; Co", page.Html)
        Assert.Equal("0.00", page.Text("LBLOPENINGDIFF"))
    End Sub

    <Fact>
    Public Sub ASplitThatDoesNotAddUpIsRefusedAndNothingIsStored()
        Dim companyNo = NewCompany()
        ' -700 + -50 = -750, which differs from the -800 opening, so the update is refused and
        ' both columns stay 0.
        Dim wrong = Party(companyNo, "Wrong Co", -800)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("integrity.aspx")
        page = browser.Post(page, Split(page, "grdmaster", "-700", "-50"), RowField(page, "grdmaster", 0, "BTNUPDATE"))
        Assert.Contains("Bill + Freight must be equal to the total amount", page.Html)
        Assert.Equal("0.00|0.00", CStr(Sql("select opbill || '|' || opfreight from accounts where field01 = @p0", wrong)))
        Assert.Contains("Wrong Co", page.Html)
    End Sub

    <Fact>
    Public Sub AVoucherSplitIsStoredAndTheVoucherLeavesTheList()
        Dim companyNo = NewCompany()
        Dim partyId = Party(companyNo, "Buyer Co", 0)
        ' field06 holds the 1200 total, and billamt and freightamt are left unset; in that state
        ' the voucher is listed.
        Dim voucher = CInt(Sql("insert into vouchers (companyno, field98, field02, field12, partyid, field06) values (@p0, 'Sales', @p1, 'B-17', @p2, 1200) returning field01",
                               companyNo, Today, partyId))
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("integrity.aspx")
        Assert.Contains("B-17", page.Html)
        Assert.Equal("1,200.00", page.Text("LBLTRANSACTIONDIFF"))
        ' 1000 + 200 matches the 1200 total.
        page = browser.Post(page, Split(page, "record", "1000", "200"), RowField(page, "record", 0, "BTNUPDATE"))
        Assert.Equal("1000.00|200.00", CStr(Sql("select billamt || '|' || freightamt from vouchers where field01 = @p0", voucher)))
        Assert.DoesNotContain("B-17", page.Html)
        Assert.Equal("0.00", page.Text("LBLTRANSACTIONDIFF"))
    End Sub
End Class

Public Class PreviousYearAmountTests
    <Fact>
    Public Sub AmountsAreSavedToTheirPartiesAndShownAgain()
        Dim companyNo = NewCompany()
        Dim groupId = Sql("insert into acgroups (companyno, field02, nature) values (@p0, 'Debtors', 'DEBTORS') returning field01", companyNo)
        Dim lone = Sql("insert into accounts (companyno, accountname, prevyearamt) values (@p0, 'Alpha Lone', 200) returning field01", companyNo)
        Dim debtor = Sql("insert into accounts (companyno, accountname, groupid) values (@p0, 'Zeta Debtor', @p1) returning field01", companyNo, groupId)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("Previousyearamount.aspx")
        ' The pattern also fixes the row order: Zeta Debtor, with its group name, comes before
        ' Alpha Lone, with &nbsp;. So row 0 is the debtor and row 1 the party holding 200.
        Assert.Matches("(?s)Zeta Debtor</td><td>Debtors</td>.*Alpha Lone</td><td>&nbsp;</td>.*value=""200.00""", page.Html)
        ' The thousands separator in 1,500.50 is accepted, and an empty box clears the stored
        ' amount to NULL rather than writing 0.
        page = browser.Post(page, New Dictionary(Of String, String) From {
            {IntegrityTests.RowField(page, "grdmaster", 0, "TXTBILLAMT"), "1,500.50"}, {IntegrityTests.RowField(page, "grdmaster", 1, "TXTBILLAMT"), ""}},
            "ctl00$ContentPlaceHolder1$btnsaveall")
        Assert.Equal(1500.5D, CDec(Sql("select prevyearamt from accounts where field01 = @p0", debtor)))
        Assert.Equal(DBNull.Value, Sql("select prevyearamt from accounts where field01 = @p0", lone))
        page = browser.Get("Previousyearamount.aspx")
        Assert.Contains("value=""1500.50""", page.Html)
        ' A value that is not a number leaves the earlier 1500.5 in place.
        browser.Post(page, New Dictionary(Of String, String) From {{IntegrityTests.RowField(page, "grdmaster", 0, "TXTBILLAMT"), "9x9"}}, "ctl00$ContentPlaceHolder1$btnsaveall")
        Assert.Equal(1500.5D, CDec(Sql("select prevyearamt from accounts where field01 = @p0", debtor)))
    End Sub
End Class

Public Class OpeningRateTests
    <Fact>
    Public Sub TypedRatesAreSavedAndTheTotalShown()
        Dim companyNo = NewCompany()
        Dim cls = Sql("insert into classifications (companyno, field02) values (@p0, 'Loose') returning field01", companyNo)
        Dim bolt = Sql("insert into items (companyno, itemname) values (@p0, 'Bolt') returning field01", companyNo)
        Dim nut = Sql("insert into items (companyno, itemname) values (@p0, 'Nut') returning field01", companyNo)
        ' Bolt has 10 at rate 0 and Nut 4 at rate 5, so the total starts at 10×0 + 4×5 = 20.00.
        Sql("insert into item_opening (productid, classificationid, qty, rate) values (@p0, @p2, 10, 0), (@p1, @p2, 4, 5)", bolt, nut, cls)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("CLASSFICATIONWISEOPENING.aspx")
        Assert.Equal("20.00", page.Text("lblTotal"))
        ' Row 0 is Bolt; at 12.5 the total becomes 10×12.5 + 4×5 = 125 + 20 = 145.00.
        page = browser.Post(page, New Dictionary(Of String, String) From {{IntegrityTests.RowField(page, "grdmaster", 0, "txtrate"), "12.5"}},
                            "ctl00$ContentPlaceHolder1$btnSave")
        Assert.Equal(12.5D, CDec(Sql("select rate from item_opening where productid = @p0", bolt)))
        Assert.Equal("145.00", page.Text("lblTotal"))
    End Sub
End Class
