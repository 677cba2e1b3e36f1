''' <summary>One line naming the current view (Mobile or Desktop) with a link to the other.</summary>
Public Class ViewSwitcher
    Inherits System.Web.UI.UserControl

    ''' <summary>Mobile when the request asks for it (?view=Mobile) or comes from a mobile browser.</summary>
    Protected ReadOnly Property CurrentView As String
        Get
            Dim asked = Request.QueryString("view")
            If Not String.IsNullOrEmpty(asked) Then Return If(asked.Equals("Mobile", StringComparison.OrdinalIgnoreCase), "Mobile", "Desktop")
            Return If(Request.Browser IsNot Nothing AndAlso Request.Browser.IsMobileDevice, "Mobile", "Desktop")
        End Get
    End Property

    Protected ReadOnly Property AlternateView As String
        Get
            Return If(CurrentView = "Mobile", "Desktop", "Mobile")
        End Get
    End Property

    ''' <summary>This page again, asking for the other view.</summary>
    Protected ReadOnly Property SwitchUrl As String
        Get
            Return Request.Path & "?view=" & AlternateView
        End Get
    End Property
End Class
