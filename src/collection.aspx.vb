''' <summary>Collection (~/collection.aspx): the pending receivables, each party's call log opened from its row.</summary>
Public Class collection
    Inherits CollectionPage

    Protected WithEvents lblmobile As HyperLink
    Protected WithEvents HDNBILLPENDING As HiddenField
    Protected WithEvents HDNFREIGHTPENDING As HiddenField

    Protected Overrides ReadOnly Property ReportTitle As String
        Get
            Return "Collection"
        End Get
    End Property

    ''' <summary>The number as a tel: link, to call the party.</summary>
    Protected Overrides Sub ShowMobile(mobile As String)
        lblmobile.Text = HttpUtility.HtmlEncode(mobile)
        lblmobile.NavigateUrl = "tel:" & mobile
    End Sub
End Class
