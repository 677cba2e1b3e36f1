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

    Private ReadOnly Property Lists As PartyFilterLists
        Get
            Return New PartyFilterLists(chkGroup, chkCity, chkArea, chkState, chkRefParty, chkSalesman)
        End Get
    End Property

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If Not IsPostBack Then Lists.Fill(CInt(Session("CompanyNo")), pnlRefParty, pnlSalesman)
    End Sub

    Protected Sub Filter_Changed(sender As Object, e As EventArgs)
        RaiseEvent Changed(Me, EventArgs.Empty)
    End Sub

    Protected Sub btnClearFilters_Click(sender As Object, e As EventArgs)
        Lists.Clear()
        RaiseEvent Changed(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The SQL condition the ticked values set on the accounts row aliased so, e.g. " and trim(a.city) = any(@p3)",
    ''' or "" with nothing ticked. Its values are added to the given list, numbered after those already there.
    ''' </summary>
    Public Function Where(accountAlias As String, values As List(Of Object)) As String
        Return Lists.Condition(values, accountAlias)
    End Function
End Class
