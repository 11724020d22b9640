' Stand-in for Infragistics' formula builder dialog (not to be had here): a form that edits one formula, with the
' operands (controls and named references of the calc manager) in a tree.
Imports Infragistics.Win.CalcEngine
Imports Infragistics.Win.UltraWinTree

Namespace Infragistics.Win.UltraWinCalcManager.FormulaBuilder

    ''' <summary>
    ''' Edits the formula of an IFormulaProvider; after ShowDialog, Formula is the edited text and HasSyntaxError tells
    ''' whether it does not parse. Controls(0) is a table of (0) the message label, (1) the buttons and (2) a table of
    ''' the formula box and a panel (its Controls(1)) that holds the operand tree (Controls(0)): a controls category,
    ''' and a named references category with "(All)" and a node per reference category. Double-clicking an operand
    ''' inserts its reference at the caret; the label tells whether the formula parses.
    ''' </summary>
    Public Class FormulaBuilderDialog
        Inherits Form

        Private ReadOnly _formulaBox As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Vertical}
        Private ReadOnly _message As New Label With {.Dock = DockStyle.Fill, .AutoSize = True}
        Private ReadOnly _original As String

        Public Sub New(formulaProvider As IFormulaProvider)
            Dim texts = Resources.Customizer
            Text = texts.GetString("FormulaBuilderDialog_Title", "Formula Builder")
            Size = New Size(640, 420)
            StartPosition = FormStartPosition.CenterParent
            _original = If(formulaProvider.Formula, "").Trim()
            Dim tree As New UltraTree With {.Dock = DockStyle.Fill}
            FillOperands(tree, formulaProvider.CalcManager)
            AddHandler tree.DoubleClick, Sub() If tree.ActiveNode IsNot Nothing AndAlso TypeOf tree.ActiveNode.Tag Is String Then _formulaBox.SelectedText = CStr(tree.ActiveNode.Tag)
            Dim treePanel As New Panel With {.Dock = DockStyle.Fill}
            treePanel.Controls.Add(tree)
            Dim editArea As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 1}
            editArea.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50))
            editArea.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50))
            editArea.Controls.Add(_formulaBox, 0, 0)
            editArea.Controls.Add(treePanel, 1, 0)
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            Dim cancel As New Button With {.Text = texts.GetString("FormulaBuilderDialog_Cancel", "Cancel")}
            Dim clear As New Button With {.Text = texts.GetString("FormulaBuilderDialog_Clear", "Clear")}
            AddHandler cancel.Click, AddressOf CancelClick
            AddHandler clear.Click, Sub() _formulaBox.Clear()
            AddHandler _formulaBox.TextChanged, AddressOf ShowSyntax
            Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.RightToLeft, .AutoSize = True}
            buttons.Controls.AddRange({cancel, ok, clear})
            Dim table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 1, .RowCount = 3}
            table.RowStyles.Add(New RowStyle(SizeType.AutoSize))
            table.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
            table.RowStyles.Add(New RowStyle(SizeType.AutoSize))
            table.Controls.Add(_message, 0, 0)
            table.Controls.Add(buttons, 0, 2)
            table.Controls.Add(editArea, 0, 1)
            Controls.Add(table)
            AcceptButton = ok
            CancelButton = cancel
            _formulaBox.Text = _original
            ShowSyntax(Nothing, EventArgs.Empty)
        End Sub

        ''' <summary>The edited formula.</summary>
        Public ReadOnly Property Formula As String
            Get
                Return _formulaBox.Text.Trim()
            End Get
        End Property

        Public ReadOnly Property HasSyntaxError As Boolean
            Get
                Return FormulaEvaluator.SyntaxErrorOf(Formula) IsNot Nothing
            End Get
        End Property

        ''' <summary>Puts the manager's named controls and its named references (by category) in the tree.</summary>
        Private Shared Sub FillOperands(tree As UltraTree, manager As UltraCalcManager)
            If manager Is Nothing Then Return
            Dim texts = UltraWinCalcManager.Resources.Customizer
            Dim controlsNode = tree.Nodes.Add("Controls", texts.GetString("Operand_Category_Controls", "Controls"))
            For Each controlName In manager.NamedControls()
                controlsNode.Nodes.Add("Controls/" & controlName, controlName).Tag = "[//" & controlName & "]"
            Next
            Dim namedNode = tree.Nodes.Add("NamedReferences", texts.GetString("Operand_Category_NamedReferences", "Named References"))
            Dim categories As New Dictionary(Of String, UltraTreeNode)
            categories(ChrW(0)) = namedNode.Nodes.Add("NamedReferences/", texts.GetString("NamedReference_Category_All", "(All)"))
            For Each r In manager.NamedReferences
                Dim category = If(String.IsNullOrEmpty(r.Category), texts.GetString("NamedReference_Category_Unassigned", "(Unassigned)"), r.Category)
                If Not categories.ContainsKey(category) Then categories(category) = namedNode.Nodes.Add("NamedReferences/" & category, category)
                categories(ChrW(0)).Nodes.Add("NamedReferences//" & r.PlainName, r.PlainName).Tag = "[//" & r.Name & "]"
                categories(category).Nodes.Add("NamedReferences/" & category & "/" & r.PlainName, r.PlainName).Tag = "[//" & r.Name & "]"
            Next
        End Sub

        Private Sub ShowSyntax(sender As Object, e As EventArgs)
            Dim texts = Resources.Customizer
            If Formula = "" Then
                _message.Text = texts.GetString("FormulaBuilderDialog_Compile_Message_NoFormula", "No formula")
            Else
                _message.Text = If(FormulaEvaluator.SyntaxErrorOf(Formula), texts.GetString("FormulaBuilderDialog_Compile_Message_Success", "The formula is valid"))
            End If
        End Sub

        ''' <summary>Closes with Cancel, after asking when the formula was changed.</summary>
        Private Sub CancelClick(sender As Object, e As EventArgs)
            Dim confirm = Resources.Customizer.GetString("FormulaBuilderDialog_ConfirmCancel", "Cancel the changes?")
            If Formula <> _original AndAlso MessageBox.Show(confirm, Text, MessageBoxButtons.YesNo) = DialogResult.No Then Return
            DialogResult = DialogResult.Cancel
        End Sub
    End Class

End Namespace
