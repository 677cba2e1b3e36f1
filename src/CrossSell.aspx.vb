''' <summary>
''' Cross Sell (~/CrossSell.aspx): the parties with Sales in the Look Back months up to As On. Missing: products
''' that at least Min Peers Buying % of the party's peers (the other buying parties with the same Peers value)
''' bought in that time and it did not; lapsed: products it bought then but not in the last Lapsed After days.
''' </summary>
Public Class CrossSell
    Inherits InsightsReport

    Protected WithEvents txtAsOn As TextBox
    Protected WithEvents txtMonths As TextBox
    Protected WithEvents txtRecentDays As TextBox
    Protected WithEvents drpPeer As DropDownList
    Protected WithEvents txtMinPeer As TextBox
    Protected WithEvents drpShow As DropDownList

    ''' <summary>The Peers choices: value, text and the grouping's SQL on accounts a / acgroups g.</summary>
    Private Shared ReadOnly Peers As String()() = {
        New String() {"city", "Same City", "a.city"}, New String() {"area", "Same Area", "a.area"},
        New String() {"state", "Same State", "a.state"}, New String() {"group", "Same Group", "g.field02"},
        New String() {"salesman", "Same Salesman", "a.salesman"}, New String() {"refparty", "Same Reference Party", "a.refparty"}}

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "CrossSell"
        End Get
    End Property

    ''' <summary>
    ''' Each Peers entry becomes a dropdown item, with its first element as the value and its second
    ''' as the text.
    ''' </summary>
    Protected Overrides Sub Prepare()
        txtAsOn.Text = BoxDate(Today)
        For Each peer In Peers
            drpPeer.Items.Add(New ListItem(peer(1), peer(0)))
        Next
    End Sub

    Protected Overrides Function BuildReport() As String
        Dim asOn = DateOf(txtAsOn), recentDays = NumberOf(txtRecentDays, 90), minPeer = NumberOf(txtMinPeer, 20)
        ' First throws when the posted value matches no entry. Only this array's third element
        ' reaches the SQL below.
        Dim peer = Peers.First(Function(p) p(0) = drpPeer.SelectedValue)
        ' @p1 is excluded and @p2 included. With 12 months and As On on the 15th, the window
        ' starts on the 16th of the same month a year earlier.
        Dim values As New List(Of Object) From {CompanyNo, asOn.AddMonths(-CInt(NumberOf(txtMonths, 12))), asOn}
        ' One row per party and product sold in the window, with the last sale date of that
        ' product to that party.
        Dim lines = Db.Table("select v.partyid, vi.itemid, i.itemname, max(v.field02) as last from vouchers v join voucher_items vi on vi.voucherid = v.field01 " &
            "join items i on i.field01 = vi.itemid where v.companyno = @p0 and v.field98 = 'Sales' and v.field02 > @p1 and v.field02 <= @p2 " &
            "group by v.partyid, vi.itemid, i.itemname order by i.itemname", values.ToArray())
        ' Every party with a sale in the window is returned, not only the shown ones, so hidden
        ' parties still count as peers. A null or blank peer value becomes '(none)', so such
        ' parties are peers of one another. The shown column carries PartyWhere's condition.
        Dim parties = Db.Table("select a.field01, a.accountname, a.city, coalesce(nullif(trim(" & peer(2) & "), ''), '(none)') as peer, (true" & PartyWhere("a", values) & ") as shown " &
            "from accounts a left join acgroups g on g.field01 = a.groupid where a.companyno = @p0 and a.field01 in (select v.partyid from vouchers v join voucher_items vi " &
            "on vi.voucherid = v.field01 where v.companyno = @p0 and v.field98 = 'Sales' and v.field02 > @p1 and v.field02 <= @p2) order by a.accountname", values.ToArray())
        ' The lookup gives an empty sequence for a party id it does not hold.
        Dim bought = lines.Rows.Cast(Of DataRow)().ToLookup(Function(l) CInt(l("partyid")))
        Dim rows As New List(Of String())
        For Each party In parties.Rows.Cast(Of DataRow)().Where(Function(p) CBool(p("shown")))
            Dim id = CInt(party("field01"))
            Dim own = bought(id).ToDictionary(Function(l) CInt(l("itemid")))
            ' Peers are the other returned parties with the same peer value; the party itself is
            ' left out.
            Dim peerIds = parties.Rows.Cast(Of DataRow)().Where(Function(p) CStr(p("peer")) = CStr(party("peer")) AndAlso CInt(p("field01")) <> id).Select(Function(p) CInt(p("field01"))).ToList()
            ' Share is the number of peers buying the product over the peer count. For example, 3
            ' of 10 peers gives 30%, which is listed when Min Peers Buying is 20. With no peers
            ' there are no groups, so nothing is divided by zero.
            Dim missing = peerIds.SelectMany(Function(p) bought(p)).GroupBy(Function(l) CInt(l("itemid"))).
                Where(Function(g) Not own.ContainsKey(g.Key) AndAlso g.Count() * 100D / peerIds.Count >= minPeer).
                Select(Function(g) Enc(g.First()("itemname")) & " (" & Amt(g.Count() * 100D / peerIds.Count) & "%)").ToList()
            ' A product is lapsed when its last sale to the party is more than Lapsed After days
            ' before As On. For example, 121 days against 90 is lapsed.
            Dim lapsed = own.Values.Where(Function(l) (asOn - CDate(l("last"))).TotalDays > recentDays).
                Select(Function(l) Enc(l("itemname")) & " (" & ShowDate(CDate(l("last"))) & ")").ToList()
            ' Any other Show value lists every shown party, even one with nothing missing or
            ' lapsed.
            Select Case drpShow.SelectedValue
                Case "MISSING" : If missing.Count = 0 Then Continue For
                Case "LAPSED" : If lapsed.Count = 0 Then Continue For
                Case "ANY" : If missing.Count + lapsed.Count = 0 Then Continue For
            End Select
            ' Products Bought counts the distinct products the party bought in the window.
            rows.Add({Enc(party("accountname")), Enc(party("city")), Enc(party("peer")), CStr(own.Count), String.Join(", ", missing), String.Join(", ", lapsed)})
        Next
        Return HtmlTable({"Party", "City", "Peers", "Products Bought", "Missing Products (peers buying)", "Lapsed Products (last bought)"}, rows)
    End Function
End Class
