Imports System
Imports System.Collections
Imports Infragistics.Win.UltraWinGrid
Imports System.Text.RegularExpressions

Public Class ColumnCompare
    Implements IComparer

    'Implement the Compare method, (greater/less/equal than) 
    'is decided here
    'note: x and y are actully typeof UltraGridCell, 
    'but can be typecast to the object type
    Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim ItemXstring As String = Convert.ToString(CType(x, Infragistics.Win.UltraWinGrid.UltraGridCell).Value)
        Dim ItemYstring As String = Convert.ToString(CType(y, Infragistics.Win.UltraWinGrid.UltraGridCell).Value)
        Dim tempXstring, tempYstring As String

        Dim numX As Decimal = 0
        Dim numY As Decimal = 0

        ' Every non-digit is dropped and the remaining digits are joined, so "Lot 2" < "Lot 10",
        ' and "2-5" compares as 25.
        tempXstring = Regex.Replace(ItemXstring, "[^0-9]+", "")
        tempYstring = Regex.Replace(ItemYstring, "[^0-9]+", "")
        ' If either cell has no digits, both compare as text.
        If tempXstring <> "" And tempYstring <> "" Then
            numX = CDec(tempXstring)
            numY = CDec(tempYstring)

            Return (numX.CompareTo(numY))
        Else
            Return (ItemXstring.CompareTo(ItemYstring))
        End If

    End Function

End Class
