''' <summary>
''' Follow Up Today (~/FollowUpToday.aspx): the receivable parties to contact as on the date, each with its
''' reasons among those ticked in chkReasons, judged on the party's latest call up to the date: a promise
''' (promised amount) dated on the day (due) or before it (broken) and not paid by receipts since the call; a
''' call reminder (a call without a promise) dated up to the day; a balance older than Overdue After days;
''' no Sale for more than Inactive After days (parties that have bought). WhatsApp to the ticked parties
''' with the FU templates.
''' </summary>
Public Class FollowUpToday
    Inherits InsightsWhatsAppReport

    Protected WithEvents txtAsOn As TextBox
    Protected WithEvents txtOverdueDays As TextBox
    Protected WithEvents txtInactiveDays As TextBox
    Protected WithEvents chkReasons As CheckBoxList

    ''' <summary>
    ''' One party's line; Rows keeps it only when at least one reason was found.
    ''' </summary>
    Private Class FollowUpRow
        Public Id As Integer, Name As String, City As String, Mobile As String, Outstanding As Decimal, Reasons As New List(Of String)
    End Class

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "FollowUpToday"
        End Get
    End Property

    Protected Overrides ReadOnly Property PageCode As String
        Get
            Return "FU"
        End Get
    End Property

    Protected Overrides Sub Prepare()
        MyBase.Prepare()
        ' Starting at today with every reason ticked, the first report checks all four reasons.
        txtAsOn.Text = BoxDate(Today)
        For Each item As ListItem In chkReasons.Items
            item.Selected = True
        Next
    End Sub

    Private Function Rows() As List(Of FollowUpRow)
        Dim asOn = DateOf(txtAsOn)
        ' @p0 is the company, @p1 the as-on date and @p2 the start of the overdue window (with 60
        ' days, as-on minus 60); the list goes to PartyWhere before becoming the parameter array.
        Dim values As New List(Of Object) From {CompanyNo, asOn, asOn.AddDays(-NumberOf(txtOverdueDays, 60))}
        ' One row per party: its balance up to as-on, the Sales, Payment and Debit Note amounts in
        ' the window, and its last Sale. From its latest call up to as-on (higher id on a tie)
        ' come the reminder, bill plus freight promise, and the receipts from the call date to
        ' as-on.
        Dim data = Db.Table("select a.field01, a.accountname, a.city, a.mobile1, " &
            "a.opening + coalesce(sum(" & Signed & ") filter (where v.field02 <= @p1), 0) as outstanding, " &
            "coalesce(sum(v.field06) filter (where v.field98 in ('Sales', 'Payment', 'Debit Note') and v.field02 >= @p2 and v.field02 <= @p1), 0) as recent, " &
            "max(v.field02) filter (where v.field98 = 'Sales' and v.field02 <= @p1) as lastsale, lc.reminderdate, lc.promised, " &
            "(select coalesce(sum(r.field06), 0) from vouchers r where r.partyid = a.field01 and r.field98 = 'Receipt' and r.field02 between lc.calldate and @p1) as paid " &
            "from accounts a join acgroups g on g.field01 = a.groupid left join vouchers v on v.partyid = a.field01 " &
            "left join lateral (select c.calldate, c.reminderdate, c.promisebill + c.promisefreight as promised from calls c " &
            "where c.partyid = a.field01 and c.calldate <= @p1 order by c.calldate desc, c.id desc limit 1) lc on true " &
            "where a.companyno = @p0 and g.nature = 'DEBTORS'" & PartyWhere("a", values) &
            " group by a.field01, lc.calldate, lc.reminderdate, lc.promised order by a.accountname", values.ToArray())
        Dim ticked = chkReasons.Items.Cast(Of ListItem)().Where(Function(i) i.Selected).Select(Function(i) i.Value).ToList()
        Dim result As New List(Of FollowUpRow)
        For Each row As DataRow In data.Rows
            Dim r As New FollowUpRow With {.Id = CInt(row("field01")), .Name = CStr(row("accountname")), .City = Convert.ToString(row("city")),
                .Mobile = Convert.ToString(row("mobile1")), .Outstanding = CDec(row("outstanding"))}
            ' No reminder date, including no call at all, rules out both the promise and the
            ' reminder reasons.
            If row("reminderdate") IsNot DBNull.Value Then
                Dim reminder = CDate(row("reminderdate")), promised = CDec(row("promised"))
                ' A promise of 5,000 with 2,000 received since the call and a reminder before
                ' as-on is broken; on as-on it is due; receipts of 5,000 or more drop it.
                If ticked.Contains("Promise") AndAlso promised > 0 AndAlso reminder <= asOn AndAlso CDec(row("paid")) < promised Then
                    r.Reasons.Add(If(reminder = asOn, "Promise due: ", "Promise broken (" & ShowDate(reminder) & "): ") & Amt(promised))
                End If
                If ticked.Contains("Reminder") AndAlso promised = 0 AndAlso reminder <= asOn Then r.Reasons.Add("Call reminder: " & ShowDate(reminder))
            End If
            ' Balance not covered by the window's debits: outstanding 10,000 with 4,000 recent
            ' Sales gives 6,000; recent debits above the balance give none.
            Dim overdue = r.Outstanding - CDec(row("recent"))
            If ticked.Contains("Overdue") AndAlso overdue > 0 Then r.Reasons.Add("Overdue: " & Amt(overdue))
            ' With 60 inactive days, a last sale 61 days before as-on counts and one 60 days
            ' before does not; a party with no sale is skipped.
            If ticked.Contains("Inactive") AndAlso row("lastsale") IsNot DBNull.Value AndAlso CDate(row("lastsale")) < asOn.AddDays(-NumberOf(txtInactiveDays, 60)) Then
                r.Reasons.Add("Inactive: last sale " & ShowDate(CDate(row("lastsale"))))
            End If
            If r.Reasons.Count > 0 Then result.Add(r)
        Next
        Return result
    End Function

    Protected Overrides Function BuildReport() As String
        Return HtmlTable({"", "Party", "City", "Mobile", "Outstanding", "Reasons"},
            Rows().Select(Function(r) New String() {TickBox(r.Id), Enc(r.Name), Enc(r.City), Enc(r.Mobile), Amt(r.Outstanding), Enc(String.Join("; ", r.Reasons))}))
    End Function

    Protected Overrides Function MessageValues() As Dictionary(Of Integer, Dictionary(Of String, String))
        ' Template variables per party id, from the same Rows as the table; ids are unique because
        ' the query yields one row per party.
        Return Rows().ToDictionary(Function(r) r.Id, Function(r) New Dictionary(Of String, String) From {
            {"PartyName", r.Name}, {"City", r.City}, {"Amount", Amt(r.Outstanding)}, {"Reasons", String.Join("; ", r.Reasons)},
            {"Date", ShowDate(DateOf(txtAsOn))}, {"CompanyName", Convert.ToString(Session("CompanyName"))}})
    End Function
End Class
