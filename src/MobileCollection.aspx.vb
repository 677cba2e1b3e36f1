''' <summary>Mobile Collection (~/MobileCollection.aspx): Collection with a WhatsApp chat link to the party's number.</summary>
Public Class MobileCollection
    Inherits CollectionPage

    Protected WithEvents lblmobile As Label
    Protected WithEvents lblmobileLink As HyperLink
    Protected WithEvents HDNBILLPENDING As HiddenField
    Protected WithEvents HDNFREIGHTPENDING As HiddenField

    Protected Overrides ReadOnly Property ReportTitle As String
        Get
            Return "Mobile Collection"
        End Get
    End Property

    ''' <summary>The number, and the chat link to it (a 10-digit number is taken as Indian: 91 first).</summary>
    Protected Overrides Sub ShowMobile(mobile As String)
        lblmobile.Text = HttpUtility.HtmlEncode(mobile)
        Dim digits = New String(mobile.Where(AddressOf Char.IsDigit).ToArray())
        lblmobileLink.NavigateUrl = If(digits = "", "", "https://wa.me/" & If(digits.Length = 10, "91", "") & digits)
        lblmobileLink.Text = If(digits = "", "", "WhatsApp")
    End Sub
End Class
