''' <summary>
''' The Insights pages' party filter (~/PartyFilter.ascx): Group, City, Area, State, Referred by and Salesman
''' lists from the open company's parties. Ok and Clear filters raise Changed; the page asks Where() which
''' parties pass.
''' </summary>
Public Class PartyFilter
    Inherits System.Web.UI.UserControl

    Protected WithEvents chkGroup As CheckBoxList
    Protected WithEvents chkCity As CheckBoxList
    Protected WithEvents chkArea As CheckBoxList
    Protected WithEvents chkState As CheckBoxList
    Protected WithEvents chkRefParty As CheckBoxList
    Protected WithEvents pnlRefParty As Panel
    Protected WithEvents chkSalesman As CheckBoxList
    Protected WithEvents pnlSalesman As Panel
    Protected WithEvents btnClearFilters As LinkButton

    ''' <summary>Raised when a list's Ok or Clear filters is clicked.</summary>
    Public Event Changed As EventHandler

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If IsPostBack Then Return
        Dim companyNo = Session("CompanyNo")
        Fill(chkGroup, Db.Table("select field01::text as v, field02 as t from acgroups where companyno = @p0 order by field02", companyNo))
        For Each pair In TextLists()
            Fill(pair.List, Db.Table("select distinct trim(" & pair.Col & ") as v, trim(" & pair.Col & ") as t from accounts where companyno = @p0 and trim(coalesce(" & pair.Col & ", '')) <> '' order by 1", companyNo))
        Next
    End Sub

    ''' <summary>The lists of the accounts' text columns, with their column.</summary>
    Private Function TextLists() As (List As CheckBoxList, Col As String)()
        Return {(chkCity, "city"), (chkArea, "area"), (chkState, "state"), (chkRefParty, "refparty"), (chkSalesman, "salesman")}
    End Function

    Private Sub Fill(list As CheckBoxList, rows As DataTable)
        list.DataTextField = "t"
        list.DataValueField = "v"
        list.DataSource = rows
        list.DataBind()
        For Each item As ListItem In list.Items
            item.Text = HttpUtility.HtmlEncode(item.Text) ' a CheckBoxList writes its labels as they are
        Next
    End Sub

    Protected Sub Filter_Changed(sender As Object, e As EventArgs)
        RaiseEvent Changed(Me, EventArgs.Empty)
    End Sub

    Protected Sub btnClearFilters_Click(sender As Object, e As EventArgs)
        For Each list In {chkGroup, chkCity, chkArea, chkState, chkRefParty, chkSalesman}
            list.ClearSelection()
        Next
        RaiseEvent Changed(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The SQL condition the ticked values set on the accounts row aliased so, e.g. " and a.city = any(@p3)",
    ''' or "" with nothing ticked. Its values are added to the given list, numbered after those already there.
    ''' </summary>
    Public Function Where(accountAlias As String, values As List(Of Object)) As String
        Dim sql As New System.Text.StringBuilder()
        Dim ticked = Function(list As CheckBoxList) list.Items.Cast(Of ListItem)().Where(Function(i) i.Selected).Select(Function(i) i.Value).ToArray()
        Dim groups = ticked(chkGroup)
        If groups.Length > 0 Then
            sql.Append(" and " & accountAlias & ".groupid = any(@p" & values.Count & ")")
            values.Add(groups.Select(Function(g) CInt(g)).ToArray())
        End If
        For Each pair In TextLists()
            Dim chosen = ticked(pair.List)
            If chosen.Length = 0 Then Continue For
            sql.Append(" and trim(" & accountAlias & "." & pair.Col & ") = any(@p" & values.Count & ")")
            values.Add(chosen)
        Next
        Return sql.ToString()
    End Function
End Class
