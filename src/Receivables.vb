''' <summary>A bill (a voucher that raises what the party owes, or the opening) and what of it is still pending.</summary>
Public Class PendingBill
    Public Property BillNo As String
    Public Property BillDate As Date
    ''' <summary>Days allowed: the voucher's due days, else the party's credit days.</summary>
    Public Property DueDays As Integer
    ''' <summary>Age in days on the as-on date.</summary>
    Public Property Days As Integer
    Public Property Bill As Decimal
    Public Property Freight As Decimal
    Public Property BillPending As Decimal
    Public Property FreightPending As Decimal

    Public ReadOnly Property Overdue As Boolean
        Get
            Return Days > DueDays
        End Get
    End Property

    ''' <summary>The bill's amount with the bill and/or freight parts.</summary>
    Public Function Amount(withBill As Boolean, withFreight As Boolean) As Decimal
        Return If(withBill, Bill, 0D) + If(withFreight, Freight, 0D)
    End Function

    ''' <summary>What is still pending of the bill and/or freight parts.</summary>
    Public Function Pending(withBill As Boolean, withFreight As Boolean) As Decimal
        Return If(withBill, BillPending, 0D) + If(withFreight, FreightPending, 0D)
    End Function
End Class

''' <summary>A party with its bills (oldest first) after the FIFO knock-off, as on a date.</summary>
Public Class PartyPending
    Public Property Id As Integer
    ''' <summary>The account: accountname, city, area, state, mobile1, mobile2, salesman, refparty, groupid, groupname, creditdays.</summary>
    Public Property Account As DataRow
    Public Property Bills As New List(Of PendingBill)
    ''' <summary>Credit left over once every bill is knocked off (an advance), bill and freight parts.</summary>
    Public Property BillAdvance As Decimal
    Public Property FreightAdvance As Decimal

    Public ReadOnly Property Name As String
        Get
            Return Convert.ToString(Account("accountname"))
        End Get
    End Property

    ''' <summary>The bills with something pending (only the overdue ones when asked).</summary>
    Public Function PendingBills(withBill As Boolean, withFreight As Boolean, overdueOnly As Boolean) As List(Of PendingBill)
        Return Bills.Where(Function(b) b.Pending(withBill, withFreight) <> 0 AndAlso (Not overdueOnly OrElse b.Overdue)).ToList()
    End Function

    ''' <summary>What the party owes (receivable) or is owed (payable): pending bills less any advance; overdue only: the overdue bills.</summary>
    Public Function Balance(withBill As Boolean, withFreight As Boolean, overdueOnly As Boolean) As Decimal
        Dim total = PendingBills(withBill, withFreight, overdueOnly).Sum(Function(b) b.Pending(withBill, withFreight))
        If overdueOnly Then Return total
        Return total - If(withBill, BillAdvance, 0D) - If(withFreight, FreightAdvance, 0D)
    End Function
End Class

