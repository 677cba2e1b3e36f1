''' <summary>Stock (~/Stock.aspx): each item's stock on hand at the open year's end (opening + in - out), with its group.</summary>
Public Class Stock
    Inherits System.Web.UI.Page

    Protected WithEvents btnrefresh As Button
    Protected WithEvents btnexcel As Button
    Protected WithEvents btnpdf As Button
    Protected WithEvents btnPrintLedger As Button
    Protected WithEvents ltstock As Literal

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        ' Only the first request builds the table here; on later postbacks it is rebuilt only by
        ' Refresh.
        If Not IsPostBack Then ltstock.Text = Report()
    End Sub

    Protected Sub btnrefresh_Click(sender As Object, e As EventArgs)
        ltstock.Text = Report()
    End Sub

    Protected Sub btnexcel_Click(sender As Object, e As EventArgs)
        ' Each export builds the report again instead of reusing the shown table, so it reflects
        ' the data at the moment of the click.
        Export.Excel(Response, Report(), "Stock")
    End Sub

    Protected Sub btnpdf_Click(sender As Object, e As EventArgs)
        Export.Pdf(Response, Report(), "Stock")
    End Sub

    Private Function Report() As String
        Dim rows As New List(Of String())
        For Each row As DataRow In ProductReports.StockRows("", New List(Of Object) From {Session("CompanyNo"), Session("YearFrom"), Session("YearTo")}).Rows
            ' Each row is product, group, opening, in and out, and the last column is StockOf's
            ' value for the whole row.
            rows.Add({row("itemname"), row("groupname").ToString(), Qty(row("opening")), Qty(row("inqty")), Qty(row("outqty")), Qty(StockOf(row))})
        Next
        Return HtmlTable(Session("CompanyName") & " - Stock", {"Product", "Group", "Opening", "In", "Out", "Stock"}, rows)
    End Function
End Class
