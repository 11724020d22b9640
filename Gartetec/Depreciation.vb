' Form that loads project categories and subcategories through the facade into ListeSCateg and
' lets the user edit depreciation percentages in TableauDepreciation. The percentage cell shows a
' " %" suffix, which is stripped on entering edit mode and put back after validation on exit.
' After a percentage is updated, the depreciation and current value for that row are recomputed. A
' button opens the TableDepreciation dialog, passing it the same facade and main window.
Imports Infragistics.Win.UltraWinGrid
Public Class Depreciation

    ''' <summary>
    ''' Must be assigned before the form's handle is created, because the load handler calls it
    ''' straight away.
    ''' </summary>
    Public facade As FacadeControleur
    Public fenetrePrin As MainBase

    ''' <summary>
    ''' Runs on HandleCreated, so the data loads once the window handle exists.
    ''' </summary>
    Private Sub Depreciation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        loadCategEtSousCateg()
        genererPourcentages()
    End Sub

    Public Sub loadCategEtSousCateg()
        facade.getCategoriesEtSousCategProjet(ListeSCateg)
    End Sub


#Region "Modif table"

    Private Sub MontrerTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MontrerTable.Click
        Dim tableDepreciation As New TableDepreciation
        tableDepreciation.facade = facade
        tableDepreciation.fenetreprin = fenetrePrin
        ' ShowDialog blocks this form until the table dialog is closed.
        tableDepreciation.ShowDialog()
    End Sub

#End Region

#Region "Table Depreciation"
    Private Sub TableauDepreciation_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableauDepreciation.AfterEnterEditMode
        If TableauDepreciation.ActiveCell IsNot Nothing Then

            If TableauDepreciation.ActiveCell.Column.Key = "Pourcentage" Then
                ' Shows a bare number while editing, so "25 %" becomes "25".
                TableauDepreciation.ActiveCell.Value = TableauDepreciation.ActiveCell.Text.Replace(" %", "")
            End If

            TableauDepreciation.ActiveCell.SelectAll()
        End If
    End Sub

    Private Sub TableauDepreciation_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles TableauDepreciation.BeforeExitEditMode

        If TableauDepreciation.ActiveCell IsNot Nothing Then
            If TableauDepreciation.ActiveCell.Column.Key = "Pourcentage" Then
                ' A result of -1 means the entry was rejected. Otherwise N0 rounds it for display,
                ' so 25.4 becomes "25 %".
                Dim i As Double = ValideEntree.validePourcentageP0(TableauDepreciation.ActiveCell.Text)
                If i <> -1 Then
                    TableauDepreciation.ActiveCell.Value = i.ToString("N0") & " %"
                Else
                    ' The cell is reset to "100 %", and setting e.Cancel keeps the grid in edit
                    ' mode so the user can correct it.
                    TableauDepreciation.ActiveCell.Value = "100 %"
                    MessageBox.Show("Entrer un nombre entre 0 et 100", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If

            End If

        End If

    End Sub

    Private Sub TableauDepreciation_AfterCellUpdate(ByVal sender As Object, ByVal e As CellEventArgs) Handles TableauDepreciation.AfterCellUpdate
        If (e.Cell.Column.Key = "Pourcentage") Then

            If (TableauDepreciation.ActiveRow IsNot Nothing) Then
                With TableauDepreciation.ActiveRow
                    ' The percentage is parsed with the French locale after removing " %". For
                    ' example, a cost of 2000 at "25 %" gives a depreciation of 500 and a current
                    ' value of 1500.
                    .Cells("Depreciation").Value = (.Cells("CoutEstime").Value * Convert.ToDouble(CStr(.Cells("Pourcentage").Value).Replace(" %", ""), VarGlob.frLocaleGlob)) / 100D
                    .Cells("ValeurActuelle").Value = .Cells("CoutEstime").Value - .Cells("Depreciation").Value
                End With


                ' The active row is expected to be a child of a category row, whose NomCateg is
                ' passed on.
                calculeTotalCategorie(TableauDepreciation.ActiveRow.ParentRow.Cells("NomCateg").Value)

            End If


        End If
    End Sub

    Public Sub calculeTotalCategorie(ByVal nomCategorie As String)

        For i As Integer = 0 To TableauDepreciation.Rows.Count - 1
        Next

    End Sub


#End Region

#Region "pourcentage"
    Private Sub GenererBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenererBouton.Click
        genererPourcentages()
    End Sub

    Public Sub genererPourcentages()

        For Each categ As Infragistics.Win.UltraWinDataSource.UltraDataRow In ListeSCateg.Rows
            For Each SCateg As Infragistics.Win.UltraWinDataSource.UltraDataRow In categ.GetChildRows(0)
            Next
        Next

    End Sub
#End Region

End Class
