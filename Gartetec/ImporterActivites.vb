' Lets the user choose activities from either the current project's part tree (option 0) or an
' external SQLite-format file (option 1), and copies the checked ones into the active part of the
' main window. Choosing a source fills the Pieces tree, activating a node loads that part's
' activities into DataActivites through the facade, and GoButton imports the rows marked
' Transferer. The fields fenetrePrin, facade and fenetreProprietes must be set before the form is
' shown, because every handler uses them. The external file's path and description live in
' VarGlob, so they carry over from one opening of the form to the next.
Imports System.IO

Public Class ImporterActivites
    Inherits System.Windows.Forms.Form

    Public fenetrePrin As MainBase
    Public facade As FacadeControleur
    Public fenetreProprietes As ProprietesBase

    ''' <summary>
    ''' Bound to HandleCreated rather than Load; it restores the last external file from VarGlob,
    ''' with the path kept in Tag and the description in Text, then starts on option 0.
    ''' </summary>
    Private Sub ImporteActivites_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleCreated
        Me.ProjetExtText.Text = VarGlob.descFichierExterneGlob
        Me.ProjetExtText.Tag = VarGlob.pathFichierExterneGlob
        SourceOption.CheckedItem = SourceOption.Items(0)
    End Sub

    Private Sub Pieces_AfterActivate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles Pieces.AfterActivate
        If Not e.TreeNode Is Nothing Then  'Toujours?!
            ' A node keyed "corrigeBug" is skipped entirely, so the grid keeps its previous
            ' content.
            If e.TreeNode.Key <> "corrigeBug" Then
                ' With option 1 but no external file chosen, DataActivites is left unchanged and
                ' the grid is simply rebound to it.
                If SourceOption.CheckedIndex = 1 And Me.ProjetExtText.Text <> "" Then
                    Me.facade.getListeActivites(Me.DataActivites, CType(Me.Pieces.ActiveNode.Tag, Node).Activites)
                ElseIf SourceOption.CheckedIndex = 0 Then
                    Me.facade.getListeActivites(Me.DataActivites, CType(Me.Pieces.ActiveNode.Tag, Node).Activites)
                End If
                Me.TableauActivites.DataBind()
                ' Rows flagged Separateur are styled bold on the control colour so they read as
                ' section headers.
                For x As Integer = 0 To Me.TableauActivites.Rows.Count - 1
                    If CBool(Me.TableauActivites.Rows(x).Cells("Separateur").Value) = True Then
                        Me.TableauActivites.Rows(x).Appearance.BackColor = System.Drawing.SystemColors.Control
                        Me.TableauActivites.Rows(x).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    End If
                Next
                ' The list has just been replaced, so any earlier select-all state no longer
                ' applies.
                Me.SelectAll.Checked = False
            End If
        End If
    End Sub

    Private Sub GoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoButton.Click
        Dim compteur = 0
        VarGlob.pb.Message.Text = "Importation en cours..."
        VarGlob.pb.UltraProgressBar1.Value = 0
        VarGlob.pb.Show()
        Application.DoEvents()
        VarGlob.pb.UltraProgressBar1.Value = 0
        Dim insertAt As Integer
        ' Imported activities go right after the active row of the properties grid, or at the top
        ' when no row is active.
        If Not fenetreProprietes.TableauActivites.ActiveRow Is Nothing Then
            insertAt = fenetreProprietes.TableauActivites.ActiveRow.Index + 1
        Else
            insertAt = 0
        End If
        Dim pourcent As Integer
        For x As Integer = 0 To DataActivites.Rows.Count - 1
            ' Each row adds an equal share of 100, capped at 91. For example, with 4 rows the bar
            ' reads 25, 50, 75, then 91 instead of 100.
            pourcent = CDbl(VarGlob.pb.UltraProgressBar1.Value) + (100 / CDbl(DataActivites.Rows.Count))
            If pourcent > 91 Then
                pourcent = 91
            End If
            VarGlob.pb.UltraProgressBar1.Value = pourcent
            If DataActivites.Rows(x).GetCellValue("Transferer") = True Then
                If (SourceOption.CheckedIndex = 1 And Me.ProjetExtText.Text <> "") Or SourceOption.CheckedIndex = 0 Then
                    ' The activity receives fenetrePrin.nextNoActivite, which is then incremented.
                    ' insertAt also advances, so imported rows get consecutive numbers and keep
                    ' their source order.
                    Me.facade.importerActivite(CType(Me.fenetrePrin.Pieces.ActiveNode.Tag, Node).Activites, insertAt, DataActivites.Rows(x), Me.fenetrePrin.nextNoActivite)
                    Me.fenetrePrin.ajusteFiltre(DataActivites.Rows(x).GetCellValue("categItem"), 1)
                    Me.fenetrePrin.nextNoActivite += 1
                    insertAt += 1
                    compteur += 1
                End If
            End If
        Next
        ' Quantities are adjusted and the part is marked dirty only when at least one activity was
        ' actually imported.
        If compteur > 0 Then
            Me.fenetreProprietes.ajusterQuantitePiece(False)
            If Not Me.fenetrePrin.Pieces.ActiveNode Is Nothing Then
                CType(Me.fenetrePrin.Pieces.ActiveNode.Tag, Node).dirty = True
            End If
        End If
        For x As Integer = 0 To Me.fenetreProprietes.TableauActivites.Selected.Rows.Count - 1
            Me.fenetreProprietes.TableauActivites.Selected.Rows(x).Selected = False
        Next
        ' Clears any selection, then selects the last inserted row. For example, with the active
        ' row at index 2 and 3 imports, insertAt becomes 6 and row 5 is selected. If nothing was
        ' imported, the row that was originally active is selected again. With insertAt 0, nothing
        ' is selected.
        If insertAt <> 0 And insertAt - 1 < Me.fenetreProprietes.TableauActivites.Rows.Count Then
            Me.fenetreProprietes.TableauActivites.Rows(insertAt - 1).Activate()
            Me.fenetreProprietes.TableauActivites.Rows(insertAt - 1).Selected = True
        End If
        VarGlob.pb.UltraProgressBar1.Value = 99
        VarGlob.pb.Hide()
        Me.Close()
    End Sub

    Private Sub ImporteActivites_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'Je sais pas pourquoi mais sans ces events, la fenêtre devient immense et contient un espace noir après resize
    End Sub

    Private Sub SelectAll_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SelectAll.MouseDown
        ' Checked is flipped here to decide the new state for every row's Transferer cell. It is
        ' flipped back at the end, so this handler leaves Checked itself unchanged.
        Me.SelectAll.Checked = Not Me.SelectAll.Checked
        If Me.SelectAll.Checked Then
            For x As Integer = 0 To Me.DataActivites.Rows.Count - 1
                Me.DataActivites.Rows(x).SetCellValue("Transferer", True)
            Next
        Else
            For x As Integer = 0 To Me.DataActivites.Rows.Count - 1
                Me.DataActivites.Rows(x).SetCellValue("Transferer", False)
            Next
        End If
        Me.SelectAll.Checked = Not Me.SelectAll.Checked
    End Sub

    Private Sub ChoisirBouton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoisirBouton.Click
        ' A MainFCalcul window picks a .bdf file with a standard dialog; any other window uses the
        ' project dialog. Both then perform the same header check.
        If Me.fenetrePrin.GetType Is GetType(MainFCalcul) Then
            Dim choisirProjet As OpenFileDialog = New OpenFileDialog()
            choisirProjet.InitialDirectory = VarGlob.repertoireRecent
            choisirProjet.Title = "Sélection d'une feuille de calcul"
            choisirProjet.Filter = "Feuilles de calcul (*.bdf)|*.bdf"
            choisirProjet.DefaultExt = "bdf"
            If choisirProjet.ShowDialog() = DialogResult.OK Then
                ' The first 20 characters are read in ISO-8859-1 and must begin with the SQLite
                ' database header text. Otherwise the file is rejected and the previous choice is
                ' kept.
                Dim fichier = New StreamReader(choisirProjet.FileName, System.Text.Encoding.GetEncoding("ISO-8859-1"))
                Dim autreChaine(25) As Char
                fichier.Read(autreChaine, 0, 20)
                fichier.Close()
                Dim autreChaineb = Convert.ToString(New String(autreChaine))
                If autreChaineb.StartsWith("SQLite format 3") Then
                    ' The choice is stored in VarGlob so the next opening of this form restores
                    ' it, and then the tree is rebuilt from the new file.
                    VarGlob.descFichierExterneGlob = System.IO.Path.GetFileName(choisirProjet.FileName)
                    VarGlob.pathFichierExterneGlob = choisirProjet.FileName
                    Me.ProjetExtText.Text = VarGlob.descFichierExterneGlob
                    Me.ProjetExtText.Tag = VarGlob.pathFichierExterneGlob
                    SourceOption_ValueChanged(Nothing, Nothing)
                Else
                    MessageBox.Show("Erreur lors de l'ouverture du fichier", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Else
            Dim OuvrirProjet As New OuvertureProjet()
            OuvrirProjet.initialDirectory = VarGlob.repertoireRecent
            If OuvrirProjet.ShowDialog() = DialogResult.OK Then
                Dim fichier = New StreamReader(OuvrirProjet.FileName, System.Text.Encoding.GetEncoding("ISO-8859-1"))
                Dim autreChaine(25) As Char
                fichier.Read(autreChaine, 0, 20)
                fichier.Close()
                Dim autreChaineb = Convert.ToString(New String(autreChaine))
                If autreChaineb.StartsWith("SQLite format 3") Then
                    ' Here the shown description comes from the project dialog instead of the bare
                    ' file name.
                    VarGlob.descFichierExterneGlob = OuvrirProjet.DescriptionProjet
                    VarGlob.pathFichierExterneGlob = OuvrirProjet.FileName
                    Me.ProjetExtText.Text = VarGlob.descFichierExterneGlob
                    Me.ProjetExtText.Tag = VarGlob.pathFichierExterneGlob
                    SourceOption_ValueChanged(Nothing, Nothing)
                Else
                    MessageBox.Show("Erreur lors de l'ouverture du fichier", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End If
    End Sub

    Private Sub SourceOption_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SourceOption.ValueChanged
        If SourceOption.CheckedIndex = 0 Then
            Me.ProjetExtText.Enabled = False
            Me.ChoisirBouton.Enabled = False
            ' The main window's root node is cloned, so browsing here works on a copy of the
            ' current project's tree.
            Pieces.Nodes.Clear()
            Pieces.Nodes.Add(fenetrePrin.Pieces.Nodes(0).Clone)
        ElseIf SourceOption.CheckedIndex = 1 Then
            Me.ProjetExtText.Enabled = True
            Me.ChoisirBouton.Enabled = True
            ' Only an external path that is set and non-empty is loaded; otherwise the tree keeps
            ' whatever it held.
            If Not Me.ProjetExtText.Tag Is Nothing Then
                If Me.ProjetExtText.Tag <> "" Then
                    Dim val As Integer
                    facade.getArbreExterne(Me.Pieces, Me.ProjetExtText.Tag, val, Me.fenetrePrin.nodesDeletees, Me.fenetrePrin.activitesDeletees, Me.fenetrePrin.nextNoActivite)
                End If
            End If
        End If
        ' Node labels cannot be edited in this picker, whichever source is chosen.
        Me.Pieces.Override.LabelEdit = Infragistics.Win.DefaultableBoolean.False
        ' An empty tree, such as option 1 with no file, is left with no active node.
        If Me.Pieces.Nodes.Count > 0 Then
            Me.Pieces.ActiveNode = Me.Pieces.Nodes(0)
            Me.Pieces.Nodes(0).ExpandAll()
        End If
    End Sub

End Class
