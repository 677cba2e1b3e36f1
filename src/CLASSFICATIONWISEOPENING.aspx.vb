' Lists each opening stock row of the session's company with quantity, rate and amount, totals the
' amounts in the grid footer, and writes typed rates back. BindOpenings feeds the grid, and
' RowDataBound adds each data row's amount to the total field that the footer then shows, so the
' total is right only when the grid is bound in the same request. Save reads each row's rate box
' and data keys, runs the updates through one Db.InTransaction call, then binds again to show the
' stored rates.
Imports System.Globalization

''' <summary>
''' Product Opening Rate (~/CLASSFICATIONWISEOPENING.aspx): the opening stock per product and
''' classification (item_opening) with its rate; Update stores the typed rates, which Product GP uses for cost.
''' </summary>
Public Class CLASSFICATIONWISEOPENING
    Inherits System.Web.UI.Page

    Protected WithEvents Literalproductopening As Literal
    Protected WithEvents hfRates As HiddenField
    Protected WithEvents grdmaster As GridView
    Protected WithEvents btnSave As Button

    Private total As Decimal

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If Not IsPostBack Then BindOpenings()
    End Sub

    Private Sub BindOpenings()
        grdmaster.DataSource = Db.Table("select o.productid, o.classificationid, i.itemname as productname, c.field02 as clname, o.qty, o.rate, " &
                                        "round(o.qty * o.rate, 2) as amount from item_opening o " &
                                        "join items i on i.field01 = o.productid join classifications c on c.field01 = o.classificationid " &
                                        "where i.companyno = @p0 order by i.itemname, c.field02", Session("CompanyNo"))
        grdmaster.DataBind()
    End Sub

    Protected Sub grdmaster_RowDataBound(sender As Object, e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' Data rows are bound before the footer, so the total is complete when the footer is
            ' reached.
            total += CDec(DataBinder.Eval(e.Row.DataItem, "amount"))
        ElseIf e.Row.RowType = DataControlRowType.Footer Then
            CType(e.Row.FindControl("lblTotal"), Label).Text = total.ToString("N2")
        End If
    End Sub

    ''' <summary>The script that packed the rates into hfRates is lost: the rates are read from the grid's boxes.</summary>
    Protected Sub btnSave_Click(sender As Object, e As EventArgs)
        Db.InTransaction(
            Sub(execute)
                For Each row As GridViewRow In grdmaster.Rows
                    Dim rate As Decimal
                    ' A box that does not parse is skipped and keeps its stored rate; with the
                    ' invariant culture a dot is the decimal mark, and NumberStyles.Number also
                    ' allows thousands commas.
                    If Not Decimal.TryParse(CType(row.FindControl("txtrate"), TextBox).Text, NumberStyles.Number, CultureInfo.InvariantCulture, rate) Then Continue For
                    Dim keys = grdmaster.DataKeys(row.RowIndex).Values
                    ' The subquery limits the update to the company's own items, so keys of
                    ' another company's product change nothing.
                    execute("update item_opening set rate = @p0 where productid = @p1 and classificationid = @p2 " &
                            "and productid in (select field01 from items where companyno = @p3)",
                            {rate, keys("productid"), keys("classificationid"), Session("CompanyNo")})
                Next
            End Sub)
        BindOpenings()
    End Sub
End Class
