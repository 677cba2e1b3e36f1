''' <summary>The site's application class (global.asax).</summary>
Public Class [Global]
    Inherits System.Web.HttpApplication

    ''' <summary>Every page gets its HTML5 text boxes written whole before it renders (Ui.TypeTextBoxes).</summary>
    Protected Sub Application_PreRequestHandlerExecute(sender As Object, e As EventArgs)
        Dim page = TryCast(Context.Handler, Page)
        If page IsNot Nothing Then AddHandler page.PreRenderComplete, Sub() Ui.TypeTextBoxes(page)
    End Sub
End Class
