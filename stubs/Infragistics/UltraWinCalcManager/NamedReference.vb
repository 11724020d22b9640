' Stand-in for Infragistics' NamedReference and its collection (not to be had here): named formulas of a calc manager.
Imports Infragistics.Win.CalcEngine

Namespace Infragistics.Win.UltraWinCalcManager

    ''' <summary>
    ''' A named formula ("12.5", "3/12", "[//_Hauteur] * 2") that formulas reference as [//name]. Names may escape
    ''' characters with a backslash ("Surface \(m2\)"); the escapes are not part of the name.
    ''' </summary>
    Public Class NamedReference
        Implements IFormulaProvider

        Private _formula As String

        ''' <summary>index: the caller's position for the reference; the stand-in keeps none.</summary>
        Public Sub New(name As String, formula As String, category As String, index As Integer)
            Me.Name = name
            _formula = formula
            Me.Category = category
        End Sub

        Public ReadOnly Property Name As String
        Public Property Category As String
        Friend Property Manager As UltraCalcManager

        ''' <summary>The name with its backslash escapes removed, as a formula's reference gives it.</summary>
        Friend ReadOnly Property PlainName As String
            Get
                Return NamedReferencesCollection.Unescape(Name)
            End Get
        End Property

        ''' <summary>Setting it on a reference of a calc manager checks its syntax (FormulaSyntaxError).</summary>
        Public Property Formula As String Implements IFormulaProvider.Formula
            Get
                Return _formula
            End Get
            Set(value As String)
                _formula = value
                If Manager IsNot Nothing Then Manager.CheckSyntax(value)
            End Set
        End Property

        Public ReadOnly Property CalcManager As UltraCalcManager Implements IFormulaProvider.CalcManager
            Get
                Return Manager
            End Get
        End Property
    End Class

    ''' <summary>A calc manager's named references, found by name (escapes removed, case ignored).</summary>
    Public Class NamedReferencesCollection
        Implements IEnumerable(Of NamedReference)

        Private ReadOnly _manager As UltraCalcManager
        Private ReadOnly _items As New List(Of NamedReference)

        Friend Sub New(manager As UltraCalcManager)
            _manager = manager
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        ''' <summary>The reference of that name; an unknown name throws.</summary>
        Default Public ReadOnly Property Item(name As String) As NamedReference
            Get
                Dim r = Find(Unescape(name))
                If r Is Nothing Then Throw New ArgumentException("No named reference """ & name & """.", NameOf(name))
                Return r
            End Get
        End Property

        ''' <summary>Adds the reference (a name already there throws) and checks its formula's syntax.</summary>
        Public Function Add(reference As NamedReference) As NamedReference
            If Find(reference.PlainName) IsNot Nothing Then Throw New ArgumentException("A named reference """ & reference.Name & """ exists already.")
            _items.Add(reference)
            reference.Manager = _manager
            _manager.CheckSyntax(reference.Formula)
            Return reference
        End Function

        Public Function Exists(name As String) As Boolean
            Return Find(Unescape(name)) IsNot Nothing
        End Function

        Public Sub Remove(name As String)
            Dim r = Find(Unescape(name))
            If r Is Nothing Then Return
            _items.Remove(r)
            r.Manager = Nothing
        End Sub

        Public Sub Clear()
            For Each r In _items
                r.Manager = Nothing
            Next
            _items.Clear()
        End Sub

        ''' <summary>The reference whose name, escapes removed, is plainName (case ignored), or Nothing.</summary>
        Friend Function Find(plainName As String) As NamedReference
            Return _items.FirstOrDefault(Function(r) String.Equals(r.PlainName, plainName, StringComparison.OrdinalIgnoreCase))
        End Function

        Friend Shared Function Unescape(name As String) As String
            Return System.Text.RegularExpressions.Regex.Replace(If(name, ""), "\\(.)", "$1")
        End Function

        Public Function GetEnumerator() As IEnumerator(Of NamedReference) Implements IEnumerable(Of NamedReference).GetEnumerator
            Return _items.GetEnumerator()
        End Function

        Private Function GetEnumeratorObject() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

End Namespace
