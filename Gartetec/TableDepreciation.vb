''' <summary>
''' A form for editing a depreciation table, a list of age and percentage points, for each
''' subcategory of a category. Categories come from the facade, and each one gets an icon from the
''' main window's image list. Selecting a category loads its subcategories. Selecting a subcategory
''' loads its table into DataDepreciation, and every exit from a cell edit writes the whole table
''' back through the facade. Both public fields must be set before the grids initialize their
''' layout. The point count is kept as an integer in NbPoints.Tag, separate from the text shown.
''' </summary>
Public Class TableDepreciation
    Public facade As FacadeControleur
    Public fenetreprin As MainBase

    Private Sub TableDepreciation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Dim intNbPoints As Integer = 2

        ' GenererTable_Click reads the count from Tag, not Text, so both are set to the same
        ' default.
        Me.NbPoints.Tag = Convert.ToInt32(intNbPoints)
        Me.NbPoints.Text = "2"
    End Sub

    Private Sub CategoriesList_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles CategoriesList.InitializeLayout
        Dim intNumeroCategorie As Integer
        facade.getItemsComplets(Me.CategoriesData.Rows, "Categories", Nothing, Nothing)

        For intNoCategorie As Integer = 0 To CategoriesData.Rows.Count - 1
            ' Clamps the category number to the last icon index, so a category number past the end
            ' of the image list reuses the last image.
            intNumeroCategorie = Math.Min(fenetreprin.IconesBarreItem.Images.Count - 1, CInt(Me.CategoriesData.Rows.Item(intNoCategorie).GetCellValue("Numero")))

            Me.CategoriesData.Rows.Item(intNoCategorie).SetCellValue("Icone", fenetreprin.IconesBarreItem.Images.Item(intNumeroCategorie))
        Next

        ' With no categories, the subcategory data is cleared and the table editor is disabled,
        ' because nothing can be selected.
        If Me.CategoriesData.Rows.Count = 0 Then
            Me.SousCategData.Rows.Clear()
            DepreciationGroup.Enabled = False
        Else
            DepreciationGroup.Enabled = True
            Me.CategoriesList.Rows.Item(0).Selected = True
        End If
    End Sub

    Private Sub CategoriesList_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles CategoriesList.AfterSelectChange
        If CategoriesList.Selected.Rows.Count > 0 Then
            facade.getItemsComplets(SousCategData.Rows, "SousCategories", Me.CategoriesList.Selected.Rows.Item(0).Cells("Numero").Value, Nothing)

            If Me.SousCategData.Rows.Count = 0 Then
                DepreciationGroup.Enabled = False
            Else
                ' Binds the subcategory grid when it has no rows yet, so that Rows.Item(0) exists
                ' on the next line.
                If SousCategList.Rows.Count = 0 Then
                    SousCategList.DataBind()
                End If
                DepreciationGroup.Enabled = True
                Me.SousCategList.Rows.Item(0).Selected = True
            End If
        End If
    End Sub

    Private Sub GenererTable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GenererTable.Click
        Dim nombrePoints As Integer
        Dim valeur, valeurPourcentage As Integer
        Dim incrementValeur, incrementValeurPourcentage As Integer
        Me.DataDepreciation.Rows.Clear()

        nombrePoints = CInt(Me.NbPoints.Tag)
        ' One point would make the divisor below zero, so it becomes two. A count of zero skips
        ' the division, and the loop adds no rows.
        If nombrePoints = 1 Then nombrePoints = 2
        If nombrePoints Then
            ' Ages run from 0 to 50 and percentages from 0 to 100 in rounded steps. With 4 points,
            ' the age step is CInt(16.67) = 17 and the percentage step is CInt(33.3) = 33, giving
            ' rows 0, 17, 34 and 51.
            incrementValeur = CInt(50 / (nombrePoints - 1))
            incrementValeurPourcentage = CInt(100 / (nombrePoints - 1))
        End If

        valeur = 0
        valeurPourcentage = 0
        For i As Integer = 0 To nombrePoints - 1
            Me.DataDepreciation.Rows.Add(New Object() {valeur, valeurPourcentage.ToString + " %"})
            valeur += incrementValeur
            valeurPourcentage += incrementValeurPourcentage
        Next
        ' The last row is forced to exactly 50 and 100 % because the rounded steps can miss them,
        ' as in the 4-point example above.
        If DataDepreciation.Rows.Count > 0 Then
            DataDepreciation.Rows(DataDepreciation.Rows.Count - 1).SetCellValue("Pourcentage", "100 %")
            DataDepreciation.Rows(DataDepreciation.Rows.Count - 1).SetCellValue("Age", "50")
        End If
    End Sub

    Private Sub NbPoints_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NbPoints.Validating
        ' On invalid input, the field is reset to the default of 2 and focus stays on the field.
        If Not ValideEntree.ValideEntier(Me.NbPoints.Text, Me.NbPoints.Tag) Then
            MessageBox.Show("Vous devez entrer un nombre entier positif", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Me.NbPoints.Tag = Convert.ToInt32(2)
            Me.NbPoints.Text = "2"
        End If
    End Sub

    Private Sub TableauDepreciation_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles TableauDepreciation.BeforeExitEditMode
        Dim valPourcentage As Double

        If Not Me.TableauDepreciation.ActiveCell Is Nothing Then
            If Me.TableauDepreciation.ActiveCell.Column.Key = "Pourcentage" Then
                ' A return of -1 marks an invalid percentage. A valid one is stored rounded to a
                ' whole number with " %" added back.
                valPourcentage = ValideEntree.validePourcentageP0(Me.TableauDepreciation.ActiveCell.Text)
                If valPourcentage <> -1 Then
                    Me.TableauDepreciation.ActiveCell.Value = valPourcentage.ToString("N0") + " %"
                Else
                    Me.TableauDepreciation.ActiveCell.Value = "100 %"
                    MessageBox.Show("Entrer un nombre entre 0 et 100", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            ElseIf Me.TableauDepreciation.ActiveCell.Column.Key = "Age" Then
                If Not ValideEntree.ValideEntierSeulement(TableauDepreciation.ActiveCell.Text) Then
                    ' An invalid age restores the value the cell had before editing.
                    Me.TableauDepreciation.ActiveCell.Value = Me.TableauDepreciation.ActiveCell.OriginalValue
                    MessageBox.Show("Vous devez entrer un nombre entier", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub TableauDepreciation_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableauDepreciation.AfterEnterEditMode
        If Not Me.TableauDepreciation.ActiveCell Is Nothing Then
            If Me.TableauDepreciation.ActiveCell.Column.Key = "Pourcentage" Then
                ' Strips the " %" suffix so the user edits the bare number. BeforeExitEditMode
                ' adds it back.
                Me.TableauDepreciation.ActiveCell.Value = Me.TableauDepreciation.ActiveCell.Text.Replace(" %", "")
            End If
            Me.TableauDepreciation.ActiveCell.SelectAll()
        End If
    End Sub

    Private Sub SousCategList_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles SousCategList.AfterSelectChange
        If SousCategList.Selected.Rows.Count > 0 Then
            facade.getTableDepreciation(Me.SousCategList.Selected.Rows.Item(0).Cells("Numero").Value, Me.DataDepreciation)
        End If
    End Sub

    Private Sub TableauDepreciation_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableauDepreciation.AfterExitEditMode
        ' Saves the full table for the first selected subcategory after every cell edit, so a
        ' subcategory row must be selected.
        facade.setTableDepreciation(Me.SousCategList.Selected.Rows.Item(0).Cells("Numero").Value, Me.DataDepreciation)
    End Sub


End Class
