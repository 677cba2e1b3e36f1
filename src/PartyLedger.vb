''' <summary>
''' A party's ledger between two dates as a plain HTML table (and as a PDF), the one sent with a
''' WhatsApp message ("Send With Ledger"). Balances are debit-positive (Dr/Cr shown).
''' </summary>
Public Module PartyLedger

    ''' <summary>
    ''' The ledger: opening, each voucher (with its narration when detail, its item lines when products,
    ''' its expense/tax lines when expenses), totals and closing; summary leaves the vouchers out.
    ''' Amounts are the vouchers' totals, or only their bill or freight parts.
    ''' </summary>
    Public Function Html(companyNo As Integer, partyId As Integer, fromDate As Date, toDate As Date,
                         Optional detail As Boolean = False, Optional products As Boolean = False,
                         Optional expenses As Boolean = False, Optional summary As Boolean = False,
                         Optional withBill As Boolean = True, Optional withFreight As Boolean = True) As String
        Return Combined(companyNo, {partyId}, Nothing, fromDate, toDate, detail, products, expenses, summary, withBill, withFreight)
    End Function

    ''' <summary>
    ''' The ledger of several parties together (a group's, headed by its title, each voucher with its
    ''' party; openings added); with no title, the one party's ledger headed by its name.
    ''' </summary>
    Public Function Combined(companyNo As Integer, partyIds As Integer(), title As String, fromDate As Date, toDate As Date,
                             detail As Boolean, products As Boolean, expenses As Boolean, summary As Boolean,
                             withBill As Boolean, withFreight As Boolean) As String
        Dim signed = SignedSql(withBill, withFreight)
        Dim party = title IsNot Nothing
        If title Is Nothing Then title = CStr(Db.Scalar("select accountname from accounts where field01 = @p0 and companyno = @p1", partyIds(0), companyNo))
        Dim balance = CDec(Db.Scalar("select coalesce(sum(" & OpeningSql(withBill, withFreight) & "), 0) from accounts a where a.field01 = any(@p0) and a.companyno = @p1", partyIds, companyNo)) +
                      CDec(Db.Scalar("select coalesce(sum(" & signed & "), 0) from vouchers v where v.partyid = any(@p0) and v.field02 < @p1", partyIds, fromDate))
        Dim vouchers = Db.Table("select v.field01, v.field02, v.field98, v.field12, v.narration, a.accountname, " & signed & " as amount from vouchers v join accounts a on a.field01 = v.partyid " &
                                "where v.partyid = any(@p0) and v.field02 between @p1 and @p2 order by v.field02, v.field01", partyIds, fromDate, toDate)
        Dim lines = Db.Table("select i.voucherid, coalesce(it.itemname, i.expensename) as name, i.itemid, i.qty, i.rate, i.amount from voucher_items i " &
                             "join vouchers v on v.field01 = i.voucherid left join items it on it.field01 = i.itemid " &
                             "where v.partyid = any(@p0) and v.field02 between @p1 and @p2 order by i.id", partyIds, fromDate, toDate).Rows.Cast(Of DataRow)().ToLookup(Function(r) CInt(r("voucherid")))
        Dim extra = If(party, 1, 0) + If(detail, 1, 0)
        Dim blank = String.Concat(Enumerable.Repeat("<td></td>", extra))
        Dim sb As New Text.StringBuilder()
        sb.Append("<h3>Ledger: " & HttpUtility.HtmlEncode(title) & " (" & fromDate.ToString("dd/MM/yyyy") & " to " & toDate.ToString("dd/MM/yyyy") & ")</h3>")
        sb.Append("<table border=""1"" cellpadding=""2""><tr><th>Date</th><th>Type</th><th>Bill No</th>" & If(party, "<th>Party</th>", "") & If(detail, "<th>Narration</th>", "") & "<th>Debit</th><th>Credit</th><th>Balance</th></tr>")
        sb.Append("<tr><td>" & fromDate.ToString("dd/MM/yyyy") & "</td><td>Opening</td><td></td>" & blank & "<td></td><td></td><td>" & DrCr(balance) & "</td></tr>")
        Dim debit = 0D, credit = 0D
        For Each v As DataRow In vouchers.Rows
            Dim amount = CDec(v("amount"))
            balance += amount
            If amount > 0 Then debit += amount Else credit -= amount
            If summary Then Continue For
            sb.Append("<tr><td>" & CDate(v("field02")).ToString("dd/MM/yyyy") & "</td><td>" & HttpUtility.HtmlEncode(v("field98")) & "</td><td>" & HttpUtility.HtmlEncode(v("field12")) & "</td>" &
                      If(party, "<td>" & HttpUtility.HtmlEncode(v("accountname")) & "</td>", "") & If(detail, "<td>" & HttpUtility.HtmlEncode(v("narration")) & "</td>", "") &
                      "<td>" & If(amount > 0, amount.ToString("0.00"), "") & "</td><td>" & If(amount < 0, (-amount).ToString("0.00"), "") & "</td><td>" & DrCr(balance) & "</td></tr>")
            For Each line In lines(CInt(v("field01")))
                Dim isItem = line("itemid") IsNot DBNull.Value
                If (isItem AndAlso products) OrElse (Not isItem AndAlso expenses) Then
                    sb.Append("<tr><td></td><td colspan=""" & (2 + extra) & """>" & HttpUtility.HtmlEncode(line("name")) &
                              If(isItem, " " & CDec(line("qty")).ToString("0.###") & " x " & CDec(line("rate")).ToString("0.00"), "") &
                              "</td><td colspan=""3"">" & CDec(line("amount")).ToString("0.00") & "</td></tr>")
                End If
            Next
        Next
        sb.Append("<tr><td></td><td>Total</td><td></td>" & blank & "<td>" & debit.ToString("0.00") & "</td><td>" & credit.ToString("0.00") & "</td><td></td></tr>")
        sb.Append("<tr><td>" & toDate.ToString("dd/MM/yyyy") & "</td><td>Closing</td><td></td>" & blank & "<td></td><td></td><td>" & DrCr(balance) & "</td></tr></table>")
        Return sb.ToString()
    End Function

    ''' <summary>The ledger as a PDF (A4, portrait or landscape).</summary>
    Public Function Pdf(companyNo As Integer, partyId As Integer, fromDate As Date, toDate As Date, landscape As Boolean,
                        Optional detail As Boolean = False, Optional products As Boolean = False,
                        Optional expenses As Boolean = False, Optional summary As Boolean = False,
                        Optional withBill As Boolean = True, Optional withFreight As Boolean = True) As Byte()
        Return Export.PdfBytes(Html(companyNo, partyId, fromDate, toDate, detail, products, expenses, summary, withBill, withFreight), landscape)
    End Function

    ''' <summary>SQL of a voucher's (v) signed amount: its total, or its bill (total less freight) or freight part.</summary>
    Public Function SignedSql(withBill As Boolean, withFreight As Boolean) As String
        Dim part = If(withBill AndAlso withFreight, "v.field06", If(withBill, "(v.field06 - v.freightamt)", "v.freightamt"))
        Return "case when v.field98 in ('Sales', 'Payment', 'Debit Note') then " & part & " else -" & part & " end"
    End Function

    ''' <summary>SQL of an account's (a) opening: all of it, or its bill or freight part.</summary>
    Public Function OpeningSql(withBill As Boolean, withFreight As Boolean) As String
        Return If(withBill AndAlso withFreight, "a.opening", If(withBill, "(a.opening - a.opfreight)", "a.opfreight"))
    End Function

    Private Function DrCr(balance As Decimal) As String
        Return Math.Abs(balance).ToString("0.00") & If(balance < 0, " Cr", " Dr")
    End Function
End Module
