Imports System.Globalization

''' <summary>
''' The Insights pages' shared report frame. A page's code-behind inherits it, declares its own boxes and
''' overrides BuildReport (the report's HTML for the boxes as posted), ReportName (the Excel file's name) and,
''' to set its boxes and lists on the first visit, Prepare. The frame declares btnShow, btnExcel, pf (the party
''' filter) and ltReport (a page leaves these out of its own fields; a page without one leaves it Nothing) and
''' handles btnShow_Click (Show, Refresh), btnExcel_Click (Excel of the report) and Filter_Changed (the
''' filter's Ok and Clear, the AutoPostBack lists): each shows the report again.
''' </summary>
Public MustInherit Class InsightsReport
    Inherits System.Web.UI.Page

    Protected WithEvents btnShow As Button
    Protected WithEvents btnExcel As Button
    Protected WithEvents pf As ASP.partyfilter_ascx
    Protected WithEvents ltReport As Literal

    ''' <summary>Debit-positive amount of the voucher aliased v (schema.sql's convention).</summary>
    Protected Shared ReadOnly Signed As String = PartyLedger.SignedSql(True, True)

    ''' <summary>The report's HTML for the boxes as they are posted (texts from the books encoded).</summary>
    Protected MustOverride Function BuildReport() As String

    ''' <summary>The Excel file's name.</summary>
    Protected MustOverride ReadOnly Property ReportName As String

    ''' <summary>Sets the page's boxes and lists on the first visit.</summary>
    Protected Overridable Sub Prepare()
    End Sub

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If Not IsPostBack Then Prepare()
    End Sub

    Protected Overridable Sub ShowReport()
        ltReport.Text = BuildReport()
    End Sub

    Protected Sub btnShow_Click(sender As Object, e As EventArgs)
        ShowReport()
    End Sub

    Protected Sub Filter_Changed(sender As Object, e As EventArgs)
        ShowReport()
    End Sub

    Protected Sub btnExcel_Click(sender As Object, e As EventArgs)
        Export.Excel(Response, Text.RegularExpressions.Regex.Replace(BuildReport(), "<input[^>]*>", ""), ReportName) ' without the rows' checkboxes
    End Sub

    Protected ReadOnly Property CompanyNo As Integer
        Get
            Return CInt(Session("CompanyNo"))
        End Get
    End Property

    ''' <summary>The date a TextMode=Date box posts (yyyy-MM-dd); today when it is empty or not a date.</summary>
    Protected Shared Function DateOf(box As TextBox) As Date
        Dim value As Date
        Return If(Date.TryParseExact(box.Text.Trim(), "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, value), value, Today)
    End Function

    ''' <summary>A date as a TextMode=Date box shows it.</summary>
    Protected Shared Function BoxDate(value As Date) As String
        Return value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A date as the reports show it (dd/MM/yyyy).</summary>
    Protected Shared Function ShowDate(value As Date) As String
        Return value.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The number in a box; the fallback when it is empty or not a number.</summary>
    Protected Shared Function NumberOf(box As TextBox, fallback As Decimal) As Decimal
        Dim value As Decimal
        Return If(Decimal.TryParse(box.Text.Trim(), NumberStyles.Number, CultureInfo.InvariantCulture, value), value, fallback)
    End Function

    ''' <summary>The party filter's condition on the accounts row aliased so (PartyFilter.Where); "" without a filter.</summary>
    Protected Function PartyWhere(accountAlias As String, values As List(Of Object)) As String
        Return If(pf Is Nothing, "", pf.Where(accountAlias, values))
    End Function

    Protected Shared Function Enc(text As Object) As String
        Return HttpUtility.HtmlEncode(Convert.ToString(text))
    End Function

    Protected Shared Function Amt(value As Decimal) As String
        Return value.ToString("#,##0.00", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A plain table (Excel takes it as it is); the cells are HTML already encoded.</summary>
    Protected Shared Function HtmlTable(headers As IEnumerable(Of String), rows As IEnumerable(Of String())) As String
        Dim html As New System.Text.StringBuilder("<table class=""rp-table"" border=""1""><tr>")
        For Each caption In headers
            html.Append("<th>" & caption & "</th>")
        Next
        html.Append("</tr>")
        Dim count = 0
        For Each row In rows
            html.Append("<tr><td>" & String.Join("</td><td>", row) & "</td></tr>")
            count += 1
        Next
        If count = 0 Then html.Append("<tr><td colspan=""" & headers.Count() & """>No records found.</td></tr>")
        Return html.Append("</table>").ToString()
    End Function
End Class
