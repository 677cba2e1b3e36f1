Imports System.Globalization

''' <summary>
''' What the ledger pages (NewLedger, LEDGER, GroupLedger) share: the From–To boxes (dd/MM/yyyy, the open
''' year at first), the parties' balances for the period, the row whose ledger is open (its key comes in
''' __EVENTARGUMENT from the list's server-built links), Back/close, and the filters' Ok (the ticked items
''' kept as the filter).
''' </summary>
Public MustInherit Class LedgerBase
    Inherits System.Web.UI.Page

    Protected WithEvents txtfromdate As TextBox
    Protected WithEvents txttodate As TextBox
    Protected WithEvents btnCloseLedger As Button
    Protected WithEvents lblpartyname As Label
    Protected WithEvents lblrange As Label

    Protected ReadOnly Property CompanyNo As Integer
        Get
            Return CInt(Session("CompanyNo"))
        End Get
    End Property

    Protected ReadOnly Property FromDate As Date
        Get
            Return ReadDate(txtfromdate, CDate(Session("YearFrom")))
        End Get
    End Property

    Protected ReadOnly Property ToDate As Date
        Get
            Return ReadDate(txttodate, CDate(Session("YearTo")))
        End Get
    End Property

    ''' <summary>The key of the row whose ledger is open (a party id or a group's name); Nothing: the list.</summary>
    Protected Property Opened As String
        Get
            Return CStr(ViewState("opened"))
        End Get
        Set(value As String)
            ViewState("opened") = value
        End Set
    End Property

    Private Shared Function ReadDate(box As TextBox, fallback As Date) As Date
        Dim d As Date
        Return If(Date.TryParseExact(box.Text.Trim(), "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, d), d, fallback)
    End Function

    Protected Overrides Sub OnLoad(e As EventArgs)
        If Not IsPostBack Then
            txtfromdate.Text = CDate(Session("YearFrom")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            txttodate.Text = CDate(Session("YearTo")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        End If
        MyBase.OnLoad(e)
    End Sub

    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        txtfromdate.Text = FromDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        txttodate.Text = ToDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        lblrange.Text = txtfromdate.Text & " to " & txttodate.Text
    End Sub

    ''' <summary>
    ''' The company's parties with their opening (balance before From) and closing (balance at To) of the
    ''' chosen parts (bill, freight or both), earlier years included.
    ''' </summary>
    Protected Function Balances(withBill As Boolean, withFreight As Boolean) As DataTable
        Dim amount = PartyLedger.SignedSql(withBill, withFreight), opening = PartyLedger.OpeningSql(withBill, withFreight)
        Return Db.Table("select a.field01, a.accountname, a.city, a.area, a.state, a.mobile1, a.mobile2, a.salesman, a.refparty, a.groupid, " &
                        opening & " + coalesce(sum(" & amount & ") filter (where v.field02 < @p1), 0) as opening, " &
                        opening & " + coalesce(sum(" & amount & ") filter (where v.field02 <= @p2), 0) as closing " &
                        "from accounts a left join vouchers v on v.partyid = a.field01 where a.companyno = @p0 group by a.field01 order by a.accountname, a.field01",
                        CompanyNo, FromDate, ToDate)
    End Function

    ''' <summary>Opens the row whose key the list's link posted (__EVENTARGUMENT), else the one in the hidden field.</summary>
    Protected Sub Open(Optional hidden As HiddenField = Nothing)
        Dim key = Request.Form("__EVENTARGUMENT")
        If String.IsNullOrEmpty(key) AndAlso hidden IsNot Nothing Then key = hidden.Value Else key = Ui.FromPostKey(If(key, ""))
        Opened = If(key = "", Nothing, key)
    End Sub

    ''' <summary>A link that posts the row's key (as Ui.PostKey) back as the (hidden) open button's event argument.</summary>
    Protected Function RowLink(button As Control, key As String, text As Object) As String
        Return "<a href=""javascript:" & HttpUtility.HtmlAttributeEncode(ClientScript.GetPostBackEventReference(button, Ui.PostKey(key))) & """>" & HttpUtility.HtmlEncode(text) & "</a>"
    End Function

    Protected Shared Function Money(value As Object) As String
        Return "<td align=""right"">" & CDec(value).ToString("0.00", CultureInfo.InvariantCulture) & "</td>"
    End Function

    ''' <summary>Keeps the ticked items of a list (all of them with its Select All) as the filter.</summary>
    Protected Sub Apply(list As CheckBoxList, Optional selectAll As CheckBox = Nothing)
        ViewState("filter" & list.ID) = FilterLists.Ticked(list, selectAll)
    End Sub

    ''' <summary>The values kept by a list's Ok (empty: no filter).</summary>
    Protected Function Applied(list As CheckBoxList) As String()
        Return If(CType(ViewState("filter" & list.ID), String()), New String() {})
    End Function

    ''' <summary>Whether a value passes the list's filter: nothing or every item applied keeps every value.</summary>
    Protected Function Keeps(list As CheckBoxList, value As Object) As Boolean
        Return FilterLists.Keeps(Applied(list), list, value)
    End Function

    Protected Sub btnCloseLedger_Click(sender As Object, e As EventArgs)
        Opened = Nothing
    End Sub

    ' The dates post back on change; the page is built again in OnPreRender.
    Protected Sub txtfromdate_TextChanged(sender As Object, e As EventArgs)
    End Sub

    Protected Sub txttodate_TextChanged(sender As Object, e As EventArgs)
    End Sub
End Class
