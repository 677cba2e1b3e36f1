Imports System.Globalization

''' <summary>The TextMode=Date boxes (yyyy-MM-dd) of the Buying Pattern, Performance and Call Report pages.</summary>
Public Module DateBoxes

    ''' <summary>A box's posted value (yyyy-MM-dd), or the fallback when it holds none.</summary>
    Public Function IsoDate(text As String, fallback As Date) As Date
        Dim value As Date
        Return If(Date.TryParseExact(text, "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, value), value, fallback)
    End Function
End Module
