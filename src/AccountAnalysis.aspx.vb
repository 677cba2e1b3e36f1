''' <summary>
''' Markup wires the refresh, Excel and PDF clicks here; Print never posts back.
''' </summary>
Public Class AccountAnalysis
    Inherits System.Web.UI.Page

End Class
