''' <summary>Reminder (~/Reminder.aspx): Collection with the Reminder (RM) WhatsApp templates listed.</summary>
Public Class Reminder
    Inherits CollectionPage

    Protected WithEvents lblmobile As Label
    Protected WithEvents drpselectformate As DropDownList
    Protected WithEvents hdnSelectedRows As HiddenField

    Protected Overrides ReadOnly Property ReportTitle As String
        Get
            Return "Reminder"
        End Get
    End Property

    ''' <summary>
    ''' The base load runs first. Templates are bound only on the first request, because rebinding
    ''' on a postback would reset the format the user picked.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        If IsPostBack Then Return
        ' The dropdown lists only the company's WhatsApp templates of kind "RM". Each item shows
        ' the name and carries the id as its value.
        drpselectformate.DataSource = WhatsApp.Templates(CompanyNo, "RM")
        drpselectformate.DataTextField = "name"
        drpselectformate.DataValueField = "id"
        drpselectformate.DataBind()
    End Sub

    ''' <summary>
    ''' The number is HTML-encoded before it reaches the label.
    ''' </summary>
    Protected Overrides Sub ShowMobile(mobile As String)
        lblmobile.Text = HttpUtility.HtmlEncode(mobile)
    End Sub
End Class
