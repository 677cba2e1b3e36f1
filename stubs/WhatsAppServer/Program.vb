' Stand-in for the WhatsApp servers the site sends through, which can't be had here: the WhatsApp
' API that Link WhatsApp logs in to (setting WhatsAppApiUrl) and the Meta WhatsApp Cloud API
' (setting WhatsAppCloudUrl), both pointing at this machine (src/web.config). It records every
' message it receives in messages.jsonl next to itself, one JSON object a line.
'   POST {cloud}{phone number id}/messages   Cloud API message (Bearer token required)
'   POST {api}send                            API message {scope, mobile, message, filename, data};
'                                             refused (409) while the scope's WhatsApp is not linked
'   POST {api}link?scope=S                    links the scope's WhatsApp (stands in for scanning the QR code)
'   GET  {api}status?scope=S                  LINKED or NOT LINKED
'   GET  {api}messages                        the recorded messages, a JSON array
' Usage: WhatsAppServer PATH-OF-web.config
Imports System.IO
Imports System.Net
Imports System.Text.Json
Imports System.Text.Json.Nodes
Imports System.Xml.Linq

Module Program
    ReadOnly Messages As String = Path.Combine(AppContext.BaseDirectory, "messages.jsonl")
    ReadOnly Linked As String = Path.Combine(AppContext.BaseDirectory, "linked.txt")

    Sub Main(args As String())
        Dim config = XDocument.Load(args(0))
        Dim setting = Function(key As String) config.Descendants("add").First(Function(a) CStr(a.Attribute("key")) = key).Attribute("value").Value
        Dim api = New Uri(setting("WhatsAppApiUrl")), cloud = New Uri(setting("WhatsAppCloudUrl"))
        Dim listener As New HttpListener()
        listener.Prefixes.Add(api.ToString())
        listener.Prefixes.Add(cloud.ToString())
        listener.Start()
        Do
            Dim context = listener.GetContext()
            Dim request = context.Request, url = request.Url.GetLeftPart(UriPartial.Path)
            Dim scope = If(request.QueryString("scope"), "")
            Dim status = 200, answer = "OK"
            If request.HttpMethod = "POST" AndAlso url.StartsWith(cloud.ToString()) AndAlso url.EndsWith("/messages") Then
                Dim token = If(request.Headers("Authorization"), "")
                If Not token.StartsWith("Bearer ") OrElse token.Substring(7).Trim() = "" Then
                    status = 401 : answer = "{""error"":{""message"":""Invalid OAuth access token.""}}"
                Else
                    Dim body = JsonNode.Parse(New StreamReader(request.InputStream).ReadToEnd())
                    Record("cloud", url.Substring(cloud.ToString().Length).Split("/"c)(0), body("to"), body("text")?("body"), body("document")?("filename"))
                    answer = "{""messaging_product"":""whatsapp"",""messages"":[{""id"":""wamid." & Guid.NewGuid().ToString("N") & """}]}"
                End If
            ElseIf request.HttpMethod = "POST" AndAlso url = api.ToString() & "send" Then
                Dim body = JsonNode.Parse(New StreamReader(request.InputStream).ReadToEnd())
                If IsLinked(CStr(body("scope"))) Then
                    Record("api", CStr(body("scope")), body("mobile"), body("message"), body("filename"))
                Else
                    status = 409 : answer = "WhatsApp is not linked for " & CStr(body("scope"))
                End If
            ElseIf request.HttpMethod = "POST" AndAlso url = api.ToString() & "link" Then
                If Not IsLinked(scope) Then File.AppendAllLines(Linked, {scope})
            ElseIf url = api.ToString() & "status" Then
                answer = If(IsLinked(scope), "LINKED", "NOT LINKED")
            ElseIf url = api.ToString() & "messages" Then
                answer = "[" & String.Join(",", If(File.Exists(Messages), File.ReadAllLines(Messages), {})) & "]"
            Else
                status = 404 : answer = "Not found"
            End If
            Try
                Dim bytes = Text.Encoding.UTF8.GetBytes(answer)
                context.Response.StatusCode = status
                context.Response.ContentType = If(answer.StartsWith("{") OrElse answer.StartsWith("["), "application/json", "text/plain")
                context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                context.Response.Close()
            Catch ex As ObjectDisposedException ' a request HttpListener already answered itself (e.g. 411)
            End Try
        Loop
    End Sub

    Function IsLinked(scope As String) As Boolean
        Return scope <> "" AndAlso File.Exists(Linked) AndAlso File.ReadAllLines(Linked).Contains(scope)
    End Function

    Sub Record(via As String, from As String, [to] As JsonNode, message As JsonNode, filename As JsonNode)
        Dim line As New JsonObject From {{"via", via}, {"from", from}, {"to", CStr([to])}, {"message", CStr(message)},
                                         {"filename", CStr(filename)}, {"time", DateTime.Now.ToString("s")}}
        File.AppendAllLines(Messages, {line.ToJsonString()})
    End Sub
End Module
