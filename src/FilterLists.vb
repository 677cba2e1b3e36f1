''' <summary>
''' The party filter lists of the Receivable family, Outstanding Analysis (new and old) and Inactive Party:
''' filled from the parties of a group nature ("": every group; PartyReportPage.Fill keeps the ticks, encodes the names and posts each value as its Ui.PostKey);
''' a page keeps the values applied by a list's Ok and keeps a party whose value is among them.
''' </summary>
Public Module FilterLists
    Private Const Parties As String = " from accounts a join acgroups g on g.field01 = a.groupid where a.companyno = @p0 and (@p1 = '' or g.nature = @p1)"

    ''' <summary>A list's items (text, value): names and ids for "party" and "group", else the distinct values of the account field.</summary>
    Public Function Rows(companyNo As Integer, field As String, Optional nature As String = "DEBTORS") As DataTable
        Select Case field
            Case "party" : Return Db.Table("select a.accountname, a.field01" & Parties & " order by 1, 2", companyNo, nature)
            Case "group" : Return Db.Table("select distinct g.field02, g.field01" & Parties & " order by 1, 2", companyNo, nature)
            Case Else : Return Db.Table("select distinct a." & field & ", a." & field & Parties & " and coalesce(a." & field & ", '') <> '' order by 1", companyNo, nature)
        End Select
    End Function

    Public Sub Fill(list As CheckBoxList, companyNo As Integer, field As String, Optional nature As String = "DEBTORS")
        PartyReportPage.Fill(list, Rows(companyNo, field, nature))
    End Sub

    ''' <summary>The ticked values of a list (every one when its Select All is ticked).</summary>
    Public Function Ticked(list As CheckBoxList, Optional selectAll As CheckBox = Nothing) As String()
        Return list.Items.Cast(Of ListItem)().Where(Function(i) i.Selected OrElse (selectAll IsNot Nothing AndAlso selectAll.Checked)).Select(Function(i) i.Value).ToArray()
    End Function

    ''' <summary>Whether a party's value passes the applied values: none or all of the list's items keep every party.</summary>
    Public Function Keeps(applied As String(), list As CheckBoxList, value As Object) As Boolean
        Return applied Is Nothing OrElse applied.Length = 0 OrElse applied.Length = list.Items.Count OrElse applied.Contains(Ui.PostKey(value))
    End Function
End Module
