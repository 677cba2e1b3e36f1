Imports System.Globalization
Imports System.Text

''' <summary>
''' What the product reports share (Stock, Non Moving Product, Product GP, Product Analysis): the product
''' group and category filters, each item's stock and the plain report table.
''' Stock comes in with 'Purchase' and 'Credit Note' (sales return) lines and goes out with 'Sales' and
''' 'Debit Note' (purchase return) lines up to the open year's end.
''' </summary>
Public Module ProductReports

    ''' <summary>Fills the group and category check lists with the open company's.</summary>
    Public Sub BindFilters(companyNo As Integer, groups As CheckBoxList, categories As CheckBoxList)
        Bind(groups, Db.Table("select field01, field02 from itemgroups where companyno = @p0 order by field02", companyNo))
        Bind(categories, Db.Table("select field01, field02 from itemcategories where companyno = @p0 order by field02", companyNo))
    End Sub

    Private Sub Bind(list As CheckBoxList, rows As DataTable)
        list.DataSource = rows
        list.DataTextField = "field02"
        list.DataValueField = "field01"
        list.DataBind()
    End Sub

    ''' <summary>Shows the ticked names in the list's box (what the lost script did).</summary>
    Public Sub ShowChosen(box As TextBox, list As CheckBoxList)
        box.Text = String.Join(", ", From item As ListItem In list.Items Where item.Selected Select item.Text)
    End Sub

    ''' <summary>SQL conditions on the item (alias i) for the ticked groups and categories (none ticked: all); adds their values.</summary>
    Public Function FilterSql(groups As CheckBoxList, categories As CheckBoxList, values As List(Of Object)) As String
        Return Condition("i.groupid", groups, values) & Condition("i.categoryid", categories, values)
    End Function

    Private Function Condition(column As String, list As CheckBoxList, values As List(Of Object)) As String
        Dim ids = (From item As ListItem In list.Items Where item.Selected Select CInt(item.Value)).ToArray()
        If ids.Length = 0 Then Return ""
        values.Add(ids)
        Return " and " & column & " = any(@p" & (values.Count - 1) & ")"
    End Function

    ''' <summary>
    ''' Each item of the company with its group, category, opening, in, out, stock and last sale up to the year's end;
    ''' values are companyNo, year from, year to and then those of the extra conditions on i.
    ''' </summary>
    Public Function StockRows(where As String, values As List(Of Object)) As DataTable
        Return Db.Table("select i.itemname, g.field02 as groupname, c.field02 as categoryname, " &
            "i.openingqty + coalesce((select sum(o.qty) from item_opening o where o.productid = i.field01), 0) as opening, " &
            "coalesce(sum(vi.qty) filter (where v.field98 in ('Purchase', 'Credit Note')), 0) as inqty, " &
            "coalesce(sum(vi.qty) filter (where v.field98 in ('Sales', 'Debit Note')), 0) as outqty, " &
            "max(v.field02) filter (where v.field98 = 'Sales') as lastsale " &
            "from items i left join itemgroups g on g.field01 = i.groupid left join itemcategories c on c.field01 = i.categoryid " &
            "left join voucher_items vi on vi.itemid = i.field01 " &
            "left join vouchers v on v.field01 = vi.voucherid and v.field02 <= @p2 " &
            "where i.companyno = @p0" & where &
            " group by i.field01, i.itemname, g.field02, c.field02, i.openingqty order by g.field02, i.itemname", values.ToArray())
    End Function

    ''' <summary>A row's stock on hand: opening + in - out.</summary>
    Public Function StockOf(row As DataRow) As Decimal
        Return CDec(row("opening")) + CDec(row("inqty")) - CDec(row("outqty"))
    End Function

    Public Function Qty(value As Object) As String
        Return CDec(value).ToString("0.###", CultureInfo.InvariantCulture)
    End Function

    Public Function Amount(value As Object) As String
        Return CDec(value).ToString("0.00", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A date box's dd/MM/yyyy text, or Nothing.</summary>
    Public Function ParseDate(text As String) As Date?
        Dim value As Date
        If Date.TryParseExact(text.Trim(), "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, value) Then Return value
        Return Nothing
    End Function

    ''' <summary>A plain table (no CSS, so the PDF shows it too) under a title; every cell is encoded here.</summary>
    Public Function HtmlTable(title As String, headers As String(), rows As List(Of String())) As String
        Dim html As New StringBuilder("<h3>" & HttpUtility.HtmlEncode(title) & "</h3><table border=""1"" cellpadding=""3""><tr>")
        For Each header In headers
            html.Append("<th>").Append(HttpUtility.HtmlEncode(header)).Append("</th>")
        Next
        html.Append("</tr>")
        For Each row In rows
            html.Append("<tr>")
            For Each cell In row
                html.Append("<td>").Append(HttpUtility.HtmlEncode(cell)).Append("</td>")
            Next
            html.Append("</tr>")
        Next
        Return html.Append("</table>").ToString()
    End Function
End Module
