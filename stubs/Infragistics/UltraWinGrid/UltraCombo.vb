' Stand-in for the Infragistics UltraWinGrid control (not to be had here): UltraCombo, a WinForms ComboBox whose list
' is the rows of its bound source.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinCalcManager

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>
    ''' A drop-down list of the rows of an UltraDataSource (rows not hidden): it shows the DisplayMember column; the
    ''' chosen row is the active row, and Value is its ValueMember cell. Typing the text of a row chooses that row.
    ''' </summary>
    Public Class UltraCombo
        Inherits ComboBox
        Implements IGridView, ISupportInitialize, IProvidesEmbeddableEditor

        Friend ReadOnly Core As GridCore
        Private _display As New List(Of UltraGridRow)
        Private _syncing As Boolean
        Private _initializing As Boolean
        Private _displayMember As String
        Private _valueMember As String
        Private _style As UltraComboStyle

        Public Event AfterCloseUp(sender As Object, e As EventArgs)
        Public Event BeforeDropDown(sender As Object, e As CancelEventArgs)
        Public Event ValueChanged(sender As Object, e As EventArgs)
        Public Event RowSelected(sender As Object, e As RowSelectedEventArgs)

        Public Sub New()
            Core = New GridCore(Me)
            _appearance = New AppearanceLink(Sub() _appearance.ApplyTo(Me))
        End Sub

        Public Shadows Property DataSource As Object
            Get
                Return Core.DataSource
            End Get
            Set(value As Object)
                Core.DataSource = value
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return Core.DataMember
            End Get
            Set(value As String)
                Core.DataMember = value
            End Set
        End Property

        ''' <summary>The column shown in the list and the box (the first column when unset).</summary>
        Public Shadows Property DisplayMember As String
            Get
                Return _displayMember
            End Get
            Set(value As String)
                _displayMember = value
                RefreshView()
            End Set
        End Property

        ''' <summary>The column that Value reads (the first column when unset).</summary>
        Public Shadows Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(value As String)
                _valueMember = value
            End Set
        End Property

        ''' <summary>Makes the rows afresh; the chosen value stays chosen, on the row that now holds it, with no event.</summary>
        Public Sub DataBind()
            Dim kept As Object = Value
            Core.DataBind()
            If kept Is Nothing Then Return
            Core.ActiveRow = Core.Rows.List.FirstOrDefault(Function(r) Object.Equals(r.Cells(ValueColumn(r)).Value, kept))
            If Core.ActiveRow IsNot Nothing Then Core.Selected.Rows.List.Add(Core.ActiveRow)
            RefreshView()
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return Core.Layout
            End Get
        End Property

        Public ReadOnly Property Rows As RowsCollection
            Get
                Return Core.Rows
            End Get
        End Property

        Public Property ActiveRow As UltraGridRow
            Get
                Return Core.ActiveRow
            End Get
            Set(value As UltraGridRow)
                Core.SetActiveRow(value)
            End Set
        End Property

        Public Property SelectedRow As UltraGridRow
            Get
                Return Core.ActiveRow
            End Get
            Set(value As UltraGridRow)
                Core.SetActiveRow(value)
            End Set
        End Property

        ''' <summary>The chosen row's ValueMember cell (Nothing when no row is chosen); setting it chooses the row holding it.</summary>
        Public Property Value As Object
            Get
                Return If(Core.ActiveRow Is Nothing, Nothing, Core.ActiveRow.Cells(ValueColumn(Core.ActiveRow)).Value)
            End Get
            Set(value As Object)
                Dim row As UltraGridRow = Core.Rows.List.FirstOrDefault(Function(r) Object.Equals(r.Cells(ValueColumn(r)).Value, value) OrElse Convert.ToString(r.Cells(ValueColumn(r)).Value) = Convert.ToString(value))
                Core.SetActiveRow(row)
                If row Is Nothing Then
                    _syncing = True
                    Text = Convert.ToString(value)
                    _syncing = False
                End If
            End Set
        End Property

        Public Property CalcManager As UltraCalcManager
            Get
                Return Core.CalcManager
            End Get
            Set(value As UltraCalcManager)
                Core.CalcManagerSet(value)
            End Set
        End Property

        Public Shadows Property DropDownStyle As UltraComboStyle
            Get
                Return _style
            End Get
            Set(value As UltraComboStyle)
                _style = value
                MyBase.DropDownStyle = If(value = UltraComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Private _appearance As AppearanceLink

        ''' <summary>The box's colours and font (changes show at once).</summary>
        Public Property Appearance As AppearanceBase
            Get
                Return _appearance.Value
            End Get
            Set(value As AppearanceBase)
                _appearance.Value = value
            End Set
        End Property

        Public Property ButtonAppearance As AppearanceBase
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property CharacterCasing As CharacterCasing

        ''' <summary>As a grid column's editor, the combo gives no embeddable editor of its own (the grid shows a list).</summary>
        Public ReadOnly Property Editor As EmbeddableEditorBase Implements IProvidesEmbeddableEditor.Editor
            Get
                ' The combo never provides an embeddable editor here: Editor is always Nothing.
                ' Infragistics' UltraCombo returns a combo editor from this property, and a grid
                ' column that uses the combo draws and edits its cells through that editor.
                Return Nothing
            End Get
        End Property

        Private Function DisplayColumn(row As UltraGridRow) As UltraGridColumn
            Return If(String.IsNullOrEmpty(_displayMember) OrElse Not row.Band.Columns.Exists(_displayMember), row.Band.Columns(0), row.Band.Columns(_displayMember))
        End Function

        Private Function ValueColumn(row As UltraGridRow) As UltraGridColumn
            Return If(String.IsNullOrEmpty(_valueMember) OrElse Not row.Band.Columns.Exists(_valueMember), DisplayColumn(row), row.Band.Columns(_valueMember))
        End Function

        Private Function RowText(row As UltraGridRow) As String
            If row.Band.Columns.Count = 0 Then Return ""
            Return row.Cells(DisplayColumn(row)).Text
        End Function

        ''' <summary>The display text of the row holding the value (the value's own text when no row holds it).</summary>
        Friend Function DisplayTextOf(value As Object) As String
            For Each r As UltraGridRow In Core.Rows.List
                If Object.Equals(r.Cells(ValueColumn(r)).Value, value) Then Return RowText(r)
            Next
            Return If(value Is DBNull.Value, "", Convert.ToString(value))
        End Function

        ''' <summary>The value of the row showing the text (the text itself when no row shows it).</summary>
        Friend Function ValueOfText(text As String) As Object
            For Each r As UltraGridRow In Core.Rows.List
                If RowText(r) = text Then Return r.Cells(ValueColumn(r)).Value
            Next
            Return text
        End Function

        Friend Function ItemTexts() As List(Of String)
            Return Core.DisplayRows().Select(Function(r) RowText(r)).ToList()
        End Function

        ''' <summary>Fills the list with the rows shown and puts the box on the active row.</summary>
        Private Sub RefreshView() Implements IGridView.RefreshView
            If _initializing Then Return
            Dim text As String = MyBase.Text
            _syncing = True
            Try
                _display = Core.DisplayRows()
                BeginUpdate()
                Items.Clear()
                Items.AddRange(_display.Select(Function(r) CObj(RowText(r))).ToArray())
                EndUpdate()
                Dim i As Integer = If(Core.ActiveRow Is Nothing, -1, _display.IndexOf(Core.ActiveRow))
                SelectedIndex = i
                If i < 0 AndAlso MyBase.DropDownStyle <> ComboBoxStyle.DropDownList Then MyBase.Text = text
            Finally
                _syncing = False
            End Try
        End Sub

        Private Sub Repaint() Implements IGridView.Repaint
            If _initializing Then Return
            _syncing = True
            Try
                For i As Integer = 0 To Math.Min(_display.Count, Items.Count) - 1
                    Dim t As String = RowText(_display(i))
                    If CStr(Items(i)) <> t Then Items(i) = t
                Next
            Finally
                _syncing = False
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            RefreshView()
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If _syncing OrElse SelectedIndex < 0 OrElse SelectedIndex >= _display.Count Then Return
            Core.SetActiveRow(_display(SelectedIndex))
        End Sub

        ''' <summary>Typed text that is a row's text chooses that row; other text leaves no row chosen.</summary>
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If _syncing Then Return
            Dim i As Integer = _display.FindIndex(Function(r) RowText(r) = MyBase.Text)
            If i >= 0 Then
                Core.SetActiveRow(_display(i))
            ElseIf Core.ActiveRow IsNot Nothing AndAlso RowText(Core.ActiveRow) <> MyBase.Text Then
                Core.ActiveRow = Nothing
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnDropDown(e As EventArgs)
            Dim ce As New CancelEventArgs()
            RaiseEvent BeforeDropDown(Me, ce)
            MyBase.OnDropDown(e)
            ' When BeforeDropDown is cancelled, this stub still lets the list open and then closes
            ' it on a later message through BeginInvoke. In Infragistics, cancelling
            ' BeforeDropDown keeps the list from opening at all.
            If ce.Cancel Then BeginInvoke(New MethodInvoker(Sub() DroppedDown = False))
        End Sub

        Protected Overrides Sub OnDropDownClosed(e As EventArgs)
            MyBase.OnDropDownClosed(e)
            RaiseEvent AfterCloseUp(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The active row changed: show it in the box and raise RowSelected and ValueChanged.</summary>
        Private Sub OnActiveChanged(oldRow As UltraGridRow) Implements IGridView.OnActiveChanged
            Dim row As UltraGridRow = Core.ActiveRow
            Core.Selected.Rows.List.Clear()
            If row IsNot Nothing Then Core.Selected.Rows.List.Add(row)
            If Not _initializing Then
                _syncing = True
                Try
                    Dim i As Integer = If(row Is Nothing, -1, _display.IndexOf(row))
                    If i <> SelectedIndex Then SelectedIndex = i
                    If row IsNot Nothing AndAlso MyBase.Text <> RowText(row) Then MyBase.Text = RowText(row)
                    If row Is Nothing AndAlso MyBase.DropDownStyle = ComboBoxStyle.DropDownList Then MyBase.Text = ""
                Finally
                    _syncing = False
                End Try
            End If
            If oldRow Is row Then Return
            RaiseEvent RowSelected(Me, New RowSelectedEventArgs(row))
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Function OnBeforeSelectChange() As Boolean Implements IGridView.OnBeforeSelectChange
            Return False
        End Function

        Private Sub OnSelectionChanged() Implements IGridView.OnSelectionChanged
            Dim row As UltraGridRow = Core.Selected.Rows.List.LastOrDefault()
            If row IsNot Nothing AndAlso row IsNot Core.ActiveRow Then Core.SetActiveRow(row)
        End Sub

#Region "No editing or scrolling in a combo's list"

        Private ReadOnly Property EditIsDirty As Boolean Implements IGridView.EditIsDirty
            Get
                Return False
            End Get
        End Property

        Private ReadOnly Property EditText As String Implements IGridView.EditText
            Get
                Return MyBase.Text
            End Get
        End Property

        Private ReadOnly Property EditSelectionStart As Integer Implements IGridView.EditSelectionStart
            Get
                Return SelectionStart
            End Get
        End Property

        Private ReadOnly Property EditSelectionLength As Integer Implements IGridView.EditSelectionLength
            Get
                Return SelectionLength
            End Get
        End Property

        Private ReadOnly Property EditSelectedText As String Implements IGridView.EditSelectedText
            Get
                Return SelectedText
            End Get
        End Property

        Private Sub SetEditText(text As String) Implements IGridView.SetEditText
        End Sub

        Private Sub SelectEditText(start As Integer, length As Integer) Implements IGridView.SelectEditText
            [Select](start, If(length < 0, MyBase.Text.Length - start, length))
        End Sub

        Private Sub ReplaceEditSelection(text As String) Implements IGridView.ReplaceEditSelection
            SelectedText = text
        End Sub

        Private Sub CommitEdit() Implements IGridView.CommitEdit
        End Sub

        Private Sub CancelEdit() Implements IGridView.CancelEdit
        End Sub

        Private Sub OnInitializeLayout() Implements IGridView.OnInitializeLayout
        End Sub

        Private Sub OnAfterRowUpdate(row As UltraGridRow) Implements IGridView.OnAfterRowUpdate
        End Sub

        Private Sub OnAfterCellUpdate(cell As UltraGridCell) Implements IGridView.OnAfterCellUpdate
        End Sub

        Private Function RowElement(row As UltraGridRow) As RowUIElement Implements IGridView.RowElement
            Return New RowUIElement(Nothing, row)
        End Function

        Private Function CellElement(cell As UltraGridCell) As CellUIElement Implements IGridView.CellElement
            Return New CellUIElement(RowElement(cell.Row), cell)
        End Function

        Private Function BuildUIElement() As UIElement Implements IGridView.BuildUIElement
            Return New UIElement(Nothing) With {.Rect = ClientRectangle, .PrimaryContext = Me}
        End Function

        Private Property FirstRow As UltraGridRow Implements IGridView.FirstRow
            Get
                Return _display.FirstOrDefault()
            End Get
            Set(value As UltraGridRow)
            End Set
        End Property

        Private Function RowsOnScreen() As List(Of UltraGridRow) Implements IGridView.RowsOnScreen
            Return _display
        End Function

        Private Sub ScrollRows(action As RowScrollAction) Implements IGridView.ScrollRows
        End Sub

        Private Sub ScrollIntoView(row As UltraGridRow) Implements IGridView.ScrollIntoView
        End Sub

#End Region

    End Class

End Namespace
