Imports System.Globalization

''' <summary>
''' The toolbar and the eight filters the Receivable family shares (Receivable, Payable, Collection,
''' Mobile Collection, Reminder): format list, as-on date, Freight / Bill / Over Due ticks, Refresh,
''' Excel, PDF, and the Ref. Party, Salesman, Party, City, Area, State, Column and Group lists with
''' their Ok buttons. A page inherits it, says which parties it reports (Nature) and writes its report
''' (ReportHtml); the report is built again on every request, into LTRGRDRECEIVABLE, from Report().
''' </summary>
Public MustInherit Class PartyReportPage
    Inherits System.Web.UI.Page

    Protected WithEvents drprecformatename As DropDownList
    Protected WithEvents txtDate As TextBox
    Protected WithEvents cal1 As Global.AjaxControlToolkit.CalendarExtender
    Protected WithEvents chkfreight As CheckBox
    Protected WithEvents chkbill As CheckBox
    Protected WithEvents chkoverdue As CheckBox
    Protected WithEvents btnrefresh As Button
    Protected WithEvents btnexcel As Button
    Protected WithEvents btnpdf As Button
    Protected WithEvents btnPrintLedger As Button
    Protected WithEvents txtrefparty As TextBox
    Protected WithEvents selectallrefparty As CheckBox
    Protected WithEvents chkrefparty As CheckBoxList
    Protected WithEvents btnrefpokk As Button
    Protected WithEvents btnrefpcancel As Button
    Protected WithEvents txtsalesman As TextBox
    Protected WithEvents selectallsalesman As CheckBox
    Protected WithEvents chksalesman As CheckBoxList
    Protected WithEvents btnsalok As Button
    Protected WithEvents btnsalcancel As Button
    Protected WithEvents TXTPARTY As TextBox
    Protected WithEvents selectallparty As CheckBox
    Protected WithEvents chkparty As CheckBoxList
    Protected WithEvents btnpartyok As Button
    Protected WithEvents btnpartycancel As Button
    Protected WithEvents txtcity As TextBox
    Protected WithEvents chkallcity As CheckBox
    Protected WithEvents chkcity As CheckBoxList
    Protected WithEvents btnokcity As Button
    Protected WithEvents btncanclecity As Button
    Protected WithEvents txtarea As TextBox
    Protected WithEvents chkallarea As CheckBox
    Protected WithEvents chkarea As CheckBoxList
    Protected WithEvents Btnokarea As Button
    Protected WithEvents Btncancelarea As Button
    Protected WithEvents txtstate As TextBox
    Protected WithEvents chkallstate As CheckBox
    Protected WithEvents chkstate As CheckBoxList
    Protected WithEvents btnokstate As Button
    Protected WithEvents Btncanclestate As Button
    Protected WithEvents txtcol As TextBox
    Protected WithEvents chkallcol As CheckBox
    Protected WithEvents chkcol As CheckBoxList
    Protected WithEvents btnokcol As Button
    Protected WithEvents btncanclecol As Button
    Protected WithEvents txtgroup As TextBox
    Protected WithEvents chkallgroup As CheckBox
    Protected WithEvents chkgroup As CheckBoxList
    Protected WithEvents btnokgroup As Button
    Protected WithEvents Button2 As Button
    Protected WithEvents LTRGRDRECEIVABLE As Literal

    ''' <summary>The extra columns of chkcol and the account field each shows.</summary>
    Protected Shared ReadOnly ExtraColumns As New Dictionary(Of String, String) From {
        {"CityName", "city"}, {"AreaName", "area"}, {"MobileNumber", "mobile1"}, {"MobileNumber2", "mobile2"}}

    ''' <summary>"DEBTORS" (receivable) or "CREDITORS" (payable).</summary>
    Protected Overridable ReadOnly Property Nature As String
        Get
            Return "DEBTORS"
        End Get
    End Property

    ''' <summary>The name of the Excel and PDF files.</summary>
    Protected MustOverride ReadOnly Property ReportTitle As String

    ''' <summary>The report as shown (with row checkboxes) or for a download (plain tables).</summary>
    Protected MustOverride Function ReportHtml(forExport As Boolean) As String

    ''' <summary>The PDF's orientation; portrait unless a page offers a choice.</summary>
    Protected Overridable ReadOnly Property Landscape As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property CompanyNo As Integer
        Get
            Return CInt(Session("CompanyNo"))
        End Get
    End Property

    ''' <summary>The as-on date of txtDate (dd/MM/yyyy); today when it can't be read.</summary>
    Protected ReadOnly Property AsOn As Date
        Get
            Dim d As Date
            Return If(Date.TryParseExact(txtDate.Text.Trim(), "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, d), d, Today)
        End Get
    End Property

    Protected ReadOnly Property HasFreight As Boolean
        Get
            Return CBool(Db.Scalar("select hasfreight from company where field01 = @p0", CompanyNo))
        End Get
    End Property

    Protected ReadOnly Property WithBill As Boolean
        Get
            Return chkbill.Checked
        End Get
    End Property

    Protected ReadOnly Property WithFreight As Boolean
        Get
            Return chkfreight.Checked AndAlso chkfreight.Visible
        End Get
    End Property

    Protected ReadOnly Property OverdueOnly As Boolean
        Get
            Return chkoverdue.Checked
        End Get
    End Property

    Protected Overrides Sub OnLoad(e As EventArgs)
        If Not IsPostBack Then
            txtDate.Text = Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            FillFilters()
        End If
        chkfreight.Visible = HasFreight
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>The report, built again from the books on every request (after the postback's handlers).</summary>
    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        txtDate.Text = AsOn.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        LTRGRDRECEIVABLE.Text = ReportHtml(False)
        chkoverdue.Enabled = True
    End Sub

    ''' <summary>The lists of the filters, from the parties of the page's groups; ticks are kept.</summary>
    Protected Sub FillFilters()
        FillFilters(CompanyNo, Nature, chkrefparty, chksalesman, chkparty, chkcity, chkarea, chkstate, chkgroup)
    End Sub

    ''' <summary>The seven filter lists, from the company's parties of the groups of a nature ("": of every group); ticks are kept.</summary>
    Public Shared Sub FillFilters(companyNo As Integer, nature As String, chkrefparty As CheckBoxList, chksalesman As CheckBoxList, chkparty As CheckBoxList,
                                  chkcity As CheckBoxList, chkarea As CheckBoxList, chkstate As CheckBoxList, chkgroup As CheckBoxList)
        For Each pair In {Tuple.Create(chkrefparty, "refparty"), Tuple.Create(chksalesman, "salesman"), Tuple.Create(chkcity, "city"), Tuple.Create(chkarea, "area"),
                          Tuple.Create(chkstate, "state"), Tuple.Create(chkparty, "party"), Tuple.Create(chkgroup, "group")}
            FilterLists.Fill(pair.Item1, companyNo, pair.Item2, nature)
        Next
    End Sub

    Friend Shared Sub Fill(list As CheckBoxList, rows As DataTable)
        Dim ticked = list.Items.Cast(Of ListItem)().Where(Function(i) i.Selected).Select(Function(i) i.Value).ToList()
        list.Items.Clear()
        For Each row As DataRow In rows.Rows
            Dim value = Ui.PostKey(row(1))
            list.Items.Add(New ListItem(HttpUtility.HtmlEncode(row(0)), value) With {.Selected = ticked.Contains(value)})
        Next
    End Sub

    ''' <summary>Keeps the ticked items of a list (all of them with its Select All) as the filter the report applies.</summary>
    Private Sub Apply(list As CheckBoxList, selectAll As CheckBox)
        ViewState("filter" & list.ID) = FilterLists.Ticked(list, selectAll)
    End Sub

    ''' <summary>The applied filter of a list: the values kept by its Ok (empty: no filter).</summary>
    Protected Function Applied(list As CheckBoxList) As String()
        Return If(CType(ViewState("filter" & list.ID), String()), New String() {})
    End Function

    ''' <summary>Whether the party's value passes the list's filter: nothing or every item applied keeps every party.</summary>
    Private Function Keeps(list As CheckBoxList, value As Object) As Boolean
        Return FilterLists.Keeps(Applied(list), list, value)
    End Function

    ''' <summary>The page's parties with their pending bills as on txtDate, narrowed by the applied filters.</summary>
    Protected Function Report() As List(Of PartyPending)
        Return Receivables.Parties(CompanyNo, Nature, AsOn).Where(Function(p) Keeps(chkrefparty, p.Account("refparty")) AndAlso Keeps(chksalesman, p.Account("salesman")) AndAlso
            Keeps(chkparty, p.Id) AndAlso Keeps(chkcity, p.Account("city")) AndAlso Keeps(chkarea, p.Account("area")) AndAlso
            Keeps(chkstate, p.Account("state")) AndAlso Keeps(chkgroup, p.Account("groupid"))).ToList()
    End Function

    ''' <summary>The extra columns added with the column list's Ok (chkcol texts).</summary>
    Protected Function Columns() As String()
        Return Applied(chkcol)
    End Function

    ''' <summary>Header cells of the extra columns.</summary>
    Protected Function ColumnHeads() As String
        Return String.Concat(Columns().Select(Function(c) "<th>" & HttpUtility.HtmlEncode(c) & "</th>"))
    End Function

    ''' <summary>The party's cells of the extra columns (or empty cells for a row of no party).</summary>
    Protected Function ColumnCells(party As PartyPending) As String
        Return String.Concat(Columns().Select(Function(c) "<td>" & If(party Is Nothing, "", HttpUtility.HtmlEncode(party.Account(ExtraColumns(c)))) & "</td>"))
    End Function

    Protected Sub btnrefpokk_Click(sender As Object, e As EventArgs)
        Apply(chkrefparty, selectallrefparty)
    End Sub

    Protected Sub btnsalok_Click(sender As Object, e As EventArgs)
        Apply(chksalesman, selectallsalesman)
    End Sub

    Protected Sub btnpartyok_Click(sender As Object, e As EventArgs)
        Apply(chkparty, selectallparty)
    End Sub

    Protected Sub btnokcity_Click(sender As Object, e As EventArgs)
        Apply(chkcity, chkallcity)
    End Sub

    Protected Sub Btnokarea_Click(sender As Object, e As EventArgs)
        Apply(chkarea, chkallarea)
    End Sub

    Protected Sub btnokstate_Click(sender As Object, e As EventArgs)
        Apply(chkstate, chkallstate)
    End Sub

    Protected Sub btnokgroup_Click(sender As Object, e As EventArgs)
        Apply(chkgroup, chkallgroup)
    End Sub

    Protected Sub btnokcol_Click(sender As Object, e As EventArgs)
        Apply(chkcol, chkallcol)
    End Sub

    ''' <summary>Reads the books again: the filter lists (ticks kept); the report is built afresh anyway.</summary>
    Protected Sub btnrefresh_Click(sender As Object, e As EventArgs)
        FillFilters()
    End Sub

    Protected Sub btnexcel_Click(sender As Object, e As EventArgs)
        Export.Excel(Response, ReportHtml(True), ReportTitle)
    End Sub

    Protected Sub btnpdf_Click(sender As Object, e As EventArgs)
        Export.Pdf(Response, ReportHtml(True), ReportTitle, Landscape)
    End Sub

    ' The format, date and ticks post back on change; the report is built in OnPreRender.
    Protected Sub drprecformatename_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    Protected Sub txtDate_TextChanged(sender As Object, e As EventArgs)
    End Sub

    Protected Sub chkfreight_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Protected Sub chkbill_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Protected Sub chkoverdue_CheckedChanged(sender As Object, e As EventArgs)
    End Sub
End Class
