' Page base class; its Button1 click handler performs no work.
Public Partial Class test
    Inherits System.Web.UI.Page
    Protected Sub Button1_Click(sender As Object, e As System.EventArgs)

    End Sub
End Class
