''' <summary>
''' AutoEventWireup is off, so page events need Handles; markup calls btnupdate_Click.
''' </summary>
Public Class SUBKEY
    Inherits System.Web.UI.Page

End Class
