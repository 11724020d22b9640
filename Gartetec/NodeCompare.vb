' Orders UltraTreeNode pairs for a tree sort. Equal keys compare equal, building and level nodes
' get a set order, and all other cases fall back to compareAlpha. compareAlpha compares texts as
' plain strings unless only a trailing number differs, so "Étage 2" sorts before "Étage 10".
Imports System
Imports System.Collections
Imports Infragistics.Win.UltraWinTree
Imports System.Text.RegularExpressions

Public Class NodeCompare
    Implements IComparer

    'Implement the Compare method, (greater/less/equal than) 
    'is decided here
    'note: x and y are actully typeof UltraTreeNode, 
    'but can be typecast to the object type
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim ItemXstring As UltraTreeNode = CType(x, UltraTreeNode)
        Dim ItemYstring As UltraTreeNode = CType(y, UltraTreeNode)

        ' Equal keys give 0 whatever the texts are.
        If CStr(ItemXstring.Key) = CStr(ItemYstring.Key) Then
            Return 0
        Else

            ' Among buildings, "Bâtiment principal" comes first and the rest sort by compareAlpha.
            If ItemXstring.DataKey = "Bâtiment" And ItemYstring.DataKey = "Bâtiment" Then
                If ItemXstring.Text = "Bâtiment principal" Then
                    Return -1
                ElseIf ItemYstring.Text = "Bâtiment principal" Then
                    Return 1
                Else
                    Return (compareAlpha(ItemXstring.Text, ItemYstring.Text))
                End If
            End If

            ' Levels sort as basements, then ground floor, then floors. Negating compareAlpha puts
            ' basements in descending order, e.g. "Sous-sol 2" (2 vs 1 gives 1, negated to -1)
            ' sorts before "Sous-sol 1".
            If ItemXstring.DataKey = "Niveau" And ItemYstring.DataKey = "Niveau" Then
                If ItemXstring.Text.StartsWith("Sous") Then
                    If ItemYstring.Text.StartsWith("Sous") Then
                        Return (-compareAlpha(ItemXstring.Text, ItemYstring.Text))
                    Else
                        Return (-1)
                    End If
                ElseIf ItemXstring.Text.StartsWith("Rez-de") Then
                    If ItemYstring.Text.StartsWith("Sous") Then
                        Return (1)
                    Else
                        Return (-1)
                    End If
                ElseIf ItemXstring.Text.StartsWith("Étage") Then
                    If ItemYstring.Text.StartsWith("Étage") Then
                        Return (compareAlpha(ItemXstring.Text, ItemYstring.Text))
                    Else
                        Return (1)
                    End If
                End If
            End If

            ' Used for other DataKeys, mixed DataKeys and level texts with no recognised prefix.
            Return (compareAlpha(ItemXstring.Text, ItemYstring.Text))


        End If

    End Function

    Public Function compareAlpha(ByVal chainex As String, ByVal chainey As String) As Integer
        Dim companxi() As String
        Dim compaieme() As String
        Dim j As Integer
        Dim nb1, nb2 As Integer

        Dim tChainex, tChainey As String
        tChainex = chainex
        tChainey = chainey


        companxi = tChainex.Split(" ")
        compaieme = tChainey.Split(" ")
        ' Texts with different word counts are compared as whole strings.
        If companxi.Length <> compaieme.Length Then
            Return (tChainex.CompareTo(tChainey))
        End If

        ' Every word except the last must match exactly before the numeric rule applies.
        For j = 0 To companxi.Length - 2
            If companxi(j).CompareTo(compaieme(j)) <> 0 Then
                Return (tChainex.CompareTo(tChainey))
            End If
        Next j

        ' Both last words must be all digits. A digit run beyond the Int32 range makes
        ' Convert.ToInt32 throw OverflowException.
        If Regex.IsMatch(companxi(companxi.GetUpperBound(0)), "^[0-9]+$") And Regex.IsMatch(compaieme(compaieme.GetUpperBound(0)), "^[0-9]+$") Then
            Return (Convert.ToInt32(companxi(companxi.GetUpperBound(0))).CompareTo(Convert.ToInt32(compaieme(compaieme.GetUpperBound(0)))))
        End If

        Return (tChainex.CompareTo(tChainey))

    End Function


End Class
