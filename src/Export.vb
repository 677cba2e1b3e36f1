Imports iTextSharp.text
Imports iTextSharp.text.html.simpleparser
Imports iTextSharp.text.pdf

''' <summary>Downloads of a report as it is shown: Excel (its HTML table) and PDF.</summary>
Public Module Export

    ''' <summary>Sends the report's HTML as an Excel file and ends the request.</summary>
    Public Sub Excel(response As HttpResponse, html As String, fileName As String)
        Send(response, "application/vnd.ms-excel", fileName & ".xls",
             Text.Encoding.UTF8.GetBytes("<html><head><meta charset=""utf-8""/></head><body>" & html & "</body></html>"))
    End Sub

    ''' <summary>Sends the report's HTML as a PDF file and ends the request.</summary>
    Public Sub Pdf(response As HttpResponse, html As String, fileName As String, Optional landscape As Boolean = False)
        Send(response, "application/pdf", fileName & ".pdf", PdfBytes(html, landscape))
    End Sub

    ''' <summary>A PDF of the HTML (tables, paragraphs, headings), A4 portrait or landscape.</summary>
    Public Function PdfBytes(html As String, Optional landscape As Boolean = False) As Byte()
        Using stream As New MemoryStream()
            Dim document As New Document(If(landscape, PageSize.A4.Rotate(), PageSize.A4), 20, 20, 20, 20)
            PdfWriter.GetInstance(document, stream)
            document.Open()
            Dim styles As New StyleSheet()
            styles.LoadTagStyle("body", "size", "8")
            For Each element In HtmlWorker.ParseToList(New StringReader("<html><body>" & html & "</body></html>"), styles)
                document.Add(CType(element, IElement))
            Next
            document.Add(New Chunk(" "))
            document.Close()
            Return stream.ToArray()
        End Using
    End Function

    Private Sub Send(response As HttpResponse, contentType As String, fileName As String, content As Byte())
        response.Clear()
        response.ContentType = contentType
        response.AddHeader("Content-Disposition", "attachment; filename=" & fileName)
        response.BinaryWrite(content)
        response.End()
    End Sub
End Module
