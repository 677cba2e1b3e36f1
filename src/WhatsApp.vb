Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Web.Script.Serialization

''' <summary>
''' The one piece that previews and sends WhatsApp messages for every report page.
''' A template's message holds variables in braces, e.g. "Dear {PartyName}, {Amount} is due."
''' </summary>
Public Module WhatsApp

    ''' <summary>The variables each report fills, by the template's page code.</summary>
    Public ReadOnly Variables As New Dictionary(Of String, String()) From {
        {"RM", {"PartyName", "City", "Amount", "BillAmount", "FreightAmount", "Date", "CompanyName"}},
        {"RD", {"PartyName", "City", "Amount", "BillAmount", "FreightAmount", "Date", "CompanyName"}},
        {"R", {"PartyName", "City", "Amount", "BillAmount", "FreightAmount", "Date", "CompanyName"}},
        {"RF", {"PartyName", "City", "Amount", "BillAmount", "FreightAmount", "Date", "CompanyName"}},
        {"RA", {"PartyName", "City", "Amount", "Days", "Date", "CompanyName"}},
        {"AL", {"PartyName", "City", "Opening", "Closing", "FromDate", "ToDate", "CompanyName"}},
        {"IP", {"PartyName", "City", "LastBillDate", "Days", "CompanyName"}},
        {"CR", {"PartyName", "City", "Amount", "OverdueAmount", "Risk", "CompanyName"}},
        {"FU", {"PartyName", "City", "Amount", "Reasons", "Date", "CompanyName"}}}

    ''' <summary>The company's templates for a page code: id, name, message.</summary>
    Public Function Templates(companyNo As Integer, pageCode As String) As DataTable
        Return Db.Table("select id, name, message from wtemplates where companyno = @p0 and pagecode = @p1 order by name", companyNo, pageCode)
    End Function

    ''' <summary>A template's message with its {variables} filled; unknown ones stay as they are.</summary>
    Public Function Fill(message As String, values As IDictionary(Of String, String)) As String
        Return Regex.Replace(message, "\{(\w+)\}", Function(m) If(values.ContainsKey(m.Groups(1).Value), values(m.Groups(1).Value), m.Value))
    End Function

    ''' <summary>The template's message filled for the party's row of a report.</summary>
    Public Function Preview(templateId As Integer, values As IDictionary(Of String, String)) As String
        Dim message = Db.Scalar("select message from wtemplates where id = @p0", templateId)
        Return If(message Is Nothing, "", Fill(CStr(message), values))
    End Function

    ''' <summary>The party's numbers for the mobile option ("1" Mobile No1, "2" Mobile No2, "3" Both); empty ones left out.</summary>
    Public Function Mobiles(partyId As Integer, mobileOption As String) As List(Of String)
        Dim party = Db.Table("select mobile1, mobile2 from accounts where field01 = @p0", partyId)
        Dim result As New List(Of String)
        If party.Rows.Count = 0 Then Return result
        If mobileOption = "1" OrElse mobileOption = "3" Then result.Add(Convert.ToString(party.Rows(0)("mobile1")).Trim())
        If mobileOption = "2" OrElse mobileOption = "3" Then result.Add(Convert.ToString(party.Rows(0)("mobile2")).Trim())
        Return result.Where(Function(m) m <> "").Distinct().ToList()
    End Function

    ''' <summary>
    ''' Sends one message by the company's WhatsApp mode: OFFICIAL posts it to the WhatsApp Cloud API
    ''' with the stored phone number id and token, API to the WhatsApp API that Link WhatsApp logs in to,
    ''' EXE queues it for the desktop sender. Returns Nothing when sent, else why it was not.
    ''' </summary>
    Public Function Send(companyNo As Integer, mobile As String, message As String, Optional attachmentName As String = Nothing, Optional attachment As Byte() = Nothing) As String
        Dim company = Db.Table("select wamode, loginscope, metaphoneid, metatoken from company where field01 = @p0", companyNo).Rows(0)
        Dim file = If(attachment Is Nothing, Nothing, Convert.ToBase64String(attachment))
        Try
            Select Case Convert.ToString(company("wamode"))
                Case "OFFICIAL"
                    Post(ConfigurationManager.AppSettings("WhatsAppCloudUrl") & Convert.ToString(company("metaphoneid")) & "/messages",
                         New Dictionary(Of String, Object) From {{"messaging_product", "whatsapp"}, {"to", mobile}, {"type", "text"},
                             {"text", New Dictionary(Of String, Object) From {{"body", message}}}, {"document", If(file Is Nothing, Nothing, New Dictionary(Of String, Object) From {{"filename", attachmentName}, {"data", file}})}},
                         "Bearer " & Convert.ToString(company("metatoken")))
                Case "API"
                    Post(ConfigurationManager.AppSettings("WhatsAppApiUrl") & "send",
                         New Dictionary(Of String, Object) From {{"scope", Scope(companyNo, Convert.ToString(company("loginscope")))}, {"mobile", mobile},
                             {"message", message}, {"filename", attachmentName}, {"data", file}}, Nothing)
                Case Else
                    Db.Execute("insert into wa_outbox (companyno, mobile, message, attachment, attachmentdata) values (@p0, @p1, @p2, @p3, @p4)", companyNo, mobile, message, attachmentName, attachment)
            End Select
            Return Nothing
        Catch ex As WebException
            Return "Not sent to " & mobile & ": " & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Sends a party's message to each of its numbers for the mobile option; a party without one is skipped and
    ''' said so. What went wrong is added to failures; returns how many were sent. The attachment is made only
    ''' when the party has a number.
    ''' </summary>
    Public Function SendToParty(companyNo As Integer, partyId As Integer, partyName As String, mobileOption As String, message As String,
                                failures As List(Of String), Optional attachmentName As String = Nothing, Optional attachment As Func(Of Byte()) = Nothing) As Integer
        Dim numbers = Mobiles(partyId, mobileOption)
        If numbers.Count = 0 Then
            failures.Add("No mobile number for " & partyName & ".")
            Return 0
        End If
        Dim file = If(attachment Is Nothing, Nothing, attachment())
        Dim sent = 0
        For Each mobile In numbers
            Dim refusal = Send(companyNo, mobile, message, If(file Is Nothing, Nothing, attachmentName), file)
            If refusal Is Nothing Then sent += 1 Else failures.Add(refusal)
        Next
        Return sent
    End Function

    ''' <summary>A party's preview as the report pages show it: name, the numbers it would go to, the message.</summary>
    Public Function PreviewHtml(partyId As Integer, partyName As String, mobileOption As String, message As String) As String
        Return "<p><b>" & HttpUtility.HtmlEncode(partyName) & "</b> (" & HttpUtility.HtmlEncode(String.Join(", ", Mobiles(partyId, mobileOption))) & ")<br />" &
               HttpUtility.HtmlEncode(message).Replace(vbLf, "<br />") & "</p>"
    End Function

    ''' <summary>The WhatsApp login the API mode uses, by the company's login scope.</summary>
    Public Function Scope(companyNo As Integer, loginScope As String) As String
        Select Case loginScope
            Case "USER" : Return "USER-" & Convert.ToString(HttpContext.Current.Session("UserName"))
            Case "GENERAL" : Return "GENERAL"
            Case Else : Return "COMPANY-" & companyNo
        End Select
    End Function

    Private Sub Post(url As String, body As Object, authorization As String)
        Using client As New WebClient()
            client.Encoding = Text.Encoding.UTF8
            client.Headers(HttpRequestHeader.ContentType) = "application/json"
            If authorization IsNot Nothing Then client.Headers(HttpRequestHeader.Authorization) = authorization
            client.UploadString(url, New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}.Serialize(body))
        End Using
    End Sub
End Module
