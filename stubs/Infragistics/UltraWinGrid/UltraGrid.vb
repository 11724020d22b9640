' Stand-in for the Infragistics UltraWinGrid control (not to be had here): UltraGrid, drawn and edited by a WinForms
' DataGridView in virtual mode over the rows of its GridCore.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinCalcManager

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>
    ''' A grid bound to an UltraDataSource: it shows the rows that are not hidden and pass the filters (children of
    ''' expanded rows below them, indented), writes edits to the source and raises the grid events around them.
    ''' </summary>
    Public Class UltraGrid
        Inherits DataGridView
        Implements IGridView

        Friend ReadOnly Core As GridCore
        Private _display As New List(Of UltraGridRow)
        Private _columns As New List(Of UltraGridColumn)
        Private _syncing As Boolean
        Private _pending As Boolean
        Private _cancelling As Boolean
        Private _painting As Boolean
        Private _editBox As Control
        Private _dragStart As Point?
        Private _dragRaised As Boolean

        Public Event AfterCellUpdate(sender As Object, e As CellEventArgs)
        Public Event CellChange(sender As Object, e As CellEventArgs)
        Public Event ClickCellButton(sender As Object, e As CellEventArgs)
        Public Event AfterCellListCloseUp(sender As Object, e As CellEventArgs)
        Public Event BeforeCellListDropDown(sender As Object, e As CancelableCellEventArgs)
        Public Event BeforeExitEditMode(sender As Object, e As BeforeExitEditModeEventArgs)
        Public Event AfterExitEditMode(sender As Object, e As EventArgs)
        Public Event AfterEnterEditMode(sender As Object, e As EventArgs)
        Public Event AfterRowActivate(sender As Object, e As EventArgs)
        Public Event BeforeRowDeactivate(sender As Object, e As CancelEventArgs)
        Public Event AfterRowUpdate(sender As Object, e As RowEventArgs)
        Public Event BeforeSelectChange(sender As Object, e As BeforeSelectChangeEventArgs)
        Public Event AfterSelectChange(sender As Object, e As AfterSelectChangeEventArgs)
        Public Event SelectionDrag(sender As Object, e As CancelEventArgs)
        Public Event DoubleClickRow(sender As Object, e As DoubleClickRowEventArgs)
        Public Event InitializeLayout(sender As Object, e As InitializeLayoutEventArgs)
        Public Event BeforeRowExpanded(sender As Object, e As CancelableRowEventArgs)
        Public Event InitializePrintPreview(sender As Object, e As CancelablePrintPreviewEventArgs)

        Public Sub New()
            Core = New GridCore(Me)
            VirtualMode = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            RowHeadersVisible = False
            BackgroundColor = SystemColors.Window
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        End Sub

        ''' <summary>A click in a cell enters edit mode when the cell's click action (the column's, else the override's) is an edit action.</summary>
        Private Function ClickEdits(cell As UltraGridCell) As Boolean
            Dim action As CellClickAction = If(cell.Column.CellClickAction <> CellClickAction.Default, cell.Column.CellClickAction, Core.Layout.Override.CellClickAction)
            Return action = CellClickAction.Default OrElse action = CellClickAction.Edit OrElse action = CellClickAction.EditAndSelectText
        End Function

        ''' <summary>Leaving the grid writes a pending edit to the source.</summary>
        Protected Overrides Sub OnLeave(e As EventArgs)
            If Core.EditingCell IsNot Nothing AndAlso IsCurrentCellInEditMode Then EndEdit()
            MyBase.OnLeave(e)
        End Sub

        Public Shadows Property DataSource As Object
            Get
                Return Core.DataSource
            End Get
            Set(value As Object)
                Core.DataSource = value
            End Set
        End Property

        Public Shadows Property DataMember As String
            Get
                Return Core.DataMember
            End Get
            Set(value As String)
                Core.DataMember = value
            End Set
        End Property

        ''' <summary>Matches the layout to the source again and makes the rows afresh (InitializeLayout follows).</summary>
        Public Sub DataBind()
            Core.DataBind()
        End Sub

        Private Sub RaiseInitializeLayout() Implements IGridView.OnInitializeLayout
            RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs(Core.Layout))
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return Core.Layout
            End Get
        End Property

        Public Shadows ReadOnly Property Rows As RowsCollection
            Get
                Return Core.Rows
            End Get
        End Property

        Public ReadOnly Property Selected As Selected
            Get
                Return Core.Selected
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

        Public Property ActiveCell As UltraGridCell
            Get
                Return Core.ActiveCell
            End Get
            Set(value As UltraGridCell)
                Core.SetActiveCell(value)
            End Set
        End Property

        Public ReadOnly Property ActiveRowScrollRegion As RowScrollRegion
            Get
                Return New RowScrollRegion(Core)
            End Get
        End Property

        ''' <summary>Column formulas are computed only when a calc manager is set.</summary>
        Public Property CalcManager As UltraCalcManager
            Get
                Return Core.CalcManager
            End Get
            Set(value As UltraCalcManager)
                Core.CalcManagerSet(value)
            End Set
        End Property

        ''' <summary>Takes over drawing phases of the rows' and cells' elements.</summary>
        Public Property DrawFilter As IUIElementDrawFilter
        Public Property UpdateMode As UpdateMode
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property ImageList As ImageList

        ''' <summary>Writes a pending cell edit to the source.</summary>
        Public Sub UpdateData()
            If Core.EditingCell IsNot Nothing Then CommitPendingEdit()
        End Sub

        ''' <summary>Carries out an action on the active cell; returns False when it could not be done.</summary>
        Public Function PerformAction(action As UltraGridAction) As Boolean
            Try
                Select Case action
                    Case UltraGridAction.EnterEditMode
                        SyncCurrent()
                        Return CurrentCell IsNot Nothing AndAlso BeginEdit(True)
                    Case UltraGridAction.ExitEditMode
                        Return Core.EditingCell Is Nothing OrElse EndEdit()
                    Case UltraGridAction.CommitRow
                        If Core.EditingCell IsNot Nothing Then CommitPendingEdit()
                        If Core.ActiveRow IsNot Nothing Then RaiseAfterRowUpdate(Core.ActiveRow)
                        Return True
                    Case UltraGridAction.DeactivateCell
                        If Core.EditingCell IsNot Nothing AndAlso Not EndEdit() Then Return False
                        Core.SetActiveCell(Nothing)
                        Return True
                    Case UltraGridAction.AboveCell, UltraGridAction.BelowCell
                        Dim cell As UltraGridCell = Core.ActiveCell
                        If cell Is Nothing Then Return False
                        Dim shown As List(Of UltraGridRow) = Core.DisplayRows()
                        Dim i As Integer = shown.IndexOf(cell.Row) + If(action = UltraGridAction.AboveCell, -1, 1)
                        If i < 0 OrElse i >= shown.Count OrElse shown(i).Band IsNot cell.Row.Band Then Return False
                        Core.SetActiveCell(shown(i).Cells(cell.Column))
                        Return True
                End Select
            Catch ex As InvalidOperationException
            End Try
            Return False
        End Function

        ''' <summary>Deletes the selected rows from the source (after one confirmation when displayPrompt).</summary>
        Public Sub DeleteSelectedRows(displayPrompt As Boolean)
            Dim rows As UltraGridRow() = Core.Selected.Rows.List.ToArray()
            If rows.Length = 0 Then Return
            If displayPrompt AndAlso MessageBox.Show("Supprimer les " & rows.Length & " rangée(s) sélectionnée(s) ?", "", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Return
            For Each r As UltraGridRow In rows
                r.Delete(False)
            Next
        End Sub

        Public Sub DeleteSelectedRows()
            DeleteSelectedRows(True)
        End Sub

        ''' <summary>Shows a print preview of the shown rows' visible columns, under the page header set in InitializePrintPreview.</summary>
        Public Sub PrintPreview()
            Dim e As New CancelablePrintPreviewEventArgs()
            RaiseEvent InitializePrintPreview(Me, e)
            If e.Cancel Then Return
            Dim page As LogicalPageLayoutInfo = e.DefaultLogicalPageLayoutInfo
            Dim shown As List(Of UltraGridRow) = Core.DisplayRows()
            Dim next_ As Integer = 0
            Using doc As New PrintDocument()
                AddHandler doc.BeginPrint, Sub() next_ = 0
                AddHandler doc.PrintPage,
                    Sub(s As Object, pe As PrintPageEventArgs)
                        Dim g As Graphics = pe.Graphics
                        Dim y As Single = pe.MarginBounds.Top
                        Dim headerFont As Font = page.PageHeaderAppearance.FontData.ToFont(Font)
                        If Not String.IsNullOrEmpty(page.PageHeader) Then
                            Dim fmt As New StringFormat With {.Alignment = If(page.PageHeaderAppearance.TextHAlign = HAlign.Center, StringAlignment.Center, StringAlignment.Near)}
                            g.DrawString(page.PageHeader, headerFont, Brushes.Black, New RectangleF(pe.MarginBounds.Left, y, pe.MarginBounds.Width, Math.Max(page.PageHeaderHeight, headerFont.Height)), fmt)
                            y += Math.Max(page.PageHeaderHeight, headerFont.Height)
                        End If
                        Dim cols As List(Of UltraGridColumn) = If(Core.Layout.Bands.Count > 0, Core.Layout.Bands(0).VisibleColumns(), New List(Of UltraGridColumn))
                        Dim total As Integer = Math.Max(1, cols.Sum(Function(c) c.Width))
                        Dim scale As Single = CSng(pe.MarginBounds.Width / total)
                        Dim x As Single = pe.MarginBounds.Left
                        For Each c As UltraGridColumn In cols
                            g.DrawString(c.Header.Caption, New Font(Font, FontStyle.Bold), Brushes.Black, New RectangleF(x, y, c.Width * scale, Font.Height))
                            x += c.Width * scale
                        Next
                        y += Font.Height + 4
                        While next_ < shown.Count AndAlso y + Font.Height <= pe.MarginBounds.Bottom
                            x = pe.MarginBounds.Left
                            For Each c As UltraGridColumn In cols
                                If shown(next_).Band.Columns.Exists(c.Key) Then g.DrawString(shown(next_).Cells(c.Key).Text, Font, Brushes.Black, New RectangleF(x, y, c.Width * scale, Font.Height))
                                x += c.Width * scale
                            Next
                            y += Font.Height + 2
                            next_ += 1
                        End While
                        pe.HasMorePages = next_ < shown.Count
                    End Sub
                Using dlg As New PrintPreviewDialog With {.Document = doc}
                    dlg.ShowDialog(FindForm())
                End Using
            End Using
        End Sub

