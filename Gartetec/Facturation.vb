''' <summary>
''' Manages a list of invoices and their cost lines, and previews one invoice as a Crystal report.
''' When exactly one row in TableauFactures is selected, its cells are copied into the detail fields
''' and DataCouts is rebuilt from the bytes stored in its TableauCouts cell. Before the selection
''' changes, the detail fields, a summed amount and the re-serialized cost table are written back
''' into that same row. Client address fields can be filled from the SQLite contacts database,
''' either by picking a contact in the Contacts dialog or by pressing Enter for a prefix search on
''' the name. The preview builds a DatasetFactureCouts from the detail fields, the tax variables
''' passed to facade.getTaxes and the cost rows.
''' </summary>
Public Class Facturation

    ''' <summary>
    ''' Used only by ApercuFacture_Click to get the tax rates shown on the previewed invoice.
    ''' </summary>
    Public facade As FacadeControleur
    ''' <summary>
    ''' The command and reader fields are shared by every call to rechercheContact, which recreates
    ''' them on each lookup and disposes them in its Finally block.
    ''' </summary>
    Private SQLComm As Mono.Data.SqliteClient.SqliteCommand
    Private SQLRead As Mono.Data.SqliteClient.SqliteDataReader

    'Ajouter un client - rechercheContact
    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        Dim contacts As New Contacts
        contacts.modeInsertionProjet = True
        contacts.ShowDialog()
        ' An empty selected name means no contact was chosen in the dialog, so the address fields
        ' are left untouched.
        If contacts.nomFicheSelectionnee <> "" Then
            NomFicheClient.Text = contacts.nomFicheSelectionnee
            ' False asks for an exact name match, because the name was taken directly from an
            ' existing contact.
            rechercheContact(False, NomFicheClient, NoRueClient, VilleClient, ProvinceClient, PaysClient, CodePostalClient)
        End If
    End Sub

    ''' <summary>
    ''' Looks up a contact by name and copies the first matching row's address into the six editors
    ''' passed in; with looseMatch the name is used as a prefix.
    ''' </summary>
    Public Sub rechercheContact(ByVal looseMatch As Boolean, ByRef nomFiche As Infragistics.Win.UltraWinEditors.UltraTextEditor, ByRef NoRue As Infragistics.Win.UltraWinEditors.UltraTextEditor, ByRef Ville As Infragistics.Win.UltraWinEditors.UltraTextEditor, ByRef Province As Infragistics.Win.UltraWinEditors.UltraTextEditor, ByRef Pays As Infragistics.Win.UltraWinEditors.UltraTextEditor, ByRef CodePostal As Infragistics.Win.UltraWinEditors.UltraTextEditor)

        ' The lookup is skipped when the editor's text equals its Tag.
        If Not nomFiche.Tag = nomFiche.Text Then

            ' The database file is db\contacts.bdc under currentDirectory, opened as an SQLite
            ' version 3 database.
            Dim SQLDBPath As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" & currentDirectory & "\db\contacts.bdc,version=3")
            SQLDBPath.Open()

            SQLComm = SQLDBPath.CreateCommand()
            SQLRead = Nothing
            Try
            If looseMatch Then
                ' Quotes are doubled so the name stays inside the SQL literal, and percent signs
                ' are removed so only the added trailing % acts as a wildcard; "L'Ami" becomes
                ' LIKE 'L''Ami%'.
                SQLComm.CommandText = "SELECT * FROM Contacts c INNER JOIN SousCategories s ON c.NoSousCategorie = s.NoSousCategorie WHERE NomFiche LIKE '" & nomFiche.Text.Replace("'", "''").Replace("%", "") & "%'"
            Else
                SQLComm.CommandText = "SELECT * FROM Contacts c INNER JOIN SousCategories s ON c.NoSousCategorie = s.NoSousCategorie WHERE NomFiche LIKE '" & nomFiche.Text.Replace("'", "''").Replace("%", "") & "'"
            End If

            SQLRead = SQLComm.ExecuteReader()
            ' Only the first row returned is used, even when several contacts share the prefix.
            If SQLRead.Read Then
                Dim customDialog As New CustomDialog
                customDialog.boutonAnnuler.Visible = False
                customDialog.Xpic.Visible = False
                customDialog.Text = "Importer les informations existantes?"
                customDialog.Message.Text = "Il y a déjà un contact avec le même nom affiché, désirez-vous importer les informations de ce contact?"
                customDialog.DialogResult = Windows.Forms.DialogResult.Yes
                If customDialog.DialogResult = Windows.Forms.DialogResult.Yes Then
                    ' The stored NomFiche replaces the typed text, so a prefix such as "Gar" is
                    ' completed to the full contact name.
                    nomFiche.Text = SQLRead("NomFiche")
                    NoRue.Text = SQLRead("NoRue")
                    Ville.Text = SQLRead("Ville")
                    Province.Text = SQLRead("Province")
                    Pays.Text = SQLRead("Pays")
                    CodePostal.Text = SQLRead("CodePostal")
                End If
            End If

            Finally
                ' The reader is Nothing when ExecuteReader failed, but the command and the
                ' connection are still released.
                If SQLRead IsNot Nothing Then
                    SQLRead.Close()
                    SQLRead.Dispose()
                End If
                SQLComm.Dispose()
                SQLDBPath.Close()
            End Try
        End If

    End Sub

    Private Sub NomFicheClient_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NomFicheClient.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter starts a prefix search on the typed name; any other key is left to the editor.
            rechercheContact(True, NomFicheClient, NoRueClient, VilleClient, ProvinceClient, PaysClient, CodePostalClient)
        Else
            e.Handled = False
        End If

    End Sub

    'Ajouter une ligne dans les factures émises -> TableauFactures
    Private Sub AjoutActiviteVierge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjoutActiviteVierge.Click
        ' A new invoice row starts with only its modification date filled in, formatted as
        ' MM/dd/yyyy.
        DataFactures.Rows.Add.SetCellValue("Date modif.", Date.Now.ToString("MM/dd/yyyy"))
    End Sub

    'Supprimer une ligne du tableau des coûts -> TableauCouts
    Private Sub SupprCout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprCout.Click
        If TableauCouts.Selected.Rows.Count > 0 Then
            ' Rows are collected first and removed afterwards, because removing them while walking
            ' the selection would change the collection being enumerated.
            Dim listeASupprimer As New ArrayList
            For Each ligne As Infragistics.Win.UltraWinGrid.UltraGridRow In TableauCouts.Selected.Rows
                ' This relies on each grid row's Index matching the position of its row in
                ' DataCouts.
                listeASupprimer.Add(DataCouts.Rows(ligne.Index))
            Next
            For Each row As Infragistics.Win.UltraWinDataSource.UltraDataRow In listeASupprimer
                DataCouts.Rows.Remove(row)
            Next
        End If
    End Sub

    'Supprimer une ligne du tableau des factures -> TableauFactures
    Private Sub SupprFacture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprFacture.Click
        If TableauFactures.Selected.Rows.Count > 0 Then
            Dim customDialog As New CustomDialog
            ' An invoice's costs are stored as bytes in the invoice row itself, so removing the
            ' row also removes its costs.
            customDialog.Message.Text = "Désirez-vous vraiment supprimer cette facture et les coûts qui lui sont reliés ?"
            customDialog.ShowDialog()
            If customDialog.DialogResult = Windows.Forms.DialogResult.Yes Then
                Dim listeASupprimer As New ArrayList
                For Each ligne As Infragistics.Win.UltraWinGrid.UltraGridRow In TableauFactures.Selected.Rows
                    listeASupprimer.Add(DataFactures.Rows(ligne.Index))
                Next
                For Each row As Infragistics.Win.UltraWinDataSource.UltraDataRow In listeASupprimer
                    DataFactures.Rows.Remove(row)
                Next
            End If
        End If
        ' With no invoice left selected, the details group is disabled so that edits cannot be
        ' made to a row that is not shown.
        If TableauFactures.Selected.Rows.Count = 0 Then DetailsGrp.Enabled = False
    End Sub

    Private Sub TableauFactures_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableauFactures.AfterRowActivate

        ' Selecting the newly activated row raises AfterSelectChange, which loads that invoice
        ' into the details.
        If (Not TableauFactures.ActiveRow Is Nothing And TableauFactures.Selected.Rows.Count = 0) Then TableauFactures.ActiveRow.Selected = True

    End Sub

    Private Sub TableauFactures_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles TableauFactures.AfterSelectChange
        ' Details are loaded only for a single selection; zero or several selected rows disable
        ' the group.
        If TableauFactures.Selected.Rows.Count = 1 Then
            DetailsGrp.Enabled = True
            With TableauFactures.Selected.Rows(0)
                NoFactureText.Text = .Cells("No. Facture").Value
                NomFicheClient.Text = .Cells("Compagnie").Value
                NoRueClient.Text = .Cells("NoRue").Value
                VilleClient.Text = .Cells("Ville").Value
                ProvinceClient.Text = .Cells("Province").Value
                PaysClient.Text = .Cells("Pays").Value
                CodePostalClient.Text = .Cells("CodePostal").Value
                BasPageText.Text = .Cells("BasPage").Value
                If .Cells("TableauCouts").Value IsNot DBNull.Value Then
                    ' The cell holds the bytes written by SaveAsBinary in BeforeSelectChange, so
                    ' they are read back in the same format.
                    Dim stream As New IO.MemoryStream(CType(.Cells("TableauCouts").Value, Byte()))

                    DataCouts.LoadFromBinary(stream, True)
                Else
                    ' An invoice that has never been saved has a DBNull cell, so the previous
                    ' invoice's costs are cleared rather than shown.
                    DataCouts.Rows.Clear()
                End If
            End With
        Else
            DetailsGrp.Enabled = False
        End If
    End Sub

    Private Sub TableauFactures_BeforeSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeSelectChangeEventArgs) Handles TableauFactures.BeforeSelectChange
        ' This runs before the selection moves and saves the edits back into the outgoing row,
        ' which AfterSelectChange then replaces with the next row's values.
        If TableauFactures.Selected.Rows.Count = 1 Then
            With TableauFactures.Selected.Rows(0)
                .Cells("No. Facture").Value = NoFactureText.Text
                .Cells("Compagnie").Value = NomFicheClient.Text
                ' Unlike the new-row date, this uses the current culture's short date format.
                .Cells("Date modif.").Value = Date.Now.ToShortDateString
                Dim montant As Double = 0
                ' Montant is the sum of the Total cells of every cost row; totals of 150 and 75.5
                ' give 225.5.
                For i = 0 To TableauCouts.Rows.Count - 1
                    montant = montant + TableauCouts.Rows(i).Cells("Total").Value
                Next
                .Cells("Montant").Value = montant
                .Cells("NoRue").Value = NoRueClient.Text
                .Cells("Ville").Value = VilleClient.Text
                .Cells("Province").Value = ProvinceClient.Text
                .Cells("Pays").Value = PaysClient.Text
                .Cells("CodePostal").Value = CodePostalClient.Text
                .Cells("BasPage").Value = BasPageText.Text

                'Processus de sauvegarde des coûts sous le format d'un tableau de byte
                Dim stream As New IO.MemoryStream
                DataCouts.SaveAsBinary(stream, True)
                ' The stream is rewound because SaveAsBinary leaves the position at the end, where
                ' a read would return no bytes.
                stream.Position = 0
                ' An upper bound of Length - 1 gives an array of exactly Length bytes.
                Dim data(stream.Length - 1) As Byte
                stream.Read(data, 0, stream.Length)
                .Cells("TableauCouts").Value = data

            End With
        End If
    End Sub

    Public Sub loadFactures()

    End Sub

    Public Sub saveFactures()

    End Sub

    Private Sub ApercuFacture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApercuFacture.Click
        pb.Message.Text = "Préparation de la facture en cours..."
        pb.UltraProgressBar1.Value = 0
        pb.Show()
        ' Pending window messages are processed so the form shown above can paint before report
        ' building blocks the UI thread.
        Application.DoEvents()

        Dim ds As New DatasetFactureCouts()


        Dim TPS As Double, TVQ As Double, TAX As Double, TauxApplicable As Boolean
        Dim LabelTPS As String, LabelTVQ As String

        ' Only TPS and TVQ from these variables are placed in the report's header row.
        facade.getTaxes(TPS, TVQ, TAX, TauxApplicable, LabelTPS, LabelTVQ)

        'Remplir tableau FactureOneShot
        ds.Tables("FactureOneShot").Rows.Add(NomFicheClient.Text, NoRueClient.Text, VilleClient.Text, ProvinceClient.Text, PaysClient.Text, CodePostalClient.Text, NoFactureText.Text, BasPageText.Text, Date.Now.ToShortDateString(), TPS, TVQ)

        'Remplir tableau FactureCouts
        For i = 0 To DataCouts.Rows.Count - 1
            ' Values passed to Rows.Add fill the table's columns in order, so they must follow the
            ' column order of FactureCouts, as the header row's values must follow that of
            ' FactureOneShot.
            ds.Tables("FactureCouts").Rows.Add(DataCouts.Rows(i).GetCellValue("Description"), DataCouts.Rows(i).GetCellValue("Heures"), DataCouts.Rows(i).GetCellValue("Taux"), DataCouts.Rows(i).GetCellValue("Total"))
        Next

        Dim myReport As New RptFacture()
        ' The report reads both tables from the dataset that is bound here.
        myReport.SetDataSource(ds)
        pb.UltraProgressBar1.Value = 63
        Dim viewerDlg As Form1 = New Form1()
        viewerDlg.CrystalReportViewer1.ReportSource = myReport
        viewerDlg.CrystalReportViewer1.Text = "Facture"
        pb.UltraProgressBar1.Value = 83
        pb.Hide()
        ' ShowDialog blocks until the viewer closes, and only then are the viewer, the report and
        ' the dataset disposed.
        viewerDlg.ShowDialog()
        viewerDlg.Dispose()
        myReport.Dispose()
        ds.Dispose()

    End Sub

    Private Sub Facturation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated

    End Sub
End Class
