' Reads the company number from the session and the company's login scope to build a WhatsApp
' scope, asks the configured API for that scope's status, and writes a linked, not-linked or
' unreachable message to lblwalogin.
Imports System.Net

Public Class LinkWhatsApp
    Inherits System.Web.UI.Page

    ''' <summary>Shows whether the WhatsApp API has a linked login for the company's login scope.</summary>
    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim companyNo = CInt(Session("CompanyNo"))
        Dim scope = WhatsApp.Scope(companyNo, Convert.ToString(Db.Scalar("select loginscope from company where field01 = @p0", companyNo)))
        Try
            Using client As New WebClient()
                ' The base URL setting has "status" appended directly, so it must end with a
                ' slash.
                Dim state = client.DownloadString(ConfigurationManager.AppSettings("WhatsAppApiUrl") & "status?scope=" & Uri.EscapeDataString(scope))
                ' Only the exact reply "LINKED" counts as linked; any other text shows the QR
                ' hint.
                lblwalogin.Text = HttpUtility.HtmlEncode(If(state = "LINKED", "WhatsApp is linked for " & scope & ".",
                    "WhatsApp is not linked for " & scope & ": scan the QR code of the WhatsApp API with the phone to link it."))
            End Using
        Catch ex As WebException
            ' Only WebException is caught here; other errors still propagate.
            lblwalogin.Text = HttpUtility.HtmlEncode("The WhatsApp API could not be reached: " & ex.Message)
        End Try
    End Sub
End Class