#Region "Showing the rows"

        Private Sub RefreshView() Implements IGridView.RefreshView
            If _pending Then Return
            _pending = True
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf EnsureView))
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            _pending = True
            EnsureView()
        End Sub

        ''' <summary>Makes the DataGridView's columns and row count follow the layout and the rows shown.</summary>
        Private Sub EnsureView()
            If Not _pending OrElse Not IsHandleCreated OrElse _painting Then Return
            _pending = False
            _syncing = True
            Try
                Dim cols As List(Of UltraGridColumn) = If(Core.Layout.Bands.Count > 0, Core.Layout.Bands(0).VisibleColumns(), New List(Of UltraGridColumn))
                Dim rowsShown As List(Of UltraGridRow) = Core.DisplayRows()
                If Core.EditingCell IsNot Nothing AndAlso Not (cols.SequenceEqual(_columns) AndAlso rowsShown.SequenceEqual(_display)) Then CancelEdit()
                If Not cols.SequenceEqual(_columns) Then
                    MyBase.Rows.Clear()
                    Columns.Clear()
                    For Each c As UltraGridColumn In cols
                        Columns.Add(MakeColumn(c))
                    Next
                    _columns = cols
                End If
                For i As Integer = 0 To _columns.Count - 1
                    Dim c As UltraGridColumn = _columns(i)
                    If Columns(i).HeaderText <> c.Header.Caption Then Columns(i).HeaderText = c.Header.Caption
                    If Columns(i).Width <> Math.Max(c.Width, 5) Then Columns(i).Width = Math.Max(c.Width, 5)
                    Columns(i).HeaderCell.SortGlyphDirection = If(c.SortIndicator = SortIndicator.Ascending, SortOrder.Ascending, If(c.SortIndicator = SortIndicator.Descending, SortOrder.Descending, SortOrder.None))
                Next
                Dim ovr As UltraGridOverride = Core.Layout.Override
                Dim mode As DataGridViewSelectionMode = If(ovr.CellClickAction = CellClickAction.RowSelect, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.RowHeaderSelect)
                If SelectionMode <> mode Then SelectionMode = mode
                Dim multi As Boolean = ovr.SelectTypeRow = SelectType.Extended OrElse ovr.SelectTypeRow = SelectType.ExtendedAutoDrag OrElse ovr.SelectTypeRow = SelectType.Default
                If MultiSelect <> multi Then MultiSelect = multi
                If RowHeadersVisible <> (ovr.RowSelectors <> DefaultableBoolean.False) Then RowHeadersVisible = Not RowHeadersVisible
                Dim headers As Boolean = Core.Layout.Bands.Count = 0 OrElse Core.Layout.Bands(0).ColHeadersVisible
                If ColumnHeadersVisible <> headers Then ColumnHeadersVisible = headers
                Dim fit As AutoFitStyle = Core.Layout.AutoFitStyle
                For i As Integer = 0 To Columns.Count - 1
                    Columns(i).AutoSizeMode = If(fit = AutoFitStyle.ResizeAllColumns OrElse (fit = AutoFitStyle.ExtendLastColumn AndAlso i = Columns.Count - 1), DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.NotSet)
                    Columns(i).FillWeight = Math.Max(1, _columns(i).Width)
                Next
                Dim first As UltraGridRow = If(FirstDisplayedScrollingRowIndex >= 0 AndAlso FirstDisplayedScrollingRowIndex < _display.Count, _display(FirstDisplayedScrollingRowIndex), Nothing)
                Dim addNew As AllowAddNew = ovr.AllowAddNew
                Dim template As Boolean = addNew = AllowAddNew.TemplateOnBottom OrElse addNew = AllowAddNew.TemplateOnTop OrElse addNew = AllowAddNew.FixedAddRowOnBottom OrElse addNew = AllowAddNew.FixedAddRowOnTop
                If AllowUserToAddRows <> template Then AllowUserToAddRows = template
                _display = rowsShown
                If MyBase.RowCount <> _display.Count + If(template, 1, 0) Then MyBase.RowCount = _display.Count + If(template, 1, 0)
                ShowModelSelection()
                If first IsNot Nothing AndAlso _display.Contains(first) Then ScrollTo(_display.IndexOf(first))
                SyncCurrent()
            Finally
                _syncing = False
            End Try
            Invalidate()
        End Sub

        Private Function MakeColumn(c As UltraGridColumn) As DataGridViewColumn
            Dim col As DataGridViewColumn
            If c.DataType Is GetType(Boolean) Then
                col = New DataGridViewCheckBoxColumn()
            ElseIf GetType(Image).IsAssignableFrom(c.DataType) Then
                col = New DataGridViewImageColumn() With {.ImageLayout = DataGridViewImageCellLayout.Zoom}
                col.DefaultCellStyle.NullValue = Nothing
            ElseIf TypeOf If(c.EditorComponent, c.EditorControl) Is UltraCombo OrElse TypeOf c.ValueList Is ValueList Then
                Dim combo As New DataGridViewComboBoxColumn() With {.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing}
                combo.Items.AddRange(ListTexts(c).ToArray())
                col = combo
            Else
                col = New DataGridViewTextBoxColumn()
            End If
            col.ValueType = GetType(Object)
            col.SortMode = If(Core.Layout.Override.HeaderClickAction = HeaderClickAction.SortSingle, DataGridViewColumnSortMode.Programmatic, DataGridViewColumnSortMode.NotSortable)
            col.Tag = c
            Return col
        End Function

        ''' <summary>The display texts that a column's drop-down list offers.</summary>
        Private Shared Function ListTexts(c As UltraGridColumn) As List(Of String)
            Dim combo As UltraCombo = TryCast(If(c.EditorComponent, c.EditorControl), UltraCombo)
            If combo IsNot Nothing Then Return combo.ItemTexts()
            Return CType(c.ValueList, ValueList).ValueListItems.Select(Function(i) i.DisplayText).ToList()
        End Function

        ''' <summary>The cell shown at a DataGridView position (a child row shows its own band's visible columns).</summary>
        Private Function CellAt(rowIndex As Integer, columnIndex As Integer) As UltraGridCell
            If rowIndex < 0 OrElse rowIndex >= _display.Count OrElse columnIndex < 0 OrElse columnIndex >= _columns.Count Then Return Nothing
            Dim row As UltraGridRow = _display(rowIndex)
            If row.Band Is _columns(columnIndex).Band Then Return row.Cells(_columns(columnIndex))
            Dim cols As List(Of UltraGridColumn) = row.Band.VisibleColumns()
            Return If(columnIndex < cols.Count, row.Cells(cols(columnIndex)), Nothing)
        End Function

        Private Function DisplayIndex(row As UltraGridRow) As Integer
            EnsureView()
            Return _display.IndexOf(row)
        End Function

        Protected Overrides Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValueNeeded(e)
            Dim cell As UltraGridCell = CellAt(e.RowIndex, e.ColumnIndex)
            If cell Is Nothing OrElse cell.Hidden Then
                e.Value = Nothing
            ElseIf TypeOf Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn OrElse TypeOf Columns(e.ColumnIndex) Is DataGridViewImageColumn Then
                Dim v As Object = cell.Value
                e.Value = If(v Is DBNull.Value, Nothing, v)
            Else
                e.Value = Core.DisplayText(cell)
                Dim combo As DataGridViewComboBoxColumn = TryCast(Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
                If combo IsNot Nothing AndAlso Not combo.Items.Contains(e.Value) Then combo.Items.Add(e.Value)
            End If
        End Sub

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            Dim cell As UltraGridCell = CellAt(e.RowIndex, e.ColumnIndex)
            If cell Is Nothing Then Return
            For Each app As AppearanceBase In {cell.Column.CellAppearance, If(cell.Row.HasAppearance, cell.Row.Appearance, Nothing), If(cell.HasAppearance, cell.Appearance, Nothing)}
                If app Is Nothing Then Continue For
                If Not app.BackColor.IsEmpty Then e.CellStyle.BackColor = app.BackColor
                If Not app.ForeColor.IsEmpty Then e.CellStyle.ForeColor = app.ForeColor
                If Not app.FontData.IsDefault Then e.CellStyle.Font = app.FontData.ToFont(e.CellStyle.Font)
                If app.TextHAlign = HAlign.Right Then e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                If app.TextHAlign = HAlign.Center Then e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next
            If e.ColumnIndex = 0 AndAlso (cell.Row.Level > 0 OrElse cell.Row.HasChildBand) Then
                e.CellStyle.Padding = New Padding(cell.Row.Level * 16 + If(cell.Row.HasChildBand, 16, 0), 0, 0, 0)
            End If
            If cell.Activation = Activation.Disabled Then e.CellStyle.ForeColor = SystemColors.GrayText
        End Sub

        ''' <summary>Draws the expansion sign of rows with child rows, and cells of columns whose editor draws them itself.</summary>
        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            Dim cell As UltraGridCell = CellAt(e.RowIndex, e.ColumnIndex)
            If cell Is Nothing Then Return
            Dim provider As IProvidesEmbeddableEditor = TryCast(cell.Column.EditorComponent, IProvidesEmbeddableEditor)
            If provider IsNot Nothing AndAlso provider.Editor IsNot Nothing AndAlso Not TypeOf provider Is UltraCombo Then
                e.PaintBackground(e.CellBounds, True)
                Dim el As CellUIElement = CellElement(cell)
                el.ChildElements.Clear()
                provider.Editor.GetEmbeddableElement(el, Nothing, el, False, False, False, False, Nothing)
                el.Draw(e.Graphics, DrawFilter)
                e.Handled = True
            ElseIf HasCellButton(cell) Then
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                ControlPaint.DrawButton(e.Graphics, CellButtonRect(e.CellBounds), ButtonState.Normal)
                TextRenderer.DrawText(e.Graphics, "...", Font, CellButtonRect(e.CellBounds), ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                e.Handled = True
            ElseIf cell.HasAppearance AndAlso cell.Appearance.GetImage(ImageList) IsNot Nothing Then
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                Dim img As Image = cell.Appearance.GetImage(ImageList)
                Dim h As Integer = Math.Min(img.Height, e.CellBounds.Height - 2)
                e.Graphics.DrawImage(img, New Rectangle(e.CellBounds.X + 1, e.CellBounds.Y + (e.CellBounds.Height - h) \ 2, h * img.Width \ Math.Max(1, img.Height), h))
                e.Handled = True
            ElseIf e.ColumnIndex = 0 AndAlso cell.Row.HasChildBand Then
                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                Dim box As New Rectangle(e.CellBounds.X + cell.Row.Level * 16 + 3, e.CellBounds.Y + (e.CellBounds.Height - 9) \ 2, 8, 8)
                e.Graphics.DrawRectangle(Pens.Gray, box)
                e.Graphics.DrawLine(Pens.Black, box.X + 2, box.Y + 4, box.X + 6, box.Y + 4)
                If Not cell.Row.Expanded Then e.Graphics.DrawLine(Pens.Black, box.X + 4, box.Y + 2, box.X + 4, box.Y + 6)
                e.Handled = True
            End If
        End Sub

        ''' <summary>Lets the draw filter draw over the rows' text elements once the grid is drawn.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            _painting = True
            Try
                MyBase.OnPaint(e)
                If DrawFilter IsNot Nothing Then BuildUIElement().Draw(e.Graphics, DrawFilter)
            Finally
                _painting = False
            End Try
        End Sub

        Protected Overrides Sub OnCellMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            Dim cell As UltraGridCell = CellAt(e.RowIndex, e.ColumnIndex)
            If cell Is Nothing Then Return
            If e.ColumnIndex = 0 AndAlso cell.Row.HasChildBand AndAlso e.X < cell.Row.Level * 16 + 16 Then
                ToggleExpanded(cell.Row)
                Return
            ElseIf HasCellButton(cell) AndAlso CellButtonRect(New Rectangle(Point.Empty, GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Size)).Contains(e.Location) Then
                Dim editor As UltraWinEditors.UltraTextEditor = TryCast(If(cell.Column.EditorComponent, cell.Column.EditorControl), UltraWinEditors.UltraTextEditor)
                If editor IsNot Nothing AndAlso editor.ButtonsRight.Count > 0 Then
                    editor.PerformEditorButtonClick(editor.ButtonsRight(0), cell)
                Else
                    RaiseEvent ClickCellButton(Me, New CellEventArgs(cell))
                End If
            ElseIf e.Button = MouseButtons.Left AndAlso Not IsCurrentCellInEditMode AndAlso ClickEdits(cell) AndAlso Not TypeOf Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
                BeginEdit(True)
            End If
        End Sub

        ''' <summary>A cell shows a button when its column's style is EditButton or its editor is a text editor with buttons.</summary>
        Private Shared Function HasCellButton(cell As UltraGridCell) As Boolean
            If cell.Column.Style = ColumnStyle.EditButton Then Return True
            Dim editor As UltraWinEditors.UltraTextEditor = TryCast(If(cell.Column.EditorComponent, cell.Column.EditorControl), UltraWinEditors.UltraTextEditor)
            Return editor IsNot Nothing AndAlso editor.ButtonsRight.Count > 0
        End Function

        Private Shared Function CellButtonRect(cellBounds As Rectangle) As Rectangle
            Dim w As Integer = Math.Min(18, cellBounds.Width)
            Return New Rectangle(cellBounds.Right - w, cellBounds.Y + 1, w, cellBounds.Height - 2)
        End Function

        Private Sub ToggleExpanded(row As UltraGridRow)
            If Not row.Expanded Then
                Dim ce As New CancelableRowEventArgs(row)
                RaiseEvent BeforeRowExpanded(Me, ce)
                If ce.Cancel Then Return
            End If
            row.Expanded = Not row.Expanded
            RefreshView()
        End Sub

        Protected Overrides Sub OnCellDoubleClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If e.RowIndex >= 0 AndAlso e.RowIndex < _display.Count Then RaiseEvent DoubleClickRow(Me, New DoubleClickRowEventArgs(_display(e.RowIndex)))
        End Sub

        ''' <summary>A header click sorts by that column (when the override asks for it).</summary>
        Protected Overrides Sub OnColumnHeaderMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnColumnHeaderMouseClick(e)
            If Core.Layout.Override.HeaderClickAction <> HeaderClickAction.SortSingle OrElse e.ColumnIndex >= _columns.Count Then Return
            Dim c As UltraGridColumn = _columns(e.ColumnIndex)
            Dim asc As Boolean = c.SortIndicator <> SortIndicator.Ascending
            For Each other As UltraGridColumn In c.Band.Columns
                If other IsNot c Then other.SortIndicator = SortIndicator.None
            Next
            c.SortIndicator = If(asc, SortIndicator.Ascending, SortIndicator.Descending)
        End Sub

        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub

#End Region

#Region "Selection and activation"

        Protected Overrides Sub OnSelectionChanged(e As EventArgs)
            MyBase.OnSelectionChanged(e)
            If _syncing Then Return
            Dim chosen As New List(Of UltraGridRow)
            For i As Integer = 0 To _display.Count - 1
                If MyBase.Rows.SharedRow(i).State.HasFlag(DataGridViewElementStates.Selected) OrElse (SelectionMode = DataGridViewSelectionMode.FullRowSelect AndAlso MyBase.Rows(i).Selected) Then chosen.Add(_display(i))
            Next
            If chosen.SequenceEqual(Core.Selected.Rows.List) Then Return
            Dim be As New BeforeSelectChangeEventArgs()
            RaiseEvent BeforeSelectChange(Me, be)
            If be.Cancel Then
                _pending = True
                EnsureView()
                Return
            End If
            Core.Selected.Rows.List.Clear()
            Core.Selected.Rows.List.AddRange(chosen)
            RaiseEvent AfterSelectChange(Me, New AfterSelectChangeEventArgs())
        End Sub

        Private Function RaiseBeforeSelectChange() As Boolean Implements IGridView.OnBeforeSelectChange
            Dim be As New BeforeSelectChangeEventArgs()
            RaiseEvent BeforeSelectChange(Me, be)
            Return be.Cancel
        End Function

        Private Sub OnSelectionChangedByCode() Implements IGridView.OnSelectionChanged
            If IsHandleCreated AndAlso Not _pending Then ShowModelSelection()
            RaiseEvent AfterSelectChange(Me, New AfterSelectChangeEventArgs())
        End Sub

        ''' <summary>Selects in the DataGridView exactly the rows selected in the grid's own selection.</summary>
        Private Sub ShowModelSelection()
            Dim wasSyncing As Boolean = _syncing
            _syncing = True
            Try
                For i As Integer = 0 To Math.Min(_display.Count, MyBase.RowCount) - 1
                    Dim want As Boolean = Core.Selected.Rows.Contains(_display(i))
                    If MyBase.Rows(i).Selected <> want Then MyBase.Rows(i).Selected = want
                Next
            Finally
                _syncing = wasSyncing
            End Try
        End Sub

        ''' <summary>The DataGridView moves to its first cell when it binds: the grid keeps its own active row and selection.</summary>
        Protected Overrides Sub OnBindingContextChanged(e As EventArgs)
            Dim wasSyncing As Boolean = _syncing
            _syncing = True
            Try
                MyBase.OnBindingContextChanged(e)
            Finally
                _syncing = wasSyncing
            End Try
            If Not _syncing AndAlso Not _pending Then
                ShowModelSelection()
                SyncCurrent()
            End If
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If _syncing OrElse CurrentCell Is Nothing Then Return
            Dim cell As UltraGridCell = CellAt(CurrentCell.RowIndex, CurrentCell.ColumnIndex)
            If cell Is Nothing Then Return
            Dim old As UltraGridRow = Core.ActiveRow
            ' The stub raises BeforeRowDeactivate but never reads its Cancel flag, so the active
            ' row changes anyway. In Infragistics, setting Cancel in this event keeps the current
            ' row active.
            If old IsNot Nothing AndAlso old IsNot cell.Row Then RaiseEvent BeforeRowDeactivate(Me, New CancelEventArgs())
            Core.ActiveRow = cell.Row
            Core.ActiveCell = cell
            If old IsNot cell.Row Then RaiseEvent AfterRowActivate(Me, EventArgs.Empty)
        End Sub

        Private Sub OnActiveChanged(oldRow As UltraGridRow) Implements IGridView.OnActiveChanged
            SyncCurrent()
            If oldRow IsNot Core.ActiveRow AndAlso Core.ActiveRow IsNot Nothing Then RaiseEvent AfterRowActivate(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Puts the DataGridView's current cell on the active cell (or the active row's first cell).</summary>
        Private Sub SyncCurrent()
            If Not IsHandleCreated OrElse _pending Then Return
            Dim wasSyncing As Boolean = _syncing
            _syncing = True
            Try
                Dim r As Integer = If(Core.ActiveRow Is Nothing, -1, _display.IndexOf(Core.ActiveRow))
                If r < 0 OrElse _columns.Count = 0 Then
                    If CurrentCell IsNot Nothing AndAlso Core.ActiveRow Is Nothing Then CurrentCell = Nothing
                    Return
                End If
                Dim c As Integer = If(Core.ActiveCell Is Nothing, Math.Max(0, If(CurrentCell Is Nothing, 0, CurrentCell.ColumnIndex)), _columns.IndexOf(Core.ActiveCell.Column))
                If c < 0 Then c = 0
                If CurrentCell Is Nothing OrElse CurrentCell.RowIndex <> r OrElse CurrentCell.ColumnIndex <> c Then CurrentCell = MyBase.Rows(r).Cells(c)
            Catch ex As InvalidOperationException
            Finally
                _syncing = wasSyncing
            End Try
        End Sub

#End Region

#Region "Editing"

        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            MyBase.OnCellBeginEdit(e)
            If AllowUserToAddRows AndAlso e.RowIndex = _display.Count AndAlso Core.Source IsNot Nothing Then AddTemplateRow()
            Dim cell As UltraGridCell = CellAt(e.RowIndex, e.ColumnIndex)
            If cell Is Nothing OrElse cell.Activation <> Activation.AllowEdit OrElse Core.Layout.Override.AllowUpdate = DefaultableBoolean.False OrElse cell.Hidden Then
                e.Cancel = True
                Return
            End If
            Core.ActiveRow = cell.Row
            Core.ActiveCell = cell
            Core.EditingCell = cell
            cell.Original = cell.Value
            cell.HasOriginal = True
            If TypeOf Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then RaiseEvent AfterEnterEditMode(Me, EventArgs.Empty)
        End Sub

        ''' <summary>An edit in the add-row template adds a source row (RowAdded follows) that the edit then fills.</summary>
        Private Sub AddTemplateRow()
            Dim dataRow As UltraWinDataSource.UltraDataRow = Core.Source.Rows.Add()
            Dim row As UltraGridRow = Core.Rows.List.FirstOrDefault(Function(r) r.ListObject Is dataRow)
            If row IsNot Nothing Then _display.Add(row)
        End Sub

        Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            If _editBox IsNot Nothing Then
                RemoveHandler _editBox.TextChanged, AddressOf EditTextChanged
                If TypeOf _editBox Is ComboBox Then
                    RemoveHandler CType(_editBox, ComboBox).DropDown, AddressOf EditDropDown
                    RemoveHandler CType(_editBox, ComboBox).DropDownClosed, AddressOf EditCloseUp
                End If
            End If
            _editBox = e.Control
            AddHandler _editBox.TextChanged, AddressOf EditTextChanged
            If TypeOf _editBox Is ComboBox Then
                CType(_editBox, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList
                AddHandler CType(_editBox, ComboBox).DropDown, AddressOf EditDropDown
                AddHandler CType(_editBox, ComboBox).DropDownClosed, AddressOf EditCloseUp
            End If
            RaiseEvent AfterEnterEditMode(Me, EventArgs.Empty)
        End Sub

        Private Sub EditTextChanged(sender As Object, e As EventArgs)
            If Core.EditingCell IsNot Nothing AndAlso Not _syncing Then RaiseEvent CellChange(Me, New CellEventArgs(Core.EditingCell))
        End Sub

        Private Sub EditDropDown(sender As Object, e As EventArgs)
            If Core.EditingCell Is Nothing Then Return
            Dim ce As New CancelableCellEventArgs(Core.EditingCell)
            RaiseEvent BeforeCellListDropDown(Me, ce)
            ' In this stub the editing combo's list has already opened when BeforeCellListDropDown
            ' runs, so a cancel closes it again. In Infragistics, cancelling this event keeps the
            ' cell's list from dropping down in the first place.
            If ce.Cancel Then CType(sender, ComboBox).DroppedDown = False
        End Sub

        Private Sub EditCloseUp(sender As Object, e As EventArgs)
            If Core.EditingCell IsNot Nothing Then RaiseEvent AfterCellListCloseUp(Me, New CellEventArgs(Core.EditingCell))
        End Sub

        ''' <summary>A check box writes its value at once (and raises CellChange).</summary>
        Protected Overrides Sub OnCurrentCellDirtyStateChanged(e As EventArgs)
            MyBase.OnCurrentCellDirtyStateChanged(e)
            If IsCurrentCellDirty AndAlso TypeOf CurrentCell Is DataGridViewCheckBoxCell AndAlso Core.EditingCell IsNot Nothing Then
                MyBase.CommitEdit(DataGridViewDataErrorContexts.Commit)
                RaiseEvent CellChange(Me, New CellEventArgs(Core.EditingCell))
            End If
        End Sub

        ''' <summary>Leaving edit mode: BeforeExitEditMode may cancel; text that does not convert to the column's type keeps the edit.</summary>
        Protected Overrides Sub OnCellValidating(e As DataGridViewCellValidatingEventArgs)
            MyBase.OnCellValidating(e)
            Dim cell As UltraGridCell = Core.EditingCell
            If cell Is Nothing OrElse Not IsCurrentCellInEditMode Then Return
            Dim be As New BeforeExitEditModeEventArgs(False, _cancelling)
            RaiseEvent BeforeExitEditMode(Me, be)
            If _cancelling Then Return
            If be.Cancel Then
                e.Cancel = True
                Return
            End If
            Try
                ParseEdited(cell, e.FormattedValue)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                e.Cancel = True
            End Try
        End Sub

        ''' <summary>The value an edit stands for: the combo's value of the chosen text, else the text itself (converted later).</summary>
        Private Function ParseEdited(cell As UltraGridCell, edited As Object) As Object
            Dim combo As UltraCombo = TryCast(If(cell.Column.EditorComponent, cell.Column.EditorControl), UltraCombo)
            If combo IsNot Nothing AndAlso TypeOf edited Is String Then Return combo.ValueOfText(CStr(edited))
            Dim list As ValueList = TryCast(cell.Column.ValueList, ValueList)
            If list IsNot Nothing AndAlso TypeOf edited Is String Then
                For Each item As ValueListItem In list.ValueListItems
                    If item.DisplayText = CStr(edited) Then Return item.DataValue
                Next
            End If
            If TypeOf edited Is String AndAlso CStr(edited) <> "" AndAlso cell.Column.DataType IsNot GetType(String) AndAlso cell.Column.DataType IsNot GetType(Object) Then
                Return Convert.ChangeType(edited, cell.Column.DataType, If(cell.Column.FormatInfo, Globalization.CultureInfo.CurrentCulture))
            End If
            Return edited
        End Function

        Protected Overrides Sub OnCellValuePushed(e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValuePushed(e)
            Dim cell As UltraGridCell = CellAt(e.RowIndex, e.ColumnIndex)
            If cell Is Nothing Then Return
            If _cancelling Then Return
            Dim edited As Object = If(TypeOf e.Value Is String, ParseEdited(cell, e.Value), e.Value)
            If TypeOf Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then edited = CBool(If(e.Value, False))
            cell.SetFromEditor(edited)
        End Sub

        Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            FinishEdit()
        End Sub

        Private Sub FinishEdit()
            Dim cell As UltraGridCell = Core.EditingCell
            If cell Is Nothing Then Return
            Core.EditingCell = Nothing
            cell.HasOriginal = False
            RaiseEvent AfterExitEditMode(Me, EventArgs.Empty)
        End Sub

        Private ReadOnly Property EditIsDirty As Boolean Implements IGridView.EditIsDirty
            Get
                Return IsCurrentCellDirty
            End Get
        End Property

        Private ReadOnly Property EditText As String Implements IGridView.EditText
            Get
                If EditingControl IsNot Nothing Then Return EditingControl.Text
                Return If(CurrentCell Is Nothing, "", Convert.ToString(CurrentCell.EditedFormattedValue))
            End Get
        End Property

        Private ReadOnly Property EditTextBox As TextBox
            Get
                Return TryCast(EditingControl, TextBox)
            End Get
        End Property

        Private ReadOnly Property EditSelectionStart As Integer Implements IGridView.EditSelectionStart
            Get
                Return If(EditTextBox Is Nothing, 0, EditTextBox.SelectionStart)
            End Get
        End Property

        Private ReadOnly Property EditSelectionLength As Integer Implements IGridView.EditSelectionLength
            Get
                Return If(EditTextBox Is Nothing, 0, EditTextBox.SelectionLength)
            End Get
        End Property

        Private ReadOnly Property EditSelectedText As String Implements IGridView.EditSelectedText
            Get
                Return If(EditTextBox Is Nothing, "", EditTextBox.SelectedText)
            End Get
        End Property

        Private Sub SetEditText(text As String) Implements IGridView.SetEditText
            If EditingControl Is Nothing OrElse EditingControl.Text = text Then Return
            _syncing = True
            Try
                EditingControl.Text = text
            Finally
                _syncing = False
            End Try
        End Sub

        Private Sub SelectEditText(start As Integer, length As Integer) Implements IGridView.SelectEditText
            If EditTextBox Is Nothing Then Return
            If length < 0 Then length = EditTextBox.TextLength - start
            EditTextBox.Select(start, length)
        End Sub

        Private Sub ReplaceEditSelection(text As String) Implements IGridView.ReplaceEditSelection
            If EditTextBox IsNot Nothing Then EditTextBox.SelectedText = text
        End Sub

        Private Sub CommitPendingEdit() Implements IGridView.CommitEdit
            If IsCurrentCellDirty Then MyBase.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Private Sub CancelPendingEdit() Implements IGridView.CancelEdit
            _cancelling = True
            Try
                If Core.EditingCell IsNot Nothing Then SetEditText(Core.EditingCell.Column.FormatValue(Core.EditingCell.OriginalValue))
                MyBase.CancelEdit()
                MyBase.EndEdit()
            Finally
                _cancelling = False
            End Try
            If Not IsCurrentCellInEditMode Then FinishEdit()
        End Sub

        Private Sub RaiseAfterRowUpdate(row As UltraGridRow) Implements IGridView.OnAfterRowUpdate
            RaiseEvent AfterRowUpdate(Me, New RowEventArgs(row))
        End Sub

        Private Sub RaiseAfterCellUpdate(cell As UltraGridCell) Implements IGridView.OnAfterCellUpdate
            RaiseEvent AfterCellUpdate(Me, New CellEventArgs(cell))
        End Sub

#End Region

#Region "Mouse: selection drag"

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _dragStart = If(e.Button = MouseButtons.Left, e.Location, CType(Nothing, Point?))
            _dragRaised = False
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _dragStart = Nothing
        End Sub

        ''' <summary>Dragging from a selected row raises SelectionDrag once per press.</summary>
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If Not _dragStart.HasValue OrElse _dragRaised OrElse e.Button <> MouseButtons.Left Then Return
            Dim p As Point = _dragStart.Value
            If Math.Abs(e.X - p.X) < SystemInformation.DragSize.Width AndAlso Math.Abs(e.Y - p.Y) < SystemInformation.DragSize.Height Then Return
            Dim hit As HitTestInfo = HitTest(p.X, p.Y)
            If hit.RowIndex < 0 OrElse hit.RowIndex >= _display.Count OrElse Not Core.Selected.Rows.Contains(_display(hit.RowIndex)) Then Return
            _dragRaised = True
            RaiseEvent SelectionDrag(Me, New CancelEventArgs())
        End Sub

#End Region

#Region "Elements and scrolling"

        ''' <summary>The grid's element (context: the grid) with an element per row on screen, and per cell below it.</summary>
        Private Function BuildUIElement() As UIElement Implements IGridView.BuildUIElement
            EnsureView()
            Dim root As New UIElement(Nothing) With {.Rect = ClientRectangle, .PrimaryContext = Me}
            If Not IsHandleCreated Then Return root
            For Each r As UltraGridRow In RowsOnScreen()
                Dim i As Integer = _display.IndexOf(r)
                Dim rowEl As New RowUIElement(root, r) With {.Rect = GetRowDisplayRectangle(i, False)}
                For c As Integer = 0 To _columns.Count - 1
                    Dim cell As UltraGridCell = CellAt(i, c)
                    If cell Is Nothing Then Continue For
                    Dim cellEl As New CellUIElement(rowEl, cell) With {.Rect = GetCellDisplayRectangle(c, i, False)}
                    ' The text element carries no text or appearance: the DataGridView drew the cell; a draw filter draws over it.
                    Dim textEl As New EditorWithTextUIElement(cellEl, Nothing, Nothing, cellEl, False, False, False, False)
                Next
            Next
            Return root
        End Function

        Private Function RowElement(row As UltraGridRow) As RowUIElement Implements IGridView.RowElement
            Dim root As New UIElement(Nothing) With {.Rect = ClientRectangle, .PrimaryContext = Me}
            Dim i As Integer = DisplayIndex(row)
            Return New RowUIElement(root, row) With {.Rect = If(i >= 0 AndAlso IsHandleCreated, GetRowDisplayRectangle(i, False), Rectangle.Empty)}
        End Function

        Private Function CellElement(cell As UltraGridCell) As CellUIElement Implements IGridView.CellElement
            Dim rowEl As RowUIElement = RowElement(cell.Row)
            Dim i As Integer = _display.IndexOf(cell.Row)
            Dim c As Integer = _columns.IndexOf(cell.Column)
            If c < 0 AndAlso cell.Row.Band IsNot Nothing Then c = cell.Row.Band.VisibleColumns().IndexOf(cell.Column)
            Return New CellUIElement(rowEl, cell) With {.Rect = If(i >= 0 AndAlso c >= 0 AndAlso IsHandleCreated, GetCellDisplayRectangle(c, i, False), Rectangle.Empty)}
        End Function

        Private Property FirstRow As UltraGridRow Implements IGridView.FirstRow
            Get
                EnsureView()
                Dim i As Integer = If(IsHandleCreated, FirstDisplayedScrollingRowIndex, 0)
                If i >= 0 AndAlso i < _display.Count Then Return _display(i)
                Dim shown As List(Of UltraGridRow) = Core.DisplayRows()
                Return If(shown.Count > 0, shown(0), Nothing)
            End Get
            Set(value As UltraGridRow)
                Dim i As Integer = DisplayIndex(value)
                If i >= 0 AndAlso IsHandleCreated Then ScrollTo(i)
            End Set
        End Property

        Private Function RowsOnScreen() As List(Of UltraGridRow) Implements IGridView.RowsOnScreen
            EnsureView()
            If Not IsHandleCreated Then Return Core.DisplayRows()
            Dim first As Integer = Math.Max(0, FirstDisplayedScrollingRowIndex)
            ' The rows that fit as the grid is laid out now (right after a rebind too), not as it was last painted.
            Dim count As Integer = DisplayedRowCount(True)
            Return _display.Skip(first).Take(Math.Max(count, 0)).ToList()
        End Function

        Private Sub ScrollRows(action As RowScrollAction) Implements IGridView.ScrollRows
            EnsureView()
            If Not IsHandleCreated OrElse _display.Count = 0 Then Return
            Dim first As Integer = Math.Max(0, FirstDisplayedScrollingRowIndex)
            Dim page As Integer = Math.Max(1, DisplayedRowCount(False))
            Select Case action
                Case RowScrollAction.LineUp : first -= 1
                Case RowScrollAction.LineDown : first += 1
                Case RowScrollAction.PageUp : first -= page
                Case RowScrollAction.PageDown : first += page
                Case RowScrollAction.ActiveRowAtTop : If Core.ActiveRow IsNot Nothing Then first = _display.IndexOf(Core.ActiveRow)
            End Select
            ScrollTo(Math.Max(0, Math.Min(first, _display.Count - 1)))
        End Sub

        Private Sub ScrollIntoView(row As UltraGridRow) Implements IGridView.ScrollIntoView
            Dim i As Integer = DisplayIndex(row)
            If i < 0 OrElse Not IsHandleCreated Then Return
            Dim first As Integer = FirstDisplayedScrollingRowIndex
            Dim count As Integer = DisplayedRowCount(False)
            If i < first OrElse i >= first + count Then ScrollTo(i)
        End Sub

        ''' <summary>Puts the row at the given display index at the top (nothing when the grid cannot scroll there yet).</summary>
        Private Sub ScrollTo(index As Integer)
            Try
                If index >= 0 AndAlso index < MyBase.RowCount Then FirstDisplayedScrollingRowIndex = index
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Private Sub Repaint() Implements IGridView.Repaint
            If IsHandleCreated Then Invalidate()
        End Sub

#End Region

    End Class

End Namespace
