Imports System.Globalization

''' <summary>The TextMode=Date boxes of the Buying Pattern, Performance and Call Report pages.</summary>
Public Module DateBoxes

    ''' <summary>A box's posted value (yyyy-MM-dd), or the fallback when it holds none.</summary>
    Public Function IsoDate(text As String, fallback As Date) As Date
        Dim value As Date
        Return If(Date.TryParseExact(text, "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, value), value, fallback)
    End Function

    ''' <summary>
    ''' Mono renders a TextMode=Date box with neither its type nor its value, so the date would be lost
    ''' on the next postback: write both as attributes (call at PreRender, once the text is final).
    ''' </summary>
    Public Sub Render(ParamArray boxes As TextBox())
        For Each box In boxes
            box.Attributes("type") = "date"
            box.Attributes("value") = box.Text
        Next
    End Sub
End Module