''' <summary>
''' The receivable computation the Receivable family shares: what each party of the DEBTORS (receivable)
''' or CREDITORS (payable) groups has pending, bill by bill, as on a date. Credits are knocked off
''' against the oldest bills first (FIFO), the bill and freight parts each on their own.
''' </summary>
Public Module Receivables

    ''' <summary>The parties of the groups of this nature ("DEBTORS" or "CREDITORS"), by name, with their pending bills as on the date.</summary>
    Public Function Parties(companyNo As Integer, nature As String, asOn As Date) As List(Of PartyPending)
        ' Receivable bills debit the party; payable bills credit it.
        Dim sign = If(nature = "CREDITORS", -1D, 1D)
        Dim openingDate = CDate(If(Db.Scalar("select min(field02) from years where companyno = @p0", companyNo), asOn))
        Dim accounts = Db.Table("select a.field01, a.accountname, a.city, a.area, a.state, a.mobile1, a.mobile2, a.salesman, a.refparty, a.groupid, " &
                                "g.field02 as groupname, a.opening, a.opfreight, a.creditdays from accounts a join acgroups g on g.field01 = a.groupid " &
                                "where a.companyno = @p0 and g.nature = @p1 order by a.accountname, a.field01", companyNo, nature)
        Dim vouchers = Db.Table("select v.partyid, v.field98, v.field02, v.field12, v.field06, v.freightamt, v.duedays from vouchers v " &
                                "join accounts a on a.field01 = v.partyid join acgroups g on g.field01 = a.groupid " &
                                "where v.companyno = @p0 and g.nature = @p1 and v.field02 <= @p2 order by v.field02, v.field01", companyNo, nature, asOn)
        Dim byParty = vouchers.Rows.Cast(Of DataRow)().ToLookup(Function(v) CInt(v("partyid")))
        Dim result As New List(Of PartyPending)
        For Each account As DataRow In accounts.Rows
            Dim party As New PartyPending With {.Id = CInt(account("field01")), .Account = account}
            Dim creditDays = CInt(account("creditdays"))
            ' Each entry: bill no, date, due days, bill part, freight part, signed the party's way (+ raises what is pending).
            Dim entries As New List(Of Tuple(Of String, Date, Integer, Decimal, Decimal))
            Dim opFreight = sign * CDec(account("opfreight"))
            entries.Add(Tuple.Create("Opening", openingDate, creditDays, sign * CDec(account("opening")) - opFreight, opFreight))
            For Each v In byParty(party.Id)
                Dim s = sign * If({"Sales", "Payment", "Debit Note"}.Contains(CStr(v("field98"))), 1D, -1D)
                entries.Add(Tuple.Create(Convert.ToString(v("field12")), CDate(v("field02")), If(CInt(v("duedays")) > 0, CInt(v("duedays")), creditDays),
                                         s * (CDec(v("field06")) - CDec(v("freightamt"))), s * CDec(v("freightamt"))))
            Next
            For Each e In entries.Where(Function(x) x.Item4 > 0 OrElse x.Item5 > 0)
                party.Bills.Add(New PendingBill With {.BillNo = e.Item1, .BillDate = e.Item2, .DueDays = e.Item3, .Days = CInt((asOn - e.Item2).TotalDays),
                                .Bill = Math.Max(e.Item4, 0D), .Freight = Math.Max(e.Item5, 0D), .BillPending = Math.Max(e.Item4, 0D), .FreightPending = Math.Max(e.Item5, 0D)})
            Next
            party.BillAdvance = KnockOff(party.Bills, -entries.Where(Function(x) x.Item4 < 0).Sum(Function(x) x.Item4), True)
            party.FreightAdvance = KnockOff(party.Bills, -entries.Where(Function(x) x.Item5 < 0).Sum(Function(x) x.Item5), False)
            result.Add(party)
        Next
        Return result
    End Function

    ''' <summary>Knocks the credits off the oldest bills first (bill or freight part); returns what is left over.</summary>
    Private Function KnockOff(bills As List(Of PendingBill), credit As Decimal, billPart As Boolean) As Decimal
        For Each b In bills
            Dim pending = If(billPart, b.BillPending, b.FreightPending)
            Dim paid = Math.Min(pending, credit)
            credit -= paid
            If billPart Then b.BillPending -= paid Else b.FreightPending -= paid
        Next
        Return credit
    End Function

    ''' <summary>The company's four day ranges (company.range1..4).</summary>
    Public Function Ranges(companyNo As Integer) As Integer()
        Dim row = Db.Table("select range1, range2, range3, range4 from company where field01 = @p0", companyNo).Rows(0)
        Return {CInt(row(0)), CInt(row(1)), CInt(row(2)), CInt(row(3))}
    End Function

    ''' <summary>The age bucket of a bill's days: 0 up to range1, 1 up to range2, 2 up to range3, 3 up to range4, 4 beyond.</summary>
    Public Function Bucket(days As Integer, ranges As Integer()) As Integer
        For i = 0 To 3
            If days <= ranges(i) Then Return i
        Next
        Return 4
    End Function

    ''' <summary>The captions of the five buckets, e.g. "0-30", "31-60", "61-90", "91-120", "Above 120".</summary>
    Public Function BucketCaptions(ranges As Integer()) As String()
        Return {"0-" & ranges(0), (ranges(0) + 1) & "-" & ranges(1), (ranges(1) + 1) & "-" & ranges(2), (ranges(2) + 1) & "-" & ranges(3), "Above " & ranges(3)}
    End Function
End Module
