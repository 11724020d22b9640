Imports Infragistics.Win.UltraWinGrid

Public Class GestionCoutsAdd

    ''' <summary>
    ''' Sum of the "Total Avant Tx" column over every row of ListeFactures; calculeTotal resets it
    ''' to zero and rebuilds it, then shows it in TotalLabel.
    ''' </summary>
    Public totalFactures As Double
    Public nomCateg As String
    ''' <summary>
    ''' vraiNomCateg is the category passed to the facade for loading and saving, while nomCateg
    ''' only appears in the window title.
    ''' </summary>
    Public vraiNomCateg As String
    Public facade As FacadeControleur

    ''' <summary>
    ''' Runs on HandleCreated, so facade and vraiNomCateg must be set before the form is shown; the
    ''' default date gives each added row the current time.
    ''' </summary>
    Private Sub GestionCoutsAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        ' Mettre la date du jour si rajoute ligne
        ListeFactures.Band.Columns("Date").DefaultValue = Date.Now

        loadFactures()
        calculeTotal()

        Me.Text = "Dépenses encourues pour la catégorie: " & nomCateg
    End Sub

    Public Sub loadFactures()
        Me.facade.getFactures(Me.ListeFactures, vraiNomCateg)
    End Sub


    ''' <summary>
    ''' The edit, add and delete handlers all recompute the whole total instead of adjusting it.
    ''' </summary>
    Private Sub ListeFactures_CellDataUpdated(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinDataSource.CellDataUpdatedEventArgs) Handles ListeFactures.CellDataUpdated
        calculeTotal()
    End Sub

    Private Sub ListeFactures_RowAdded(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinDataSource.RowAddedEventArgs) Handles ListeFactures.RowAdded
        calculeTotal()
    End Sub

    Private Sub ListeFactures_RowDeleted(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinDataSource.RowDeletedEventArgs) Handles ListeFactures.RowDeleted
        calculeTotal()
    End Sub

    ''' <summary>
    ''' Each cell is converted with VarGlob.frLocaleGlob, so a value that culture cannot parse
    ''' throws here; with no rows the total stays 0.
    ''' </summary>
    Public Sub calculeTotal()
        Dim i As Integer

        totalFactures = 0.0

        For i = 0 To Me.ListeFactures.Rows.Count - 1
            totalFactures += Convert.ToDouble(Me.ListeFactures.Rows(i).GetCellValue("Total Avant Tx"), VarGlob.frLocaleGlob)
        Next

        ' "C2" formats with the current thread culture, not with frLocaleGlob.
        Me.TotalLabel.Text = totalFactures.ToString("C2")
    End Sub


    Private Sub TableauFactures_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles TableauFactures.InitializeLayout

    End Sub

    Private Sub TableauFactures_BeforeExitEditMode(ByVal sender As Object, ByVal e As BeforeExitEditModeEventArgs) Handles TableauFactures.BeforeExitEditMode
        ' Only "Total Avant Tx" cells are checked; e.Cancel keeps the cell in edit mode until
        ' ValideEntree.ValideEditor accepts the value.
        If (Not TableauFactures.ActiveCell Is Nothing) AndAlso TableauFactures.ActiveCell.Column.Key = "Total Avant Tx" Then
            If Not ValideEntree.ValideEditor(TableauFactures.ActiveCell) Then

                ' si la valeur n'est pas valide alors il faut l'indiquer à l'usager
                MessageBox.Show("Vous devez entrer un nombre décimal plus grand que 0", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)

                ' Annuler l'événement afin de rester dans le même champ et d'effectuer une modification
                e.Cancel = True


            End If
        End If
    End Sub

    Private Sub SupprCout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprCout.Click
        ' Only the first selected row is deleted even if several are selected; Delete(False) skips
        ' the grid's own prompt because CustomDialog already asked.
        If Me.TableauFactures.Selected.Rows.Count > 0 Then
            Dim cd As New CustomDialog
            cd.Message.Text = "Désirez-vous vraiment supprimer ce coût ?"
            cd.ShowDialog()
            If cd.DialogResult = Windows.Forms.DialogResult.Yes Then
                Me.TableauFactures.Selected.Rows(0).Delete(False)
            End If
            cd.Dispose()
        End If
    End Sub
    ' on a clique OK pour sauvegarder les couts dans la base de donnee
    Private Sub Accept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accept.Click
        ' Grid changes reach the facade only here, keyed by vraiNomCateg.
        Me.facade.modifierFactures(Me.ListeFactures, vraiNomCateg)
    End Sub

End Class
