''' <summary>A message box for the admin and user pages, which have no label to show one in.</summary>
Public Module Alerts

    Public Sub ShowAlert(page As Page, message As String)
        page.ClientScript.RegisterStartupScript(page.GetType(), "alert", "alert(" & HttpUtility.JavaScriptStringEncode(message, True) & ");", True)
    End Sub
End Module
