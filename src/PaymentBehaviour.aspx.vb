''' <summary>
''' Payment Behaviour (~/PaymentBehaviour.aspx): for each receivable party with Sales bills dated from-to, the
''' average days its bills took to be paid (payments settle the oldest dues first; an unpaid bill counts the
''' days until today), graded against its credit days (the party's own, else the Credit Days box):
''' A in time, B up to 15 days late, C up to 45 days late, D later.
''' </summary>
Public Class PaymentBehaviour
    Inherits InsightsReport

    Protected WithEvents txtFromDate As TextBox
    Protected WithEvents txtToDate As TextBox
    Protected WithEvents txtCreditDays As TextBox
    Protected WithEvents drpGrade As DropDownList
    Protected WithEvents btnRefresh As Button

    ''' <summary>
    ''' One amount the party owes. Left is its unpaid part, and Paid is set when Left reaches zero;
    ''' only IsBill entries (Sales bills inside From-To) enter the average.
    ''' </summary>
    Private Class Debit
        Public BillDate As Date, Amount As Decimal, Left As Decimal, IsBill As Boolean, Paid As Date?
    End Class

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "PaymentBehaviour"
        End Get
    End Property

    Protected Overrides Sub Prepare()
        txtFromDate.Text = BoxDate(CDate(Session("YearFrom")))
        txtToDate.Text = BoxDate(Today)
    End Sub

    ''' <summary>
    ''' Limits are inclusive: with 30 credit days, an average of 45 is 15 late (B), 75 is 45 late
    ''' (C) and 76 is D.
    ''' </summary>
    Private Shared Function Grade(averageDays As Double, creditDays As Integer) As String
        Dim late = averageDays - creditDays
        Return If(late <= 0, "A", If(late <= 15, "B", If(late <= 45, "C", "D")))
    End Function

    Protected Overrides Function BuildReport() As String
        Dim fromDate = DateOf(txtFromDate), toDate = DateOf(txtToDate)
        Dim values As New List(Of Object) From {CompanyNo}
        Dim parties = Db.Table("select a.field01, a.accountname, a.city, a.opening, a.creditdays from accounts a join acgroups g on g.field01 = a.groupid " &
                               "where a.companyno = @p0 and g.nature = 'DEBTORS'" & PartyWhere("a", values) & " order by a.accountname", values.ToArray())
        ' Every voucher of the company is read once and split per party in memory; a positive
        ' amount is a debit to the party and a negative one a payment.
        Dim vouchers = Db.Table("select v.field01, v.partyid, v.field02, v.field98, " & Signed & " as amount from vouchers v where v.companyno = @p0", CompanyNo)
        Dim rows As New List(Of String())
        For Each party As DataRow In parties.Rows
            Dim debits As New List(Of Debit)
            ' A negative opening is money already held, kept as an advance for the next debits. A
            ' positive one is added first, so payments settle it before any bill; it is no bill,
            ' so it never enters the average.
            Dim opening = CDec(party("opening")), advance = Math.Max(0D, -opening)
            If opening > 0 Then debits.Add(New Debit With {.BillDate = Date.MinValue, .Amount = opening, .Left = opening})
            ' Sorted by date, then voucher id, so payments meet debits in the order they arose.
            For Each v In vouchers.Select("partyid = " & CInt(party("field01")), "field02, field01")
                Dim amount = CDec(v("amount")), dated = CDate(v("field02"))
                If amount > 0 Then
                    ' Any advance covers the new debit first: an advance of 200 on a bill of 300
                    ' leaves Left 100 and advance 0.
                    Dim d As New Debit With {.BillDate = dated, .Amount = amount, .Left = amount - Math.Min(advance, amount),
                        .IsBill = CStr(v("field98")) = "Sales" AndAlso dated >= fromDate AndAlso dated <= toDate}
                    advance -= amount - d.Left
                    If d.Left = 0 Then d.Paid = dated
                    debits.Add(d)
                Else
                    Dim credit = -amount
                    ' The payment settles open debits oldest first: bills of 1000 and 500 and a
                    ' payment of 1200 clear the first and leave 300 on the second.
                    For Each d In debits.Where(Function(x) x.Left > 0)
                        Dim used = Math.Min(credit, d.Left)
                        d.Left -= used
                        credit -= used
                        If d.Left = 0 Then d.Paid = dated
                        If credit = 0 Then Exit For
                    Next
                    ' What no open debit takes becomes an advance for later debits.
                    advance += credit
                End If
            Next
            Dim bills = debits.Where(Function(d) d.IsBill).ToList()
            ' Parties with no Sales bill in From-To are left out.
            If bills.Count = 0 Then Continue For
            Dim average = bills.Average(Function(d) (If(d.Paid, Today) - d.BillDate).TotalDays)
            Dim creditDays = If(CInt(party("creditdays")) > 0, CInt(party("creditdays")), CInt(NumberOf(txtCreditDays, 30)))
            Dim partyGrade = Grade(average, creditDays)
            If drpGrade.SelectedValue <> "ALL" AndAlso drpGrade.SelectedValue <> partyGrade Then Continue For
            rows.Add({Enc(party("accountname")), Enc(party("city")), CStr(bills.Count), Amt(bills.Sum(Function(d) d.Amount)),
                      CStr(bills.Where(Function(d) d.Paid.HasValue).Count()), average.ToString("0.0", Globalization.CultureInfo.InvariantCulture), CStr(creditDays), partyGrade})
        Next
        Return HtmlTable({"Party", "City", "Bills", "Bill Amount", "Paid Bills", "Avg Days to Pay", "Credit Days", "Grade"}, rows)
    End Function
End Class
