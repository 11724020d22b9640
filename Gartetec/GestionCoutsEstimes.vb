''' <summary>
''' Compares the current estimate of each cost category with a second estimate the user types in. On
''' handle creation it fills Couts through facade.getConciliationEstimes, hides the percentage
''' column, and makes CoutReel editable on a single click. It then appends a bold, read-only Total
''' row, recomputes every row with calculeEcart and calls calculeTotal. calculeTotal turns the sign
''' of the base total into a note under the grid, and saveChangements sends Couts back through
''' facade.modifierConciliationEstimes.
''' </summary>
Public Class GestionCoutsEstimes

    Private Sub GestionCouts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleCreated

        facade.getConciliationEstimes(Couts)

        Me.TableauCouts.DisplayLayout.Bands(0).Columns.Item("NomCateg").Width = 300

        Me.TableauCouts.DisplayLayout.Bands(0).Columns.Item("Pourcentage").Hidden = True

        Me.TableauCouts.DisplayLayout.Bands(0).Columns.Item("CoutEstime").Header.Caption = "Estimé actuel"
        Me.TableauCouts.DisplayLayout.Bands(0).Columns.Item("CoutReel").Header.Caption = "Estimé à comparer"

        Me.TableauCouts.DisplayLayout.Bands(0).Columns.Item("CoutReel").CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.PlainText
        Me.TableauCouts.DisplayLayout.Bands(0).Columns.Item("CoutReel").EditorControl = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        ' This column can be edited here, unlike the depreciation screen, where it is disabled.
        Me.TableauCouts.DisplayLayout.Bands(0).Columns.Item("CoutReel").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        Me.TableauCouts.DisplayLayout.Bands(0).Columns.Item("CoutReel").CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit

        Me.UltraLabel1.Text = "Écart total entre les estimés:"


        Me.UltraLabel2.Visible = True
        Me.UltraLabel2.Text = ""


        Couts.Rows.Add(New Object() {"Total", "Total", 0, 0, "0 %", 0D})
        Me.TableauCouts.Rows(Me.TableauCouts.Rows.Count - 1).Activation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Me.TableauCouts.Rows(Me.TableauCouts.Rows.Count - 1).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

        For idx As Integer = 0 To Me.TableauCouts.Rows.Count - 1
            calculeEcart(idx)
        Next

        calculeTotal()
    End Sub

    Public Overrides Function calculeTotal() As Double
        Dim total As Double = MyBase.calculeTotal()

        ' A positive total shows the compared estimate as lower, a negative total shows it as
        ' higher, and zero clears the note.
        If total > 0 Then
            Me.UltraLabel2.Text = "(L'estimé à comparer est inférieur)"
        ElseIf total < 0 Then
            Me.UltraLabel2.Text = "(L'estimé à comparer est supérieur)"
        Else
            Me.UltraLabel2.Text = ""
        End If

    End Function

    Public Overrides Sub saveChangements()
        facade.modifierConciliationEstimes(Couts)
    End Sub


End Class
