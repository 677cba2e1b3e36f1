''' <summary>
''' The dashboard's figures from the books: parties' balances (total, bill and freight parts) and
''' their age by bill date, for the debtors ("DEBTORS", receivable) or the creditors ("CREDITORS", payable).
''' </summary>
Public Module DashboardBooks

    ''' <summary>What a voucher does to its party's debit-positive balance (schema.sql).</summary>
    Public Const Sign As String = "case when field98 in ('Sales', 'Payment', 'Debit Note') then 1 else -1 end"

    ''' <summary>
    ''' Each party of the nature with what it owes (receivable) or is owed (payable), as a positive
    ''' amount: partyid, accountname, city, total, bill, freight. The balance on toDate: opening plus every voucher up to it.
    ''' </summary>
    Public Function Balances(companyNo As Integer, nature As String, fromDate As Date, toDate As Date) As DataTable
        Return Db.Table("select a.field01 as partyid, a.accountname, a.city," &
            " @p4 * (a.opening + coalesce(sum(v.s * v.field06), 0)) as total," &
            " @p4 * (a.opbill + coalesce(sum(v.s * v.billamt), 0)) as bill," &
            " @p4 * (a.opfreight + coalesce(sum(v.s * v.freightamt), 0)) as freight" &
            " from accounts a join acgroups g on g.field01 = a.groupid" &
            " left join (select partyid, field06, billamt, freightamt, " & Sign & " as s from vouchers" &
            "  where companyno = @p0 and field02 <= @p3) v on v.partyid = a.field01" &
            " where a.companyno = @p0 and g.nature = @p1 group by a.field01 order by a.accountname",
            companyNo, nature, fromDate, toDate, If(nature = "CREDITORS", -1, 1))
    End Function

    ''' <summary>The company's day ranges (range1..4) and whether it keeps freight.</summary>
    Public Function Settings(companyNo As Integer) As DataRow
        Return Db.Table("select range1, range2, range3, range4, hasfreight from company where field01 = @p0", companyNo).Rows(0)
    End Function

    ''' <summary>The age buckets' names by the company's ranges, e.g. 0-30, 31-60, 61-90, 91-120, &gt;120.</summary>
    Public Function BucketNames(company As DataRow) As String()
        Dim r = {CInt(company("range1")), CInt(company("range2")), CInt(company("range3")), CInt(company("range4"))}
        Return {"0-" & r(0), (r(0) + 1) & "-" & r(1), (r(1) + 1) & "-" & r(2), (r(2) + 1) & "-" & r(3), ">" & r(3)}
    End Function

    ''' <summary>
    ''' Each party's outstanding split by the age of its bills on asOf (bucket 0 to 4): what a party owes
    ''' is set against its latest bills (payments settle the oldest first); what no bill of the year covers
    ''' is the opening, aged from the year's start. Rows: partyid, accountname, city, bucket, amount.
    ''' </summary>
    Public Function AgeWise(companyNo As Integer, nature As String, fromDate As Date, toDate As Date, asOf As Date) As DataTable
        Dim company = Settings(companyNo)
        Dim limits = {CInt(company("range1")), CInt(company("range2")), CInt(company("range3")), CInt(company("range4"))}
        Dim result As New DataTable()
        result.Columns.Add("partyid", GetType(Integer)) : result.Columns.Add("accountname") : result.Columns.Add("city")
        result.Columns.Add("bucket", GetType(Integer)) : result.Columns.Add("amount", GetType(Decimal))
        Dim bills = Db.Table("select partyid, field02, field06 from vouchers where companyno = @p0 and field02 between @p1 and @p2" &
            " and " & Sign & " = @p3 order by field02 desc, field01 desc", companyNo, fromDate, toDate, If(nature = "CREDITORS", -1, 1))
        For Each party As DataRow In Balances(companyNo, nature, fromDate, toDate).Rows
            Dim owed = CDec(party("total"))
            Dim amounts(4) As Decimal
            For Each bill In bills.Select("partyid = " & CInt(party("partyid")), "field02 desc")
                If owed <= 0 Then Exit For
                Dim part = Math.Min(owed, CDec(bill("field06")))
                amounts(Bucket((asOf - CDate(bill("field02"))).Days, limits)) += part
                owed -= part
            Next
            If owed > 0 Then amounts(Bucket((asOf - fromDate).Days, limits)) += owed
            For i = 0 To 4
                If amounts(i) > 0 Then result.Rows.Add(party("partyid"), party("accountname"), party("city"), i, amounts(i))
            Next
        Next
        Return result
    End Function

    Private Function Bucket(days As Integer, limits As Integer()) As Integer
        For i = 0 To 3
            If days <= limits(i) Then Return i
        Next
        Return 4
    End Function
End Module
