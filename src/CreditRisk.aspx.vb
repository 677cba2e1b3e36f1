''' <summary>
''' Credit Risk (~/CreditRisk.aspx): receivable parties with an outstanding balance as on the date. A party
''' still buying (a Sale within the last Still Buying days) is High risk when its outstanding is over its
''' credit limit (its own, else the Credit Limit box) and part of it is older than Overdue After days,
''' Medium when one of the two holds; others are Low. WhatsApp to the ticked parties with the CR templates.
''' </summary>
Public Class CreditRisk
    Inherits InsightsWhatsAppReport

    Protected WithEvents txtAsOn As TextBox
    Protected WithEvents txtLimit As TextBox
    Protected WithEvents txtOverdueDays As TextBox
    Protected WithEvents txtBuyingDays As TextBox
    Protected WithEvents drpRisk As DropDownList

    ''' <summary>
    ''' One debtor's figures. Limit is the limit actually applied (its own or the box's), and
    ''' Overdue is the part of Outstanding not covered by recent debits.
    ''' </summary>
    Private Class RiskRow
        Public Id As Integer, Name As String, City As String, Outstanding As Decimal, Limit As Decimal, Overdue As Decimal, LastSale As Date?, Risk As String
    End Class

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "CreditRisk"
        End Get
    End Property

    Protected Overrides ReadOnly Property PageCode As String
        Get
            Return "CR"
        End Get
    End Property

    ''' <summary>
    ''' Runs after the base preparation so the As On box starts at today.
    ''' </summary>
    Protected Overrides Sub Prepare()
        MyBase.Prepare()
        txtAsOn.Text = BoxDate(Today)
    End Sub

    ''' <summary>
    ''' The list is built afresh on each call, so BuildReport and MessageValues each run the query
    ''' against the current box values.
    ''' </summary>
    Private Function Rows() As List(Of RiskRow)
        Dim asOn = DateOf(txtAsOn)
        ' Parameters are @p0 company, @p1 As On, @p2 the start of the recent window. For example,
        ' 60 in Overdue After puts @p2 sixty days before As On. PartyWhere gets this list before
        ' ToArray is taken, so whatever it leaves in the list goes with the query.
        Dim values As New List(Of Object) From {CompanyNo, asOn, asOn.AddDays(-NumberOf(txtOverdueDays, 60))}
        ' Outstanding is opening plus signed vouchers up to As On. Recent is the debit-side
        ' voucher total from @p2 to As On. Only parties with a positive outstanding pass the outer
        ' select.
        Dim data = Db.Table("select * from (select a.field01, a.accountname, a.city, a.creditlimit, " &
            "a.opening + coalesce(sum(" & Signed & ") filter (where v.field02 <= @p1), 0) as outstanding, " &
            "coalesce(sum(v.field06) filter (where v.field98 in ('Sales', 'Payment', 'Debit Note') and v.field02 >= @p2 and v.field02 <= @p1), 0) as recent, " &
            "max(v.field02) filter (where v.field98 = 'Sales' and v.field02 <= @p1) as lastsale " &
            "from accounts a join acgroups g on g.field01 = a.groupid left join vouchers v on v.partyid = a.field01 " &
            "where a.companyno = @p0 and g.nature = 'DEBTORS'" & PartyWhere("a", values) &
            " group by a.field01) t where outstanding > 0 order by accountname", values.ToArray())
        Dim result As New List(Of RiskRow)
        For Each row As DataRow In data.Rows
            ' A credit limit of zero or less falls back to the Credit Limit box (100000 is the
            ' second argument).
            Dim r As New RiskRow With {.Id = CInt(row("field01")), .Name = CStr(row("accountname")), .City = Convert.ToString(row("city")),
                .Outstanding = CDec(row("outstanding")), .Limit = If(CDec(row("creditlimit")) > 0, CDec(row("creditlimit")), NumberOf(txtLimit, 100000)),
                .LastSale = If(row("lastsale") Is DBNull.Value, Nothing, CType(CDate(row("lastsale")), Date?))}
            ' Any part of the outstanding not matched by recent debits counts as older. For
            ' example, 50,000 outstanding with 30,000 recent gives 20,000 overdue; 60,000 recent
            ' gives 0.
            r.Overdue = Math.Max(0D, r.Outstanding - CDec(row("recent")))
            ' A party with no sale on or before As On never counts as buying, so it is always Low.
            Dim buying = r.LastSale.HasValue AndAlso r.LastSale.Value >= asOn.AddDays(-NumberOf(txtBuyingDays, 30))
            Dim signs = If(r.Outstanding > r.Limit, 1, 0) + If(r.Overdue > 0, 1, 0)
            r.Risk = If(buying AndAlso signs = 2, "High", If(buying AndAlso signs = 1, "Medium", "Low"))
            ' ALL keeps every row, High is always kept, and Medium is kept only for RISK. Any
            ' other value shows High rows alone.
            If drpRisk.SelectedValue = "ALL" OrElse r.Risk = "High" OrElse (r.Risk = "Medium" AndAlso drpRisk.SelectedValue = "RISK") Then result.Add(r)
        Next
        Return result
    End Function

    Protected Overrides Function BuildReport() As String
        Return HtmlTable({"", "Party", "City", "Outstanding", "Credit Limit", "Overdue", "Last Sale", "Risk"},
            Rows().Select(Function(r) New String() {TickBox(r.Id), Enc(r.Name), Enc(r.City), Amt(r.Outstanding), Amt(r.Limit), Amt(r.Overdue),
                If(r.LastSale.HasValue, ShowDate(r.LastSale.Value), ""), r.Risk}))
    End Function

    Protected Overrides Function MessageValues() As Dictionary(Of Integer, Dictionary(Of String, String))
        ' Ids come from a query grouped by party id, so ToDictionary sees no duplicate keys.
        Return Rows().ToDictionary(Function(r) r.Id, Function(r) New Dictionary(Of String, String) From {
            {"PartyName", r.Name}, {"City", r.City}, {"Amount", Amt(r.Outstanding)}, {"OverdueAmount", Amt(r.Overdue)},
            {"Risk", r.Risk}, {"CompanyName", Convert.ToString(Session("CompanyName"))}})
    End Function
End Class
