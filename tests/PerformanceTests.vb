' Checks the reference party performance report. It seeds two debtors and a supplier under one
' reference party, with sales and receipts inside and outside a January range. It then reads the
' grouped row, switches the grouping to salesman and reads the rows again.
Imports Xunit

Public Class PerformanceTests
    <Fact>
    Public Sub EachReferencePartyShowsItsPartiesSalesReceiptsAndOutstanding()
        Dim companyNo = NewCompany()
        Dim debtors = Sql("insert into acgroups (companyno, field02, nature) values (@p0, 'Sundry Debtors', 'DEBTORS') returning field01", companyNo)
        Dim first = Party(companyNo, "Ravi Traders", refParty:="Agent A", groupId:=debtors)
        Dim second = Party(companyNo, "Mehta Stores", refParty:="Agent A", groupId:=debtors)
        Party(companyNo, "Supplier", refParty:="Agent A")
        Sql("update accounts set opening = 100, salesman = 'Kiran' where field01 = @p0", first)
        Sql("insert into vouchers (companyno, field98, field02, partyid, field06) values (@p0, 'Sales', '2026-01-10', @p1, 500), (@p0, 'Receipt', '2026-01-20', @p1, 200), " &
            "(@p0, 'Sales', '2025-12-01', @p2, 300), (@p0, 'Sales', '2026-02-05', @p2, 999)", companyNo, first, second)
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Post(browser.Get("RefPartyPerformance.aspx"), New Dictionary(Of String, String) From {{"txtFromDate", "2026-01-01"}, {"txtToDate", "2026-01-31"}}, "btnShow")
        ' Supplier has no debtors group and is not counted, so there are 2 parties. The
        ' outstanding 700 is Ravi's 100 opening + 500 - 200 = 400, plus Mehta's 300 December sale;
        ' the 999 February sale falls after the range.
        Assert.Equal("|Agent A|2|500.00|200.00|700.00|", Row(page, "Agent A"))
        page = browser.Post(page, New Dictionary(Of String, String) From {{"drpGroupBy", "salesman"}}, "btnShow")
        Assert.Equal("|Kiran|1|500.00|200.00|400.00|", Row(page, "Kiran"))
        Assert.Equal("|(None)|1|0.00|0.00|300.00|", Row(page, "(None)"))
    End Sub
End Class
