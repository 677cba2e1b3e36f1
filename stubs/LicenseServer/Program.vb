' Stand-in for the vendor's licence server, which can't be had here. It refuses every key it is
' asked about: no key passes it. It listens where the site's setting LicenseServerUrl points
' (src/web.config, this machine).
' Usage: LicenseServer PATH-OF-web.config
Imports System.Net
Imports System.Xml.Linq

Module Program
    Sub Main(args As String())
        Dim config = XDocument.Load(args(0))
        Dim url = config.Descendants("add").First(Function(a) CStr(a.Attribute("key")) = "LicenseServerUrl").Attribute("value").Value
        Dim listener As New HttpListener()
        listener.Prefixes.Add(url)
        listener.Start()
        Do
            Dim context = listener.GetContext()
            Dim answer = Text.Encoding.UTF8.GetBytes("INVALID|The licence key was refused by the licence server.")
            context.Response.ContentType = "text/plain"
            context.Response.OutputStream.Write(answer, 0, answer.Length)
            context.Response.Close()
        Loop
    End Sub
End Module
