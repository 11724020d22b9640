' Lists the project files (.bfx SQLite databases) in a chosen folder, shows the selected project's
' details, and returns the picked file to the caller. Showing the form or choosing a new folder
' calls loadProjets, which rebuilds the list by querying each file. Activating a row copies its
' cells into the detail labels. Choosing a row with OK or a double-click sets FileName and
' DescriptionProjet for the caller to read. Deleting sends the file to the recycle bin and then
' reloads the list.
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Mono.Data.SqliteClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Public Class OuvertureProjet
    ''' <summary>
    ''' FileName and DescriptionProjet stay empty until a row is chosen. initialDirectory must be
    ''' set before the form is shown, because it seeds the folder box each time the form becomes
    ''' visible.
    ''' </summary>
    Public FileName As String
    Public initialDirectory As String
    Public DescriptionProjet As String
    Private Sub OuvertureProjet_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible = True Then
            'Le répertoire initial est le répertoire où sont déjà contenu les projets
            LocationProjets.Text = initialDirectory
            ' The list is rebuilt on every showing, so files added or removed since the last
            ' showing are picked up.
            loadProjets()
        End If

    End Sub


    Private Sub Parcourir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Parcourir.Click
        'importer la boite de sélection de répertoire et l'afficher
        Dim picker As New DirectoryPicker
        picker.ShowDialog()
        ' If the picker is cancelled, the current folder and list are kept.
        If picker.DialogResult = DialogResult.OK Then
            LocationProjets.Text = picker.repertoireChoisi
            loadProjets()
        End If
    End Sub

    ''' <summary>
    ''' Builds one row per project file by opening it with SQLite and reading several tables. If the
    ''' folder does not exist, the list is left empty.
    ''' </summary>
    Sub loadProjets()
        'Vide la Grid des projets
        Me.ListeProjets.Rows.Clear()
        'Crée un Arraylist pour stocker les noms des fichiers projets
        Dim projets As New ArrayList
        If System.IO.Directory.Exists(LocationProjets.Text) Then
            'extrait tout les noms de fichiers se terminant par .bfx
            'et les stocke dans projets
            For Each f As String In System.IO.Directory.GetFiles(LocationProjets.Text)
                ' The test is case-sensitive, so only names ending in lowercase ".bfx" are listed.
                If f.EndsWith(".bfx") Then
                    projets.Add(f)
                End If
            Next
            For Each projet As String In projets
                ' Every value starts empty (or zero), so a table with no matching row leaves a
                ' blank cell instead of failing.
                Dim cheminFichier As String = ""
                Dim noProjet As String = ""
                Dim descProjet As String = ""
                Dim addresse As String = ""
                Dim dateModif As Date
                Dim dateCreation As Date
                Dim SurfaceProjet As String = ""
                Dim CoutProjet As String = ""
                Dim nomClient As String = ""
                Dim image As System.Drawing.Bitmap = Nothing

                Dim cnt As SqliteConnection

                cheminFichier = projet
                ' The connection string below separates its options with commas, so a comma in the
                ' path would corrupt it. Hitting one stops the whole load, and the files after it
                ' are not listed.
                If cheminFichier.IndexOf(",") >= 0 Then
                    MessageBox.Show("Un des noms de fichiers contenu dans ce répertoire comprend des virgules, veuillez renommer ce fichier.", "Erreur")
                    Exit Sub
                End If
                cnt = New SqliteConnection("URI=file:" & cheminFichier & ",version=3")
                cnt.Open()
                Dim cmd As SqliteCommand
                cmd = cnt.CreateCommand()
                Dim rdr As SqliteDataReader
                Try
                    cmd.CommandText = "SELECT * FROM InfosGenerales"
                    cmd.Prepare()
                    rdr = cmd.ExecuteReader()
                    ' Only the first InfosGenerales row is used.
                    If rdr.Read Then
                        descProjet = rdr("Description")
                    End If
                    rdr.Close()

                    'Charge l'image du projet
                    cmd.CommandText = "SELECT * FROM Images ORDER BY IdProprietaire ASC"
                    cmd.Prepare()
                    ' Images are sorted by IdProprietaire, so the small image of the lowest owner
                    ' id becomes the thumbnail.
                    rdr = cmd.ExecuteReader()
                    'Si on a trouvé une image pour le projet
                    If rdr.Read Then
                        'En récupérer l'image
                        Dim stream As New System.IO.MemoryStream(CType(rdr("ImageSmall"), Byte()))
                        'Et la mettre dans la PictureBox
                        image = New System.Drawing.Bitmap(stream)
                    End If
                    rdr.Close()

                    'Charge les clients
                    cmd.CommandText = "SELECT NomFiche FROM Contacts WHERE Classification = 'Client' ORDER BY ROWID"
                    cmd.Prepare()
                    rdr = cmd.ExecuteReader()
                    'Pour chaque client
                    While rdr.Read
                        'Ajouter son nom à la liste des clients
                        nomClient += rdr("NomFiche") + ", "
                    End While
                    'Enlève la virgule à la fin du dernier client
                    If nomClient.Length > 2 Then
                        ' This drops the trailing ", " left by the loop. For example, "A, B, "
                        ' becomes "A, B". With no clients, the string stays empty.
                        nomClient = nomClient.Substring(0, nomClient.Length - 2)
                    End If
                    rdr.Close()


                    'Récupère la date de modification du fichier
                    dateModif = System.IO.File.GetLastWriteTime(cheminFichier)

                    'Récupère la date de création du fichier
                    dateCreation = System.IO.File.GetCreationTime(cheminFichier)

                    'Récupère la surface totale du projet
                    cmd.CommandText = "SELECT CoutNoeud, CoutEnfants,SurfaceCalculeeEnfants FROM PiecesEtNiveaux WHERE Type = 'Projet'"
                    cmd.Prepare()
                    rdr = cmd.ExecuteReader()
                    If rdr.Read Then
                        If rdr("SurfaceCalculeeEnfants") IsNot DBNull.Value Then
                            ' N2 gives two decimals with group separators, so 1234.5 shows as
                            ' "1,234.50 pi ²" (separators depend on the culture).
                            SurfaceProjet = CDbl(rdr("SurfaceCalculeeEnfants")).ToString("N2") + " pi ²"
                        End If
                        If rdr("CoutNoeud") IsNot DBNull.Value And rdr("CoutEnfants") IsNot DBNull.Value Then
                            ' The total cost is the node's own cost plus its children's. For
                            ' example, 100 + 250.5 gives "350.50 $". If either value is null, the
                            ' cost is left blank.
                            CoutProjet = (CDbl(rdr("CoutNoeud")) + CDbl(rdr("CoutEnfants"))).ToString("N2") + " $"
                        End If
                    End If
                    rdr.Close()

                    cmd.CommandText = "SELECT * FROM InfosGenerales"
                    cmd.Prepare()
                    rdr = cmd.ExecuteReader()
                    If rdr.Read Then
                        addresse = CStr(rdr("NoRueProjet"))
                        addresse += vbNewLine + rdr("VilleProjet") + " (" + rdr("ProvinceProjet") + ")"
                        addresse += vbNewLine + rdr("CodePostalProjet")
                        noProjet = CStr(rdr("NoProjet"))
                    End If
                    rdr.Close()
                    ' Only the text before the first carriage return is kept, followed by the file
                    ' name. For example, "Maison A" + vbCr + "détails" in p.bfx becomes "Maison A
                    ' (p.bfx) ".
                    descProjet = descProjet.Split(vbCr)(0) + " (" + IO.Path.GetFileName(cheminFichier) + ") "

                    Dim compteurTempsProjet As Long
                    cmd.CommandText = "SELECT CompteurTemps FROM AttributsProjet"
                    cmd.Prepare()
                    rdr = cmd.ExecuteReader()
                    If rdr.Read Then
                        ' If there is no row, the counter stays 0.
                        compteurTempsProjet = CLng(rdr("CompteurTemps"))
                    End If
                    rdr.Close()

                    ' The values are placed by position, so their order must match the grid's
                    ' column order.
                    Me.ListeProjets.Rows.Add(New Object() {noProjet, descProjet, cheminFichier, dateModif, dateCreation, CoutProjet, image, nomClient, SurfaceProjet, addresse, compteurTempsProjet})
                Catch ex As Exception
                    ' A failure in any query skips only this file's row. The loop then goes on
                    ' with the next file.
                    MessageBox.Show("Erreur lors de l'ouverture du fichier " + cheminFichier + " Supprimer le fichier pour ne plus avoir ce message.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                ' This runs after each file whether or not it failed, so no reader or connection
                ' stays open into the next iteration.
                If rdr IsNot Nothing AndAlso rdr.IsClosed = False Then
                    rdr.Close()
                End If
                If cnt.State <> ConnectionState.Closed Then
                    cnt.Close()
                End If
            Next
        End If
    End Sub

    Private Sub TableauProjets_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableauProjets.AfterRowActivate
        ' While the form is hidden, any activation is cleared and the detail panel is not updated.
        If Me.Visible = False Then
            TableauProjets.ActiveRow = Nothing
            Exit Sub
        End If

        If TableauProjets.ActiveRow IsNot Nothing Then
            Description.Text = CStr(TableauProjets.ActiveRow.Cells("Description").Value)
            AdresseLabel.Text = CStr(TableauProjets.ActiveRow.Cells("Adresse").Value)
            CoutProjetText.Text = CStr(TableauProjets.ActiveRow.Cells("Coût total").Value)
            NomClientText.Text = CStr(TableauProjets.ActiveRow.Cells("NomClient").Value)
            SurfProjetText.Text = CStr(TableauProjets.ActiveRow.Cells("SurfaceProjet").Value)
            NoProjetText.Text = CStr(TableauProjets.ActiveRow.Cells("No. proj.").Value)
            DateModifText.Text = CDate(TableauProjets.ActiveRow.Cells("Date modif.").Value).ToLongDateString
            DateCreeText.Text = CDate(TableauProjets.ActiveRow.Cells("Date création").Value).ToLongDateString
            'Afficher l'image à l'utilisateur
            If TableauProjets.ActiveRow.Cells("Image").Value IsNot DBNull.Value Then
                PictureBox1.Image = CType(CType(TableauProjets.ActiveRow.Cells("Image").Value, System.Drawing.Bitmap), Image)
            Else
                PictureBox1.Image = Nothing
            End If

            ' CompteurTemps is read as ticks. Whole days are folded into the hour count, so 1 day
            ' 2 h 5 min shows as "26 h 5 min".
            Dim ts As TimeSpan = TimeSpan.FromTicks(CLng(TableauProjets.ActiveRow.Cells("CompteurTemps").Value))

            CompteurTempsText.Text = (ts.Days * 24 + ts.Hours).ToString + " h " + ts.Minutes.ToString + " min"

        End If
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' With no active row, FileName and DescriptionProjet keep whatever they held before.
        If TableauProjets.ActiveRow IsNot Nothing Then
            FileName = CStr(TableauProjets.ActiveRow.Cells("Fichier").Value)
            DescriptionProjet = CStr(TableauProjets.ActiveRow.Cells("Description").Value)
        End If
    End Sub
    ''' <summary>
    ''' A double-click both records the choice and closes the form with OK, so no separate OK press
    ''' is needed.
    ''' </summary>
    Private Sub TableauProjets_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles TableauProjets.DoubleClickRow
        FileName = CStr(e.Row.Cells("Fichier").Value)
        DescriptionProjet = CStr(e.Row.Cells("Description").Value)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub SupprProjet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SupprProjet.Click
        If TableauProjets.ActiveRow IsNot Nothing Then
            'Supprime le fichier
            Dim NomFichier As String = CStr(TableauProjets.ActiveRow.Cells("Fichier").Value)
            'Enlève le chemin d'accès du fichier
            NomFichier = IO.Path.GetFileName(NomFichier)
            Dim dialogue As New CustomDialog
            ' The icon and the cancel button are hidden, and only a Yes result goes on to delete.
            dialogue.Xpic.Visible = False
            dialogue.boutonAnnuler.Visible = False
            dialogue.Text = "Confirmer la suppression"
            dialogue.Message.Text = "Êtes vous sûr de vouloir supprimer le fichier " + NomFichier + "?"
            dialogue.ShowDialog()
            If dialogue.DialogResult = DialogResult.Yes Then
                Dim fichier As UltraGridCell
                fichier = TableauProjets.ActiveRow.Cells("Fichier")
                Dim nomfichString As String = CStr(fichier.Value)
                ' The full path stored in the cell is passed to the recycle call. The list is then
                ' reloaded from disk, so the row for the deleted file disappears.
                EnvoyerCorbeille.Recycle(nomfichString)
                fichier.Value = nomfichString
                loadProjets()
            End If
        End If
    End Sub

    Private Sub OuvertureProjet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleCreated
        ' The custom comparer is attached once the handle exists, so sorting by project number
        ' uses ColumnCompare rather than the default comparison.
        TableauProjets.DisplayLayout.Bands(0).Columns("No. proj.").SortComparer = New ColumnCompare
    End Sub

    Private Sub TableauProjets_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TableauProjets.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The Delete key reuses the button handler, which ignores its arguments, so the same
            ' confirmation dialog is shown.
            SupprProjet_Click(Nothing, Nothing)
        End If
    End Sub

End Class
