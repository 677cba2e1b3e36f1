''' <summary>
''' The frame the Buying Pattern and Performance pages share: their six party filter lists (Ok, Clear
''' filters), Show and Excel of the report in ltReport. A page gives Report() and ReportName, and sets its
''' own boxes in Prepare() on the first visit.
''' </summary>
Public MustInherit Class FilterListReport
    Inherits System.Web.UI.Page

    Protected WithEvents btnShow As Button
    Protected WithEvents btnExcel As Button
    Protected WithEvents chkGroup As CheckBoxList
    Protected WithEvents chkCity As CheckBoxList
    Protected WithEvents chkArea As CheckBoxList
    Protected WithEvents chkState As CheckBoxList
    Protected WithEvents chkRefParty As CheckBoxList
    Protected WithEvents pnlRefParty As Panel
    Protected WithEvents chkSalesman As CheckBoxList
    Protected WithEvents pnlSalesman As Panel
    Protected WithEvents btnClearFilters As LinkButton
    Protected WithEvents ltReport As Literal

    ''' <summary>The report's HTML.</summary>
    Protected MustOverride Function Report() As String

    ''' <summary>The Excel file's name.</summary>
    Protected MustOverride ReadOnly Property ReportName As String

    Protected Overridable Sub Prepare()
    End Sub

    Protected ReadOnly Property Filters As PartyFilterLists
        Get
            Return New PartyFilterLists(chkGroup, chkCity, chkArea, chkState, chkRefParty, chkSalesman)
        End Get
    End Property

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If IsPostBack Then Return
        Prepare()
        Filters.Fill(CInt(Session("CompanyNo")), pnlRefParty, pnlSalesman)
        ltReport.Text = Report()
    End Sub

    Protected Sub btnShow_Click(sender As Object, e As EventArgs)
        ltReport.Text = Report()
    End Sub

    Protected Sub Filter_Changed(sender As Object, e As EventArgs)
        ltReport.Text = Report()
    End Sub

    Protected Sub btnClearFilters_Click(sender As Object, e As EventArgs)
        Filters.Clear()
        ltReport.Text = Report()
    End Sub

    Protected Sub btnExcel_Click(sender As Object, e As EventArgs)
        Export.Excel(Response, Report(), ReportName)
    End Sub
End Class
