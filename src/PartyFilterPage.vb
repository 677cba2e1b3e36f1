''' <summary>
''' What the old Outstanding Analysis and Inactive Party share: Excel, PDF and the six filter lists with
''' their Select All and Ok (Ref. Party on Button2, Salesman, City, Area, State, Group; the group list is
''' data-bound: chkgroup_DataBound). A list's Ok applies its ticks; the pages build their report again
''' from the books on every request (ReportHtml) and keep a party that passes every applied list (Keeps).
''' </summary>
Public MustInherit Class PartyFilterPage
    Inherits System.Web.UI.Page

    Protected WithEvents btnexcel As Button
    Protected WithEvents btnpdf As Button
    Protected WithEvents txtrefparty As TextBox
    Protected WithEvents selectallrefparty As CheckBox
    Protected WithEvents chkrefparty As CheckBoxList
    Protected WithEvents Button2 As Button
    Protected WithEvents btnrefpcancel As Button
    Protected WithEvents txtsalesman As TextBox
    Protected WithEvents selectallsalesman As CheckBox
    Protected WithEvents chksalesman As CheckBoxList
    Protected WithEvents btnsalok As Button
    Protected WithEvents btnsalcancel As Button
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
    Protected WithEvents txtgroup As TextBox
    Protected WithEvents chkallgroup As CheckBox
    Protected WithEvents chkgroup As CheckBoxList
    Protected WithEvents btnokgroup As Button
    Protected WithEvents Button3 As Button

    ''' <summary>The name of the Excel and PDF files.</summary>
    Protected MustOverride ReadOnly Property ReportTitle As String

    ''' <summary>The report as shown (with its links and tick boxes) or for a download (plain tables).</summary>
    Protected MustOverride Function ReportHtml(forExport As Boolean) As String

    Protected ReadOnly Property CompanyNo As Integer
        Get
            Return CInt(Session("CompanyNo"))
        End Get
    End Property

    ''' <summary>The filter lists from the books (ticks kept).</summary>
    Protected Overridable Sub FillFilters()
        For Each pair In {Tuple.Create(chkrefparty, "refparty"), Tuple.Create(chksalesman, "salesman"), Tuple.Create(chkcity, "city"), Tuple.Create(chkarea, "area"), Tuple.Create(chkstate, "state")}
            FilterLists.Fill(pair.Item1, CompanyNo, pair.Item2)
        Next
        chkgroup.DataSource = FilterLists.Rows(CompanyNo, "group")
        chkgroup.DataTextField = "field02"
        chkgroup.DataValueField = "field01"
        chkgroup.DataBind()
    End Sub

    ''' <summary>The group names come from the books: encoded; the applied groups stay ticked.</summary>
    Protected Sub chkgroup_DataBound(sender As Object, e As EventArgs)
        For Each item As ListItem In chkgroup.Items
            item.Text = HttpUtility.HtmlEncode(item.Text)
            item.Value = Ui.PostKey(item.Value)
            item.Selected = Applied(chkgroup).Contains(item.Value)
        Next
    End Sub

    ''' <summary>Keeps a list's ticks (all with its Select All) as the filter the report applies.</summary>
    Protected Sub Apply(list As CheckBoxList, selectAll As CheckBox)
        ViewState("filter" & list.ID) = FilterLists.Ticked(list, selectAll)
    End Sub

    Protected Function Applied(list As CheckBoxList) As String()
        Return If(CType(ViewState("filter" & list.ID), String()), New String() {})
    End Function

    ''' <summary>Whether the party (its account row) passes the applied filters.</summary>
    Protected Overridable Function Keeps(account As DataRow) As Boolean
        Return FilterLists.Keeps(Applied(chkrefparty), chkrefparty, account("refparty")) AndAlso FilterLists.Keeps(Applied(chksalesman), chksalesman, account("salesman")) AndAlso
            FilterLists.Keeps(Applied(chkcity), chkcity, account("city")) AndAlso FilterLists.Keeps(Applied(chkarea), chkarea, account("area")) AndAlso
            FilterLists.Keeps(Applied(chkstate), chkstate, account("state")) AndAlso FilterLists.Keeps(Applied(chkgroup), chkgroup, account("groupid"))
    End Function

    Protected Sub Button2_Click(sender As Object, e As EventArgs)
        Apply(chkrefparty, selectallrefparty)
    End Sub

    Protected Sub btnsalok_Click(sender As Object, e As EventArgs)
        Apply(chksalesman, selectallsalesman)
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

    Protected Sub btnexcel_Click(sender As Object, e As EventArgs)
        Export.Excel(Response, ReportHtml(True), ReportTitle)
    End Sub

    Protected Sub btnpdf_Click(sender As Object, e As EventArgs)
        Export.Pdf(Response, ReportHtml(True), ReportTitle)
    End Sub
End Class
