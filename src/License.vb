Imports System.Net

''' <summary>Asks the vendor's licence server about a key (setting LicenseServerUrl).</summary>
Public Module License

    ''' <summary>Nothing when the server accepts the key, else why it was refused.</summary>
    Public Function Check(key As String, custId As String) As String
        Try
            Using client As New WebClient()
                Dim answer = client.DownloadString(ConfigurationManager.AppSettings("LicenseServerUrl") & "check?key=" & Uri.EscapeDataString(key) & "&custid=" & Uri.EscapeDataString(If(custId, "")))
                Dim parts = answer.Split("|"c)
                Return If(parts(0) = "VALID", Nothing, If(parts.Length > 1, parts(1), "The licence key was refused."))
            End Using
        Catch ex As WebException
            Return "The licence server could not be reached: " & ex.Message
        End Try
    End Function
End Module
