''' <summary>The Payable report (~/Payable.aspx): what the company owes the parties of the CREDITORS groups.</summary>
Public Class Payable
    Inherits ReceivableBase

    Protected Overrides ReadOnly Property Nature As String
        Get
            Return "CREDITORS"
        End Get
    End Property
End Class
