Imports System.Globalization

''' <summary>The call log of In Active Party's call panel (tables calls and remarks).</summary>
Public Module InactiveCalls

    ''' <summary>The party's balance now: opening plus every voucher (debit-positive).</summary>
    Public Function Closing(companyNo As Integer, partyId As Integer) As Decimal
        Return CDec(Db.Scalar("select a.opening + coalesce((select sum(case when v.field98 in ('Sales', 'Payment', 'Debit Note') then v.field06 else -v.field06 end) " &
                              "from vouchers v where v.partyid = a.field01), 0) from accounts a where a.field01 = @p0 and a.companyno = @p1", partyId, companyNo))
    End Function

    ''' <summary>The party's last call (calldate, reminderdate, remarks, extra_remarks), or no row.</summary>
    Public Function LastCall(companyNo As Integer, partyId As Integer) As DataTable
        Return Db.Table("select calldate, reminderdate, remarks, extra_remarks from calls where companyno = @p0 and partyid = @p1 order by calldate desc, id desc limit 1", companyNo, partyId)
    End Function

    ''' <summary>The company's remarks to pick from.</summary>
    Public Function Remarks(companyNo As Integer) As DataTable
        Return Db.Table("select sqlremid, remarks from remarks where companyno = @p0 order by remarks", companyNo)
    End Function

    ''' <summary>Adds a remark to the company's list (once).</summary>
    Public Sub AddRemark(companyNo As Integer, remark As String)
        Db.Execute("insert into remarks (companyno, remarks) select @p0, @p1 where not exists (select 1 from remarks where companyno = @p0 and remarks = @p1)", companyNo, remark)
    End Sub

    Public Sub Save(companyNo As Integer, partyId As Integer, reminderDate As Date, remark As String, otherRemark As String, promiseBill As Decimal, promiseFreight As Decimal, userName As String)
        Db.Execute("insert into calls (companyno, partyid, calldate, reminderdate, remarks, extra_remarks, promisebill, promisefreight, username) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
                   companyNo, partyId, Today, reminderDate, remark, otherRemark, promiseBill, promiseFreight, userName)
    End Sub

    ''' <summary>Every call of the party, latest first, as a table.</summary>
    Public Function HistoryHtml(companyNo As Integer, partyId As Integer) As String
        Dim sb As New Text.StringBuilder("<table border=""1"" cellpadding=""2""><tr><th>Call Date</th><th>Reminder</th><th>Remarks</th><th>Other Remarks</th><th>Promise</th><th>User</th></tr>")
        For Each c As DataRow In Db.Table("select calldate, reminderdate, remarks, extra_remarks, promisebill + promisefreight as promise, username from calls " &
                                          "where companyno = @p0 and partyid = @p1 order by calldate desc, id desc", companyNo, partyId).Rows
            sb.Append("<tr><td>" & CDate(c("calldate")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & "</td><td>" & CDate(c("reminderdate")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) &
                      "</td><td>" & HttpUtility.HtmlEncode(c("remarks")) & "</td><td>" & HttpUtility.HtmlEncode(c("extra_remarks")) & "</td><td align=""right"">" &
                      CDec(c("promise")).ToString("0.00", CultureInfo.InvariantCulture) & "</td><td>" & HttpUtility.HtmlEncode(c("username")) & "</td></tr>")
        Next
        Return sb.Append("</table>").ToString()
    End Function
End Module
