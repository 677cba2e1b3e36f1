''' <summary>Small page helpers every page shares.</summary>
Public Module Ui

    ''' <summary>
    ''' Sets a control's CSS display (e.g. "none", "block", "flex"). The old value is removed first:
    ''' under Mono, assigning a style that the control already has keeps the old value.
    ''' </summary>
    Public Sub SetDisplay(control As Control, value As String)
        Dim style As CssStyleCollection = Nothing
        If TypeOf control Is WebControl Then style = DirectCast(control, WebControl).Style
        If TypeOf control Is HtmlControl Then style = DirectCast(control, HtmlControl).Style
        If style Is Nothing Then Return
        style.Remove("display")
        style.Add("display", value)
    End Sub

    ''' <summary>Shows a message box when the page loads in the browser.</summary>
    Public Sub Alert(page As Page, message As String)
        Dim script = "alert('" & HttpUtility.JavaScriptStringEncode(message) & "');"
        If ScriptManager.GetCurrent(page) Is Nothing Then
            page.ClientScript.RegisterStartupScript(page.GetType(), "alert", script, True)
        Else
            ScriptManager.RegisterStartupScript(page, page.GetType(), "alert", script, True)
        End If
    End Sub

    ''' <summary>
    ''' A name from the books as a key a page can post back: nothing in it needs escaping in a script or is
    ''' refused by request validation (an apostrophe, an angle bracket before a letter). FromPostKey gives the name back.
    ''' </summary>
    Public Function PostKey(value As Object) As String
        Return HttpServerUtility.UrlTokenEncode(Text.Encoding.UTF8.GetBytes(Convert.ToString(value)))
    End Function

    Public Function FromPostKey(key As String) As String
        Return Text.Encoding.UTF8.GetString(HttpServerUtility.UrlTokenDecode(key))
    End Function

    ''' <summary>
    ''' Under Mono, a text box in an HTML5 mode (Date, Month, Number, Color ...) renders with neither its type
    ''' nor its value: this writes both, for every such box under the control.
    ''' </summary>
    Public Sub TypeTextBoxes(parent As Control)
        For Each child As Control In parent.Controls
            Dim box = TryCast(child, TextBox)
            If box IsNot Nothing AndAlso box.TextMode <> TextBoxMode.SingleLine AndAlso box.TextMode <> TextBoxMode.MultiLine AndAlso box.TextMode <> TextBoxMode.Password Then
                box.Attributes("type") = box.TextMode.ToString().ToLowerInvariant()
                box.Attributes("value") = box.Text
            End If
            TypeTextBoxes(child)
        Next
    End Sub
End Module