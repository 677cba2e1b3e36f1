Imports System.Globalization

''' <summary>A party's ledger as a PDF (a plain table), for sending with a WhatsApp message.</summary>
Public Module LedgerPdf

    ''' <summary>The party's ledger from fromDate to toDate: opening, each voucher with the running balance, closing.</summary>
    Public Function PartyLedgerPdf(companyNo As Integer, partyId As Integer, fromDate As Date, toDate As Date, landscape As Boolean) As Byte()
        Dim party = Db.Table("select a.accountname, a.opening, c.field02 as companyname from accounts a join company c on c.field01 = a.companyno" &
                             " where a.field01 = @p0 and a.companyno = @p1", partyId, companyNo).Rows(0)
        Dim amount = "(" & DashboardBooks.Sign & ") * field06"
        Dim balance = CDec(party("opening")) + CDec(Db.Scalar("select coalesce(sum(" & amount & "), 0) from vouchers where partyid = @p0 and field02 < @p1", partyId, fromDate))
        Dim html As New Text.StringBuilder()
        html.Append("<h3>" & HttpUtility.HtmlEncode(party("companyname")) & "</h3><p>Ledger of " & HttpUtility.HtmlEncode(party("accountname")) &
                    " from " & fromDate.ToString("dd/MM/yyyy") & " to " & toDate.ToString("dd/MM/yyyy") & "</p>")
        html.Append("<table border=""1"" cellpadding=""2""><tr><th>Date</th><th>Type</th><th>Bill No</th><th>Narration</th><th>Debit</th><th>Credit</th><th>Balance</th></tr>")
        html.Append("<tr><td>" & fromDate.ToString("dd/MM/yyyy") & "</td><td>Opening</td><td></td><td></td><td></td><td></td><td>" & Money(balance) & "</td></tr>")
        For Each row As DataRow In Db.Table("select field02, field98, field12, narration, " & amount & " as amount from vouchers" &
                                            " where partyid = @p0 and field02 between @p1 and @p2 order by field02, field01", partyId, fromDate, toDate).Rows
            Dim value = CDec(row("amount"))
            balance += value
            html.Append("<tr><td>" & CDate(row("field02")).ToString("dd/MM/yyyy") & "</td><td>" & HttpUtility.HtmlEncode(row("field98")) & "</td><td>" &
                        HttpUtility.HtmlEncode(Convert.ToString(row("field12"))) & "</td><td>" & HttpUtility.HtmlEncode(Convert.ToString(row("narration"))) & "</td><td>" &
                        If(value > 0, Plain(value), "") & "</td><td>" & If(value < 0, Plain(-value), "") & "</td><td>" & Money(balance) & "</td></tr>")
        Next
        html.Append("<tr><td>" & toDate.ToString("dd/MM/yyyy") & "</td><td>Closing</td><td></td><td></td><td></td><td></td><td>" & Money(balance) & "</td></tr></table>")
        Return Export.PdfBytes(html.ToString(), landscape)
    End Function

    ''' <summary>A balance with its side, e.g. 150.00 Dr.</summary>
    Private Function Money(value As Decimal) As String
        Return Plain(Math.Abs(value)) & If(value < 0, " Cr", " Dr")
    End Function

    Private Function Plain(value As Decimal) As String
        Return value.ToString("0.00", CultureInfo.InvariantCulture)
    End Function
End Module
