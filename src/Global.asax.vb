''' <summary>The site's application class (global.asax).</summary>
Public Class [Global]
    Inherits System.Web.HttpApplication
End Class
