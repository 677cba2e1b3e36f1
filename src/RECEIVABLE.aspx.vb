''' <summary>The Receivable report (~/RECEIVABLE.aspx): what the parties of the DEBTORS groups owe.</summary>
Public Class RECEIVABLE
    Inherits ReceivableBase

    Protected WithEvents hdnSelected As HtmlInputHidden
    Protected WithEvents lblrefparty As Label
    Protected WithEvents drppageoriantation As DropDownList

    ''' <summary>The orientation chosen in the popup, for the PDF and the ledger sent.</summary>
    Protected Overrides ReadOnly Property Landscape As Boolean
        Get
            Return drppageoriantation.SelectedValue = "landscape"
        End Get
    End Property
End Class
