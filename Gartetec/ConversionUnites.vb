''' <summary>
''' The short form of a unit, as the activities grid shows it in its unitesMat and unitesMD
''' columns. The cost lines already hold the short forms (P.C., P.L., Heures...), which stay as they
''' are; an empty unit gives "".
''' </summary>
Public Class ConversionUnites

    Public Shared Function Abbreviation(ByVal unites As String) As String
        If unites Is Nothing Then Return ""
        Return unites.Trim()
    End Function

End Class
