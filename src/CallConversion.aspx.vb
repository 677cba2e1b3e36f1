''' <summary>
''' Call to Collection (~/CallConversion.aspx): the calls logged from-to; a call is converted when its party
''' pays (a Receipt) on the call's day or within Paid Within days after it. Per user, salesman, city or party
''' (drpGroupBy): calls, converted, the conversion %, the amount promised and the amount collected (the
''' converted calls' receipts within their window). The party filter narrows it.
''' </summary>
Public Class CallConversion
    Inherits InsightsReport

    Protected WithEvents txtFromDate As TextBox
    Protected WithEvents txtToDate As TextBox
    Protected WithEvents txtWindow As TextBox
    Protected WithEvents drpGroupBy As DropDownList

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "CallConversion"
        End Get
    End Property

    ''' <summary>The groupings drpGroupBy offers, with the column each groups by.</summary>
    Private Shared ReadOnly Columns As New Dictionary(Of String, String) From {
        {"User", "c.username"}, {"Salesman", "a.salesman"}, {"City", "a.city"}, {"Party", "a.accountname"}}

    Protected Overrides Sub Prepare()
        txtFromDate.Text = BoxDate(CDate(Session("YearFrom")))
        txtToDate.Text = BoxDate(Today)
        For Each key In Columns.Keys
            drpGroupBy.Items.Add(key)
        Next
    End Sub

    Protected Overrides Function BuildReport() As String
        Dim values As New List(Of Object) From {CompanyNo, DateOf(txtFromDate), DateOf(txtToDate), CInt(NumberOf(txtWindow, 7))}
        Dim data = Db.Table("select coalesce(nullif(trim(" & Columns(drpGroupBy.SelectedValue) & "), ''), '(none)') as grp, count(*) as calls, count(*) filter (where paid > 0) as converted, " &
            "sum(c.promisebill + c.promisefreight) as promised, sum(paid) as collected from (select c.*, " &
            "(select coalesce(sum(v.field06), 0) from vouchers v where v.partyid = c.partyid and v.field98 = 'Receipt' and v.field02 between c.calldate and c.calldate + @p3) as paid " &
            "from calls c where c.companyno = @p0 and c.calldate between @p1 and @p2) c join accounts a on a.field01 = c.partyid where true" & PartyWhere("a", values) &
            " group by 1 order by 1", values.ToArray())
        Dim rows As New List(Of String())
        For Each row As DataRow In data.Rows
            rows.Add({Enc(row("grp")), CStr(row("calls")), CStr(row("converted")), Amt(CDec(row("converted")) * 100 / CDec(row("calls"))) & "%",
                      Amt(CDec(row("promised"))), Amt(CDec(row("collected")))})
        Next
        If rows.Count > 0 Then
            Dim total = Function(i As Integer) data.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r(i)))
            rows.Add({"Total", CStr(total(1)), CStr(total(2)), Amt(total(2) * 100 / total(1)) & "%", Amt(total(3)), Amt(total(4))})
        End If
        Return HtmlTable({drpGroupBy.SelectedValue, "Calls", "Converted", "Conversion %", "Promised", "Collected"}, rows)
    End Function
End Class
