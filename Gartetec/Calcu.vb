' Shows a reusable popup calculator and writes its result into an editor chosen by the caller.
' Before calling boutonClick, the caller sets editeur, typeEditeur, locationVoulue, xMax and yMax;
' boutonClick then toggles the form and places it beside the clicked point. Showing the form
' clears the calculator. Hiding it or pressing "=" sends the value through updateEditeur. Closing
' only hides the form unless fermePourVrai is set, so one instance serves repeated use.
Imports Infragistics.Documents.Excel
Imports system.windows.forms
Public Class Calcu
    Public editeur As Object
    Public typeEditeur As String
    Public locationVoulue As Point
    Public xMax As Integer
    Public yMax As Integer
    Public fermePourVrai As Boolean = False

    Public Sub boutonClick()
        Dim sensInverse As Boolean = False

        If Me.Visible Then
            Me.Hide()
        Else
            Dim pos As New Point
            'affichage à droite du point clique
            If xMax - locationVoulue.X - Me.Size.Width > 0 Then
                pos.X = locationVoulue.X
            Else
                pos.X = locationVoulue.X - Me.Size.Width
                sensInverse = True
            End If
            'affichage en dessous
            If yMax - locationVoulue.Y - Me.Size.Height > 0 Then
                ' When the form is flipped left, it drops 20 pixels scaled by dpiScaleGlob; this
                ' changes the stored field itself.
                If sensInverse Then locationVoulue.Y += 20 * dpiScaleGlob
                pos.Y = locationVoulue.Y
            Else
                ' If there is no room below, the form opens above the point, clamped so it never
                ' goes off the top.
                pos.Y = Math.Max(0, locationVoulue.Y - Me.Size.Height)
            End If
            Me.Location = pos
            Me.Show()
        End If
    End Sub

    Private Sub Calcu_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' A normal close is turned into a hide, which keeps the instance alive for reuse.
        If Not fermePourVrai Then
            Me.Hide()
            e.Cancel = True
        End If
    End Sub

    Private Sub Calcu_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            UltraCalculator1.Clear()
            UltraCalculator1.Focus()
        Else
            ' On hide, a zero result is not written, so an unused calculator leaves the editor
            ' unchanged.
            If UltraCalculator1.DisplayValue <> 0 Then
                updateEditeur()
            End If
        End If
    End Sub

    Private Sub Calcu_AfterButtonClicked(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.UltraWinCalc.CalculatorButtonEventArgs) Handles UltraCalculator1.AfterButtonClicked
        ' "=" writes immediately; the later hide writes again if the value is nonzero.
        If e.Button.Key = "=" Then
            updateEditeur()
        End If
    End Sub

    Public Sub updateEditeur()
        ' typeEditeur decides how editeur is cast; any other value does nothing. Each case writes
        ' only while the target is still in edit mode.
        Select Case typeEditeur
            Case "CellQuantite"
                If editeur IsNot Nothing Then
                    Dim cell As Infragistics.Win.UltraWinGrid.UltraGridCell = CType(editeur, Infragistics.Win.UltraWinGrid.UltraGridCell)
                    If Not cell.Disposed AndAlso cell.IsInEditMode Then
                        cell.Value = UltraCalculator1.DisplayValue
                        If cell.Row.Cells.Exists("QuantiteAuto") And cell.Row.Cells.Exists("Quantité") Then
                            ' A value typed into "Quantité" clears the row's QuantiteAuto flag and
                            ' shows the cell in blue.
                            If cell.Column.Key = "Quantité" Then
                                cell.Row.Cells("QuantiteAuto").Value = False
                                cell.Appearance.ForeColor = Color.Blue
                            End If
                        End If
                        cell.Row.Update()
                    End If
                End If
            Case "CellQuantiteString"
                If editeur IsNot Nothing Then
                    Dim cell As Infragistics.Win.UltraWinGrid.UltraGridCell = CType(editeur, Infragistics.Win.UltraWinGrid.UltraGridCell)
                    If Not cell.Disposed AndAlso cell.IsInEditMode Then
                        ' The value is written as text with two decimals in the current culture.
                        cell.Value = UltraCalculator1.DisplayValue.ToString("N2")
                        cell.Row.Update()
                    End If
                End If
            Case "Text"
                If editeur IsNot Nothing Then
                    Dim cell As Infragistics.Win.UltraWinEditors.UltraTextEditor = CType(editeur, Infragistics.Win.UltraWinEditors.UltraTextEditor)
                    If cell.IsInEditMode Then
                        cell.Text = UltraCalculator1.DisplayValue
                    End If
                End If
        End Select
    End Sub

    Private Sub Calcu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated

    End Sub

    Private Sub Calcu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Close triggers the hide in Calcu_Closing, so Enter ends up writing the result through
        ' VisibleChanged.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then Me.Close()
    End Sub

    Private Sub UltraCalculator1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UltraCalculator1.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then Me.Close()
    End Sub
End Class
