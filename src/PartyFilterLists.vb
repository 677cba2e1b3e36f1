''' <summary>
''' The party filter lists the Buying Pattern and Performance pages and the Insights party filter share
''' (group, city, area, state, reference party, salesman): filled from the company's parties and read into
''' a condition on their parties. No box ticked in a list means no narrowing by it.
''' </summary>
Public Class PartyFilterLists
    Private Shared ReadOnly Columns As String() = {"a.groupid::text", "trim(a.city)", "trim(a.area)", "trim(a.state)", "trim(a.refparty)", "trim(a.salesman)"}
    Private ReadOnly lists As CheckBoxList()

    Public Sub New(group As CheckBoxList, city As CheckBoxList, area As CheckBoxList, state As CheckBoxList, refParty As CheckBoxList, salesman As CheckBoxList)
        lists = {group, city, area, state, refParty, salesman}
    End Sub

    ''' <summary>Fills the lists; the reference party and salesman panels show only when the books have some.</summary>
    Public Sub Fill(companyNo As Integer, refPartyPanel As Panel, salesmanPanel As Panel)
        lists(0).DataSource = Db.Table("select field01::text as value, field02 as name from acgroups where companyno = @p0 order by field02", companyNo)
        For i = 1 To lists.Length - 1
            lists(i).DataSource = Db.Table("select distinct " & Columns(i) & " as value, " & Columns(i) & " as name from accounts a where a.companyno = @p0 and coalesce(" & Columns(i) & ", '') <> '' order by 1", companyNo)
        Next
        For Each list In lists
            list.DataValueField = "value"
            list.DataTextField = "name"
            list.DataBind()
            For Each item As ListItem In list.Items
                item.Text = HttpUtility.HtmlEncode(item.Text) ' a CheckBoxList writes its labels as they are
                item.Value = Ui.PostKey(item.Value) ' and posts its values back, where a name may be refused
            Next
        Next
        refPartyPanel.Visible = lists(4).Items.Count > 0
        salesmanPanel.Visible = lists(5).Items.Count > 0
    End Sub

    ''' <summary>" and ..." on the accounts row so aliased, for each list with ticked boxes; its values are added to values.</summary>
    Public Function Condition(values As List(Of Object), Optional accountAlias As String = "a") As String
        Dim sql = ""
        For i = 0 To lists.Length - 1
            Dim chosen = lists(i).Items.Cast(Of ListItem)().Where(Function(item) item.Selected).Select(Function(item) Ui.FromPostKey(item.Value)).ToArray()
            If chosen.Length = 0 Then Continue For
            sql &= " and " & Columns(i).Replace("a.", accountAlias & ".") & " = any(@p" & values.Count & ")"
            values.Add(chosen)
        Next
        Return sql
    End Function

    Public Sub Clear()
        For Each list In lists
            list.ClearSelection()
        Next
    End Sub
End Class
