''' <summary>
''' Collection Efficiency (~/SalesmanEfficiency.aspx): the receivable parties grouped as Group By says, with the
''' dues at the start (each party's balance owed on the day before From) and what was collected (Receipts)
''' from-to, and the % collected.
''' </summary>
Public Class SalesmanEfficiency
    Inherits InsightsReport

    Protected WithEvents txtFromDate As TextBox
    Protected WithEvents txtToDate As TextBox
    Protected WithEvents drpGroupBy As DropDownList

    ''' <summary>The Group By choices: value, text and the grouping's SQL on accounts a / acgroups g.</summary>
    Private Shared ReadOnly Groupings As String()() = {
        New String() {"salesman", "Salesman", "a.salesman"}, New String() {"refparty", "Reference Party", "a.refparty"},
        New String() {"area", "Area", "a.area"}, New String() {"city", "City", "a.city"},
        New String() {"state", "State", "a.state"}, New String() {"group", "Group", "g.field02"}}

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "CollectionEfficiency"
        End Get
    End Property

    ''' <summary>
    ''' From defaults to the session year's start and To defaults to today. The dropdown shows each
    ''' grouping's caption and posts its key.
    ''' </summary>
    Protected Overrides Sub Prepare()
        txtFromDate.Text = BoxDate(CDate(Session("YearFrom")))
        txtToDate.Text = BoxDate(Today)
        For Each grouping In Groupings
            drpGroupBy.Items.Add(New ListItem(grouping(1), grouping(0)))
        Next
    End Sub

    Protected Overrides Function BuildReport() As String
        ' The SQL grouping expression comes from the Groupings array matched by the posted key. A
        ' key that is not in the array makes First throw.
        Dim grouping = Groupings.First(Function(g) g(0) = drpGroupBy.SelectedValue)
        ' @p0 is the company, @p1 From and @p2 To. PartyWhere appends any further filter values
        ' after these three.
        Dim values As New List(Of Object) From {CompanyNo, DateOf(txtFromDate), DateOf(txtToDate)}
        ' Dues are each party's opening plus its signed vouchers strictly before From, floored at
        ' zero. A party in credit therefore adds 0, not a negative amount: opening 2000 with net
        ' -2500 before From counts 0. Collected is the party's Receipt vouchers from From to To
        ' inclusive.
        Dim data = Db.Table("select coalesce(nullif(trim(" & grouping(2) & "), ''), '(none)') as grp, count(*) as parties, " &
            "sum(greatest(a.opening + coalesce((select sum(" & Signed & ") from vouchers v where v.partyid = a.field01 and v.field02 < @p1), 0), 0)) as dues, " &
            "sum(coalesce((select sum(v.field06) from vouchers v where v.partyid = a.field01 and v.field98 = 'Receipt' and v.field02 between @p1 and @p2), 0)) as collected " &
            "from accounts a join acgroups g on g.field01 = a.groupid where a.companyno = @p0 and g.nature = 'DEBTORS'" & PartyWhere("a", values) &
            " group by 1 order by 1", values.ToArray())
        Dim rows As New List(Of String())
        ' The percentage is collected * 100 / dues. Zero dues show "-" so there is no division by
        ' zero. Example: dues 8000 and collected 2000 show 25%.
        Dim line = Function(name As String, parties As Integer, dues As Decimal, collected As Decimal) New String() {
            name, CStr(parties), Amt(dues), Amt(collected), If(dues = 0, "-", Amt(collected * 100 / dues) & "%")}
        For Each row As DataRow In data.Rows
            ' Only the group name is encoded. The Total label added later is deliberate markup.
            rows.Add(line(Enc(row("grp")), CInt(row("parties")), CDec(row("dues")), CDec(row("collected"))))
        Next
        ' The Total row recomputes the percentage from the summed dues and collections rather than
        ' averaging the group percentages. It is added only when there is at least one group.
        If rows.Count > 0 Then rows.Add(line("<b>Total</b>", data.Rows.Cast(Of DataRow)().Sum(Function(r) CInt(r("parties"))),
            data.Rows.Cast(Of DataRow)().Sum(Function(r) CDec(r("dues"))), data.Rows.Cast(Of DataRow)().Sum(Function(r) CDec(r("collected")))))
        Return HtmlTable({grouping(1), "Parties", "Dues at Start", "Collected", "% Collected"}, rows)
    End Function
End Class
