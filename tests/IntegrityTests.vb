Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>Vou. Cheking, Previous Year Amount and Product Opening Rate (issue 11).</summary>
Public Class IntegrityTests
    ''' <summary>The posted name of a box or button in a grid row (0 = first data row).</summary>
    Private Shared Function RowField(page As Page, grid As String, row As Integer, id As String) As String
        Return Regex.Matches(page.Html, "name=""([^""]*\$" & grid & "\$[^""]*\$" & id & ")""").Cast(Of Match)()(row).Groups(1).Value
    End Function

    Private Shared Function Party(companyNo As Integer, name As String, opening As Decimal, Optional bill As Decimal = 0, Optional freight As Decimal = 0) As Integer
        Return CInt(Sql("insert into accounts (companyno, accountname, opening, opbill, opfreight) values (@p0, @p1, @p2, @p3, @p4) returning field01",
                        companyNo, name, opening, bill, freight))
    End Function

    Private Shared Function Split(page As Page, grid As String, bill As String, freight As String) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {{RowField(page, grid, 0, "TXTBILLAMT"), bill}, {RowField(page, grid, 0, "TXTFAMOUNT"), freight}}
    End Function

    <Fact>
    Public Sub AnOpeningSplitIsStoredAndThePartyLeavesTheList()
        Dim companyNo = NewCompany()
        Dim wrong = Party(companyNo, "Wrong & Co", 1000)
        Party(companyNo, "Right Co", 500, 400, 100)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("integrity.aspx")
        Assert.Contains("Wrong &amp; Co", page.Html)
        Assert.DoesNotContain("Right Co", page.Html)
        Assert.Equal("1,000.00", page.Text("LBLOPENINGDIFF"))
        page = browser.Post(page, Split(page, "grdmaster", "700", "300"), RowField(page, "grdmaster", 0, "BTNUPDATE"))
        Assert.Equal("700.00|300.00", CStr(Sql("select opbill || '|' || opfreight from accounts where field01 = @p0", wrong)))
        Assert.DoesNotContain("Wrong &amp; Co", page.Html)
        Assert.Equal("0.00", page.Text("LBLOPENINGDIFF"))
    End Sub

    <Fact>
    Public Sub ASplitThatDoesNotAddUpIsRefusedAndNothingIsStored()
        Dim companyNo = NewCompany()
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
        Dim voucher = CInt(Sql("insert into vouchers (companyno, field98, field02, field12, partyid, field06) values (@p0, 'Sales', @p1, 'B-17', @p2, 1200) returning field01",
                               companyNo, Today, partyId))
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("integrity.aspx")
        Assert.Contains("B-17", page.Html)
        Assert.Equal("1,200.00", page.Text("LBLTRANSACTIONDIFF"))
        page = browser.Post(page, Split(page, "record", "1000", "200"), RowField(page, "record", 0, "BTNUPDATE"))
        Assert.Equal("1000.00|200.00", CStr(Sql("select billamt || '|' || freightamt from vouchers where field01 = @p0", voucher)))
        Assert.DoesNotContain("B-17", page.Html)
        Assert.Equal("0.00", page.Text("LBLTRANSACTIONDIFF"))
    End Sub
End Class
