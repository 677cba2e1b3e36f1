''' <summary>
''' An Insights report with the WhatsApp dialog (Credit Risk, Follow Up Today): each row carries a checkbox
''' (TickBox) named chkParty; Preview shows the chosen template filled for the ticked parties, Send sends it to
''' their chosen mobiles through WhatsApp.Send. The page gives its template page code and each party's values.
''' </summary>
Public MustInherit Class InsightsWhatsAppReport
    Inherits InsightsReport

    Protected WithEvents btnsendwhatsapp As Button
    Protected WithEvents drpselectformate As DropDownList
    Protected WithEvents drpmobile As DropDownList
    Protected WithEvents btnPreview As Button
    Protected WithEvents btnwhatsapp As Button
    Protected WithEvents hdnSelectedIds As HiddenField
    Protected WithEvents ltrPreview As Literal
    Protected WithEvents updWhatsApp As UpdatePanel

    ''' <summary>The templates' page code (WhatsApp.Variables).</summary>
    Protected MustOverride ReadOnly Property PageCode As String

    ''' <summary>The template variables of each party the report lists, by party id.</summary>
    Protected MustOverride Function MessageValues() As Dictionary(Of Integer, Dictionary(Of String, String))

    Protected Overrides Sub Prepare()
        drpselectformate.Items.Add(New ListItem("Select Format", ""))
        For Each template As DataRow In WhatsApp.Templates(CompanyNo, PageCode).Rows
            drpselectformate.Items.Add(New ListItem(CStr(template("name")), CStr(template("id"))))
        Next
    End Sub

    Protected Overrides Sub ShowReport()
        MyBase.ShowReport()
        btnsendwhatsapp.Enabled = True
        btnPreview.Enabled = True
        btnwhatsapp.Enabled = True
    End Sub

    ''' <summary>The ticked parties: the posted checkboxes.</summary>
    Protected Function Selected() As List(Of Integer)
        Dim ticked = If(Request.Form.GetValues("chkParty"), New String() {})
        Return ticked.Select(Function(id) CInt(id)).ToList()
    End Function

    ''' <summary>A row's checkbox, ticked when the party is.</summary>
    Protected Function TickBox(partyId As Integer) As String
        Return "<input type=""checkbox"" name=""chkParty"" value=""" & partyId & """" & If(IsPostBack AndAlso Selected().Contains(partyId), " checked=""checked""", "") & " />"
    End Function

    Protected Sub btnPreview_Click(sender As Object, e As EventArgs)
        Dim filled = Messages()
        If filled IsNot Nothing Then ltrPreview.Text = String.Join("", filled.Values.Select(Function(m) "<p><b>" & Enc(m.Key) & "</b><br />" & Enc(m.Value) & "</p>"))
    End Sub

    Protected Sub btnwhatsapp_Click(sender As Object, e As EventArgs)
        Dim filled = Messages()
        If filled Is Nothing Then Return
        If drpmobile.SelectedValue = "" Then
            ltrPreview.Text = "Please select a mobile option."
            Return
        End If
        Dim sent = 0, problems As New List(Of String)
        For Each partyId In filled.Keys
            sent += WhatsApp.SendToParty(CompanyNo, partyId, filled(partyId).Key, drpmobile.SelectedValue, filled(partyId).Value, problems)
        Next
        ltrPreview.Text = Enc(String.Join(" ", {"Sent " & sent & " message(s)."}.Concat(problems)))
    End Sub

    ''' <summary>
    ''' The chosen template filled for each ticked party (party name, message), keeping the ticks; Nothing, with
    ''' the reason shown, when no party is ticked or no template chosen.
    ''' </summary>
    Private Function Messages() As Dictionary(Of Integer, KeyValuePair(Of String, String))
        Dim ids = Selected()
        ShowReport()
        If ids.Count = 0 Then
            ltrPreview.Text = "Please select at least one party."
        ElseIf drpselectformate.SelectedValue = "" Then
            ltrPreview.Text = "Please select a message format."
        Else
            Dim values = MessageValues()
            Return ids.Where(Function(id) values.ContainsKey(id)).ToDictionary(Function(id) id,
                Function(id) New KeyValuePair(Of String, String)(values(id)("PartyName"), WhatsApp.Preview(CInt(drpselectformate.SelectedValue), values(id))))
        End If
        Return Nothing
    End Function
End Class
