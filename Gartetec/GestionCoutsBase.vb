' Provides the shared cost-reconciliation form, in which the TableauCouts grid shows the Couts
' data source with one row per category and a final total row. Edit events check percentage and
' actual-cost input, and each data change recomputes that row's variance and then the total row
' and the variance labels. calculeEcart, calculeTotal and saveChangements are overridable, and
' type checks against GestionCouts and GestionCoutsEstimes change what typing and colouring do.
' The grid can also be print-previewed or exported to a CSV file that holds spreadsheet formulas.
Imports System.IO
Imports System.Text
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win

Public Class GestionCoutsBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read as a percentage in calculeTotal: with 15, EcartTxLabel shows the total variance times
    ''' 1.15.
    ''' </summary>
    Protected pourcentTaxes As Double
    ''' <summary>
    ''' Handed to the GestionCoutsAdd dialog opened from the actual-cost editor button.
    ''' </summary>
    Public facade As FacadeControleur
    Public fenetrePrin As MainBase

    Sub New()
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        'Ajoutez une initialisation quelconque après l'appel InitializeComponent()
    End Sub


    ''' <summary>
    ''' Discards typed characters in the CoutReel column unless the form is a GestionCoutsEstimes,
    ''' so elsewhere the actual cost can only come from the editor button's dialog.
    ''' </summary>
    Private Sub TableauCouts_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TableauCouts.KeyPress
        If Not (TableauCouts.ActiveCell Is Nothing) AndAlso TableauCouts.ActiveCell.Column.Key = "CoutReel" And Not (TypeOf (Me) Is GestionCoutsEstimes) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus off the grid to PanelFocus, ending the current cell edit.
    ''' </summary>
    Private Sub TableauCouts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TableauCouts.KeyDown
        If e.KeyCode = Keys.Enter Then
            PanelFocus.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs before a cell leaves edit mode; setting e.Cancel keeps the user in the cell until the
    ''' input is valid.
    ''' </summary>
    Private Sub TableauCouts_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles TableauCouts.BeforeExitEditMode
        If Not (TableauCouts.ActiveCell Is Nothing) Then
            If (TableauCouts.ActiveCell.Column.Key = "Pourcentage") Then
                ' validePourcentageP0 returns -1.0 for bad input, and otherwise a number that is
                ' shown rounded with a percent suffix, e.g. 75 becomes "75 %".
                Dim str = ValideEntree.validePourcentageP0(TableauCouts.ActiveCell.Text)
                If (str <> -1.0) Then
                    TableauCouts.ActiveCell.Value = str.ToString("N0") + " %"
                Else
                    ' The cell is reset to "100 %" before the message so it never keeps
                    ' unparseable text.
                    TableauCouts.ActiveCell.Value = "100 %"
                    MessageBox.Show("Entrer un nombre entre 0 et 100", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            ElseIf TableauCouts.ActiveCell.Column.Key = "CoutReel" Then
                ' Value still holds the last committed amount while the edited text is pending, so
                ' it is kept to restore the cell if validation fails.
                Dim memcout = CDbl(TableauCouts.ActiveCell.Value)
                If Not ValideEntree.ValideEditorQteGraph(TableauCouts.ActiveCell) Then
                    MessageBox.Show("Entrer un nombre", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TableauCouts.ActiveCell.Value = memcout
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Strips the " %" suffix on entering edit so the user edits the bare number;
    ''' BeforeExitEditMode adds it back.
    ''' </summary>
    Private Sub TableauCouts_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableauCouts.AfterEnterEditMode
        If Not (TableauCouts.ActiveCell Is Nothing) AndAlso TableauCouts.ActiveCell.Column.Key = "Pourcentage" Then
            TableauCouts.ActiveCell.Value = TableauCouts.ActiveCell.Text.Replace(" %", "")
        End If
    End Sub

    ''' <summary>
    ''' Opens the invoice dialog for the active row's category and, on OK, writes its totalFactures
    ''' into the active cell. With no active row the dialog is never shown, so its DialogResult
    ''' stays None and nothing is written.
    ''' </summary>
    Private Sub CoutReelEditor_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles CoutReelEditor.EditorButtonClick
        Dim petiteFenetre As New GestionCoutsAdd
        If Not (TableauCouts.ActiveRow Is Nothing) Then
            petiteFenetre.nomCateg = CStr(TableauCouts.ActiveRow.Cells("NomCateg").Value)
            petiteFenetre.vraiNomCateg = CStr(TableauCouts.ActiveRow.Cells("VraiNomCateg").Value)
            petiteFenetre.facade = facade
            petiteFenetre.ShowDialog()
        End If
        If petiteFenetre.DialogResult = DialogResult.OK Then
            If Not (TableauCouts.ActiveCell Is Nothing) Then
                TableauCouts.ActiveCell.Value = petiteFenetre.totalFactures
            End If
        End If
        petiteFenetre.Dispose()
    End Sub

    ''' <summary>
    ''' Ecart is skipped because it is the result calculeEcart writes; any other value change
    ''' recomputes the row variance and then the totals.
    ''' </summary>
    Private Sub Couts_CellDataUpdated(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinDataSource.CellDataUpdatedEventArgs) Handles Couts.CellDataUpdated
        If e.Column.Key <> "NomCateg" And e.Column.Key <> "NoCateg" And e.Column.Key <> "Ecart" Then
            calculeEcart(e.Row.Index)
            calculeTotal()
        End If
    End Sub

    ''' <summary>
    ''' Variance = percentage of the estimate minus the actual cost, computed only when none of the
    ''' three cells is DBNull. E.g. 80 %, estimate 1000, actual 700 gives 800 - 700 = 100, shown
    ''' green on a GestionCouts form. An "N/A" percentage makes the variance just minus the actual
    ''' cost, e.g. actual 250 gives -250.
    ''' </summary>
    Public Overridable Sub calculeEcart(ByVal rowIndex As Integer)
        If (Couts.Rows(rowIndex).GetCellValue("Pourcentage") IsNot DBNull.Value) And (Couts.Rows(rowIndex).GetCellValue("CoutEstime") IsNot DBNull.Value) And (Couts.Rows(rowIndex).GetCellValue("CoutReel") IsNot DBNull.Value) Then
            Dim pourcent As Double
            If Couts.Rows(rowIndex).GetCellValue("Pourcentage") = "N/A" Then
                pourcent = -Couts.Rows(rowIndex).GetCellValue("CoutReel")
            Else
                pourcent = 0
                ' The percentage is stored as text such as "80 %", so the suffix is removed and
                ' the number parsed with the shared French locale.
                pourcent = Convert.ToDouble(CStr(Couts.Rows(rowIndex).GetCellValue("Pourcentage")).Replace(" %", ""), VarGlob.frLocaleGlob)
                pourcent = (pourcent * Couts.Rows(rowIndex).GetCellValue("CoutEstime")) / 100D
                pourcent = pourcent - Couts.Rows(rowIndex).GetCellValue("CoutReel")
            End If
            Couts.Rows(rowIndex).SetCellValue("Ecart", pourcent)
            If (TypeOf (Me) Is GestionCouts) Then
                If pourcent >= 0 Then
                    TableauCouts.Rows(rowIndex).Cells("Ecart").Appearance.ForeColor = System.Drawing.Color.Green
                Else
                    TableauCouts.Rows(rowIndex).Cells("Ecart").Appearance.ForeColor = System.Drawing.Color.Red
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums every row except the last, which is the total row, then writes the sums into that row
    ''' and the labels. Estimates are summed in a first pass because the weighted percentage divides
    ''' by the full estimate total.
    ''' </summary>
    Public Overridable Function calculeTotal() As Double
        Dim TotalEcart As Double = 0
        Dim TotalReel As Double = 0
        Dim TotalEstime As Double = 0
        Dim TotalPourcentage As Double = 0
        Dim i As Integer
        'calcul estime
        For i = 0 To Couts.Rows.Count - 2
            TotalEstime = TotalEstime + Couts.Rows(i).GetCellValue("CoutEstime")
        Next
        For i = 0 To Couts.Rows.Count - 2
            TotalEcart = TotalEcart + Couts.Rows(i).GetCellValue("Ecart")
            TotalReel = TotalReel + Couts.Rows(i).GetCellValue("CoutReel")
            If Couts.Rows(i).GetCellValue("Pourcentage") <> "N/A" Then
                ' A zero estimate total would make the weighting divide by zero, so the row then
                ' adds nothing.
                If TotalEstime <> 0 Then
                    ' Weighted percentage: each non-N/A row adds its percentage times its share of
                    ' the total estimate. E.g. 100 % of 1000 and 50 % of 3000 give (100000 +
                    ' 150000) / 4000 = 62.50 %. N/A rows add nothing, yet their estimate still
                    ' counts in the divisor.
                    TotalPourcentage = TotalPourcentage + ((Convert.ToDouble((CStr(Couts.Rows(i).GetCellValue("Pourcentage"))).Replace(" %", ""), VarGlob.frLocaleGlob) * Couts.Rows(i).GetCellValue("CoutEstime")) / TotalEstime)
                Else
                    TotalPourcentage = TotalPourcentage + 0
                End If
            End If
        Next
        Couts.Rows(Couts.Rows.Count() - 1).SetCellValue("CoutEstime", TotalEstime)
        Couts.Rows(Couts.Rows.Count() - 1).SetCellValue("CoutReel", TotalReel)
        Couts.Rows(Couts.Rows.Count() - 1).SetCellValue("Pourcentage", TotalPourcentage.ToString("N2") + " %")
        Couts.Rows(Couts.Rows.Count() - 1).SetCellValue("Ecart", TotalEcart)

        EcartLabel.Text = TotalEcart.ToString("C2")
        EcartTxLabel.Text = (TotalEcart * (1 + pourcentTaxes / 100)).ToString("C2")

        ' Only GestionCouts forms colour the labels; other forms return the same total uncoloured.
        If (TypeOf (Me) IsNot GestionCouts) Then
            Return TotalEcart
        End If

        If TotalEcart >= 0 Then
            EcartLabel.Appearance.ForeColor = System.Drawing.Color.Green
            EcartTxLabel.Appearance.ForeColor = System.Drawing.Color.Green
        Else
            EcartLabel.Appearance.ForeColor = System.Drawing.Color.Red
            EcartTxLabel.Appearance.ForeColor = System.Drawing.Color.Red
        End If
        Return TotalEcart
    End Function

    Private Sub Accept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Accept.Click
        saveChangements()
    End Sub

    ''' <summary>
    ''' Does nothing here; Accept calls it, so a derived form supplies the saving by overriding it.
    ''' </summary>
    Public Overridable Sub saveChangements()

    End Sub

    Private Sub PrintButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        'On permet la configuration pour bien voir le budget
        TableauCouts.PrintPreview()
    End Sub

    ''' <summary>
    ''' Puts the current file name from VarGlob in a centred 14-point page header.
    ''' </summary>
    Private Sub TableauCouts_InitializePrintPreview(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelablePrintPreviewEventArgs) Handles TableauCouts.InitializePrintPreview
        e.DefaultLogicalPageLayoutInfo.PageHeader = "Conciliation des coûts (" & VarGlob.nomFichierGlob & ")"
        e.DefaultLogicalPageLayoutInfo.PageHeaderHeight = 40
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.FontData.SizeInPoints = 14
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.TextHAlign = HAlign.Center
    End Sub


    Private Sub ExportCSVButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportCSVButton.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

            ' A newly built NumberFormatInfo is culture-invariant, so amounts are written with a
            ' dot decimal separator whatever the French locale does, e.g. "=1234.5".
            Dim nfi = New System.Globalization.NumberFormatInfo
            Dim separateurCSV As String = ","

            Dim strwriter As StreamWriter

            ' Writes Latin-1 single-byte text and, because of False, overwrites any existing file.
            strwriter = New StreamWriter(SaveFileDialog1.FileName, False, Encoding.GetEncoding("ISO-8859-1"))
            Try

            'Exportation Noms de colonnes
            For Each column In Couts.Band.Columns
                'Exportation de tous sauf les colonnes non affichés

                If column.Key <> "VraiNomCateg" Then
                    strwriter.Write(AccesItems.escapeDBToCSV(column.Key))
                    strwriter.Write(separateurCSV)
                End If

            Next
            strwriter.Write(vbCrLf)


            'Exportation coûts
            For Each row In Couts.Rows
                For Each column As UltraDataColumn In Couts.Band.Columns
                    If column.Key <> "VraiNomCateg" Then
                        'Cas faillé du pourcentage à 0 sur la ligne total OU nom différent
                        If row.GetCellValue("NomCateg") = "Total" Then
                            If column.Key = "NomCateg" Then
                                strwriter.Write("Total")
                                strwriter.Write(separateurCSV)
                            ElseIf column.Key = "Pourcentage" Then
                                strwriter.Write("")
                                strwriter.Write(separateurCSV)
                            Else
                                ' The column index picks a spreadsheet letter from this string,
                                ' and the range runs from row 2, the first data row below the
                                ' header, to row.Index + 1. E.g. a total row at index 5 lands on
                                ' spreadsheet row 7 and sums rows 2 to 6.
                                Dim lettre = "AABCDEFG".Substring(column.Index, 1)
                                strwriter.Write("=sum(" + lettre + "2:" + lettre + (row.Index + 1).ToString() + ")")
                                strwriter.Write(separateurCSV)
                            End If
                        ElseIf column.Key = "NomCateg" Then
                            strwriter.Write(AccesItems.escapeDBToCSV(row.GetCellValue(column.Key).ToString()))
                            strwriter.Write(separateurCSV)
                        ElseIf column.Key = "Pourcentage" Then
                            ' si pourcentage Non Applicable, on remet 100%
                            If row.GetCellValue(column.Key) = "N/A" Then
                                ' An "N/A" percentage is exported as 100 %, matching the formula
                                ' written for the Ecart column.
                                strwriter.Write("100%")
                                strwriter.Write(separateurCSV)
                            Else
                                strwriter.Write(AccesItems.escapeDBToCSV(row.GetCellValue(column.Key).ToString()))
                                strwriter.Write(separateurCSV)
                            End If
                        ElseIf column.Key = "Ecart" Then
                            ' Spreadsheet rows are offset by 2 (one for the header, one for
                            ' zero-based indexing), so row index 0 gives "=B2*D2-C2".
                            strwriter.Write("=B" + (row.Index + 2).ToString() + "*D" + (row.Index + 2).ToString() + "-C" + (row.Index + 2).ToString())
                            strwriter.Write(separateurCSV)
                        Else
                            strwriter.Write(AccesItems.escapeDBToCSV("=" + CDbl(row.GetCellValue(column.Key)).ToString(nfi)))
                            strwriter.Write(separateurCSV)
                        End If
                    End If
                Next column
                strwriter.Write(vbCrLf)
            Next row

            'fermer et flusher le stream
            Finally
                ' Runs even if a write throws, so the file handle is released; the success message
                ' below is reached only when the export finished without an exception.
                strwriter.Close()
                strwriter.Dispose()
            End Try
            MessageBox.Show("Exportation terminée avec succès")

        End If

    End Sub

End Class
