''' <summary>
''' A form for picking several reports from the main window's Rapports menu, rendering each one to a
''' temporary PDF and merging them into one file with pdftk. When its handle is first created it
''' fills AvailableRapports from the menu buttons. The choose and unchoose handlers move rows
''' between AvailableRapports and ChosenRapports. Generer orders the main tree's nodes through the
''' facade, renders each chosen report, merges the results, shows the merged file and deletes the
''' temporary files. main and facade must be set before the form is shown, because the load handler
''' already reads main.
''' </summary>
Public Class CombinerRapports
    Public main As MainBase
    Public facade As FacadeControleur

    Private Sub CombinerRapports_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is cancelled and the form only hidden, so this instance and its chosen list
        ' survive for the next use; other close reasons proceed.
        If e.CloseReason = Windows.Forms.CloseReason.UserClosing Then
            e.Cancel = True
            Me.Owner.Focus()
            Me.Hide()
        End If
    End Sub

    Private Sub CombinerRapports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        'Le dataset contient toujours les rapports dont les keys sont dans la menu principal Rapports et qui ne sont pas combiner
        'donc au porchain appel de Combiner Rapport il faut refaire le dataset
        If AvailableRapports.Rows.Count <= 0 Then
            'le but de ce rapport est de combiner plusieurs rapports, mais comme plusieurs choix different avec le meme rapport ne sert a rien on doit eviter de repeter
            Dim i As Integer = 0
            ' The counter goes into the first column, so rows keep the menu's order; for example,
            ' the third non-combiner button gets 2.
            For Each elem In CType(Me.main.UltraToolbarsManager1.Toolbars("MenuPrincipal").Tools("Rapports"), Infragistics.Win.UltraWinToolbars.PopupMenuTool).Tools
                ' Each tool in the menu is cast to ButtonTool, so any other tool type in that menu
                ' would throw here.
                Dim b As Infragistics.Win.UltraWinToolbars.ButtonTool = elem

                ' The "combiner" entry is skipped so this form never lists itself.
                If b.Key <> "combiner" Then
                    AvailableRapports.Rows.Add(New Object() {i, b.Key, b.CaptionResolved})
                    i += 1
                End If
            Next
        End If
    End Sub

    Private Sub Generer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Generer.Click
        'Generer le pdf des rapports selectionner
        Dim resultFile As String
        resultFile = VarGlob.currentDirectory + "/" + "result" + ".pdf"

        If ChosenRapportsList.Rows.Count = 0 Then
            MessageBox.Show("Vous devez choisir au moins un rapport")
            Exit Sub
        End If

        If IO.File.Exists(resultFile) Then
            Try
                IO.File.Delete(resultFile)
            Catch ex As Exception
                ' If the old result file is locked and cannot be deleted, a ToFileTime suffix
                ' gives a fresh name instead.
                resultFile = VarGlob.currentDirectory + "/" + "result" + DateTime.Now.ToFileTime.ToString + ".pdf"
            End Try
        End If

        Me.main.dumpHD()

        VarGlob.pb.Message.Text = "Préparation de l'ordre hiérarchique"
        VarGlob.pb.UltraProgressBar1.Value = 0
        VarGlob.pb.Show()
        Application.DoEvents()

        '========
        Dim node As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim nodes As New ArrayList

        For Each node In Me.main.Pieces.Nodes
            Dim Avancement As Integer = VarGlob.pb.UltraProgressBar1.Value
            ' With 3 root nodes each step adds 100/3, stored as 33, and the value is capped at 99.
            Avancement += (100 / Me.main.Pieces.Nodes.Count)
            If Avancement >= 100 Then Avancement = 99
            VarGlob.pb.UltraProgressBar1.Value = Avancement

            nodes.Add(node)
            ' The list gets each root node followed by whatever toutesLesNodes appends for it;
            ' this same ordered list is later passed to every report.
            Me.main.toutesLesNodes(node, nodes)
        Next node

        ' Order and ancestors are set, then costs are calculated, before any report is rendered.
        Me.facade.setOrdreEtAncetres(nodes)
        Me.facade.calculeCoutPC()

        VarGlob.pb.Hide()
        '======== mise a zero de tous les compteurs

        Dim param As String
        Dim last As String
        param = ""
        last = ""

        Dim i As Integer
        i = 1
        Dim ra As Infragistics.Win.UltraWinGrid.UltraGridRow

        For Each ra In ChosenRapportsList.Rows
            ' Temporary files are numbered from 1 in chosen-row order; only those that really
            ' exist are quoted into the pdftk argument list.
            last = VarGlob.currentDirectory + "/rapportTemp" + CStr(i) + ".pdf"
            Me.facade.afficherRapport(ra.Cells("KeyRapport").Value, Me.main.VerificationErreurs, nodes, True, last, ra.Cells("RTFFilename").Value)
            If System.IO.File.Exists(last) Then
                param = param + """" + last + """" + " "
            End If
            i += 1
        Next

        ' This builds a command of the form "a.pdf" "b.pdf" output "result.pdf"; waiting for exit
        ' ensures the merged file is complete before it is checked and opened.
        Process.Start(New ProcessStartInfo() With {
            .FileName = VarGlob.currentDirectory + "\pdftk.exe",
            .Arguments = param + "output """ + resultFile + """",
            .WindowStyle = ProcessWindowStyle.Hidden
        }).WaitForExit()

        If System.IO.File.Exists(resultFile) Then
            Rapport.viewPDF(resultFile)
        End If

        i = 1
        For Each ra In ChosenRapportsList.Rows
            ' The same counter rebuilds the same temporary names so each one can be deleted.
            last = VarGlob.currentDirectory + "/rapportTemp" + CStr(i) + ".pdf"
            If System.IO.File.Exists(last) Then
                System.IO.File.Delete(last)
            End If
            i += 1
        Next
    End Sub

    Private Sub ChooseRapport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChooseRapport.Click, AvailableRapportsList.DoubleClick
        For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In AvailableRapportsList.Selected.Rows.All
            Dim rtfFileName As String = ""
            ' An rtffile row asks for a Word file, and cancelling the dialog stops processing the
            ' remaining selected rows. The row stays available, so it can be added several times
            ' with different files, and its path goes in the fourth column, which Generer reads as
            ' RTFFilename.
            If row.Cells(1).Value = "rtffile" Then
                Dim mydlg As New OpenFileDialog
                With mydlg
                    .Title = "Choisir un fichier Word RTF"
                    .DefaultExt = "rtf"
                    .Filter = "Fichiers Word RTF (*.rtf)|*.rtf|Tous les fichiers (*.*)|*.*"
                    If VarGlob.repertoireRTF = "" Then
                        .InitialDirectory = VarGlob.repertoireRecent
                    Else
                        .InitialDirectory = VarGlob.repertoireRTF
                    End If
                End With
                If DialogResult.OK <> mydlg.ShowDialog Then
                    Exit For
                End If
                rtfFileName = mydlg.FileName
                VarGlob.repertoireRTF = System.IO.Path.GetDirectoryName(mydlg.FileName)
                ChosenRapports.Rows.Add(New Object() {row.Cells(0).Value, row.Cells(1).Value, "Fichier RTF: " + System.IO.Path.GetFileName(rtfFileName), rtfFileName})
            Else
                ChosenRapports.Rows.Add(New Object() {row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value, ""})
                'Delete the current selected row 
                row.Delete(False)
            End If
        Next row
    End Sub

    Private Sub UnchooseRapport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnchooseRapport.Click, ChosenRapportsList.DoubleClick
        For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In ChosenRapportsList.Selected.Rows.All
            ' rtffile rows are not put back, since they were never removed from the available
            ' list.
            If row.Cells(1).Value <> "rtffile" Then
                AvailableRapports.Rows.Add(New Object() {row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value})
            End If
            row.Delete(False)
        Next row
        ' Re-sorting on Ordre puts the returned rows back into menu order.
        AvailableRapportsList.DisplayLayout.Bands(0).Columns("Ordre").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
    End Sub
End Class
