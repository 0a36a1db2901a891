Imports System.Globalization

''' <summary>
''' Liest Zahlen aus Benutzereingaben und Projektdateien unabhängig von der eingestellten Kultur:
''' "," und "." gelten beide als Dezimaltrennzeichen. Nothing, DBNull und "" ergeben 0 bzw. "".
''' </summary>
Public Module Parsing

    Public Function ParseDbl(ByVal Wert As Object) As Double
        Dim Text As String = ParseStr(Wert).Trim
        If Text = "" Then Return 0
        Return Double.Parse(Text.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture)
    End Function

    Public Function ParseSng(ByVal Wert As Object) As Single
        Return CSng(ParseDbl(Wert))
    End Function

    Public Function ParseStr(ByVal Wert As Object) As String
        If Wert Is Nothing OrElse IsDBNull(Wert) Then Return ""
        Return Wert.ToString
    End Function

End Module
