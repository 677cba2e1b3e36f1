''' <summary>
''' AutoEventWireup is off, so page events need Handles; lblwalogin fills the help box.
''' </summary>
Public Class LinkWhatsApp
    Inherits System.Web.UI.Page

End Class
