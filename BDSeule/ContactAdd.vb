' Adds or edits one contact row in a local SQLite contacts database through a form, with
' modeAjout, pointInsertion, pointInsertionKey and noContact set by the caller before showing it.
' Leaving the display-name box runs a LIKE lookup and can fill every field from the first contact
' with that name. Accepting checks the name, warns when other rows share it, then faireUpdate
' writes through the command Accept_Click created on the opened connection. Each handler opens the
' connection and builds a fresh command itself, so only NomFiche.Tag carries meaning between
' events.
Imports System
Imports System.IO
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Infragistics
Imports Mono.Data.SqliteClient

Public Class ContactAdd
    ''' <summary>
    ''' True for add mode: it picks the window title and makes faireUpdate insert a row before
    ''' running its update.
    ''' </summary>
    Public modeAjout As Boolean
    Public pointInsertion As String
    ''' <summary>
    ''' Dotted key split by faireUpdate; it needs at least one dot, because the second Split part is
    ''' indexed.
    ''' </summary>
    Public pointInsertionKey As String
    ''' <summary>
    ''' Matched against NoContact in the UPDATE's WHERE, so the edited row is found even after its
    ''' name changes.
    ''' </summary>
    Public noContact As String
    Private SQLConn As SqliteConnection
    Private SQLComm As SqliteCommand
    Private SQLRead As SqliteDataReader

    ''' <summary>
    ''' The connection is only built here; Accept_Click and NomFiche_Validating open and close it
    ''' each time they run.
    ''' </summary>
    Private Sub ContactAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Chemin de la BD
        SQLConn = New SqliteConnection("URI=file:" + System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Gartetec\db\contacts.bdc,version=3")
        'Test si ajout ou modification
        If modeAjout = True Then
            Me.Text = "Ajout d'un contact dans " + pointInsertion
        Else
            Me.Text = "Modification d'un contact dans " + pointInsertion
        End If
    End Sub

    Private Sub Accept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accept.Click
        'Validation (nom fiche rempli)
        If NomFiche.Text = "" Then
            MessageBox.Show("Le nom affiché ne peut pas être vide", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            'Validation (nom fiche unique)
            'Ouverture de connexion avec database
            SQLConn.Open()
            SQLComm = SQLConn.CreateCommand

            SQLComm.CommandText = "SELECT * FROM Contacts WHERE NomFiche LIKE @NomFiche"
            ' Percent signs are stripped so typed text can't add that wildcard to the LIKE
            ' pattern.
            AjouterParametre("@NomFiche", NomFiche.Text.Replace("%", ""))
            SQLRead = SQLComm.ExecuteReader()

            ' When the name is unchanged since load or last save, the first matching row is taken
            ' to be this contact and skipped. Unchanged name with one match: the first Read
            ' consumes it, the second returns False, no warning. Changed name with one match gives
            ' True.
            If NomFiche.Tag = NomFiche.Text Then
                SQLRead.Read()
            End If
            Dim rowCountMoreThanOne As Boolean = SQLRead.Read()

            SQLRead.Close()

            ' True means a row besides any skipped one shares the name, and the UPDATE in
            ' faireUpdate would overwrite it too.
            If rowCountMoreThanOne Then
                Dim messageAvert As CustomDialog = New CustomDialog
                messageAvert.boutonAnnuler.Visible = False
                messageAvert.Xpic.Visible = False
                messageAvert.Text = "Avertissement"
                messageAvert.Message.Text = "Le nom affiché est partagé par d'autres contacts et l'information entrée écrasera celle de tous ces contacts. Voulez-vous continuer?"
                messageAvert.ShowDialog()

                ' Only Yes saves and closes; any other result closes the connection but leaves the
                ' form open for editing.
                If messageAvert.DialogResult = Windows.Forms.DialogResult.Yes Then
                    faireUpdate()

                    'fermeture connexion
                    SQLConn.Close()
                    Me.Close()
                Else
                    SQLConn.Close()
                End If

            Else
                'query ici
                SQLRead.Close()
                ' SQLComm still holds the lookup's parameter here; faireUpdate clears it before
                ' binding its own.
                faireUpdate()

                'fermeture connexion
                SQLConn.Close()

                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs SQLComm created on the open connection by Accept_Click; it binds every field once and
    ''' reuses that set for both statements.
    ''' </summary>
    Public Sub faireUpdate()
        ' The part before the first dot binds @NoCategorie and the second part @NoSousCategorie:
        ' key "3.7" binds "3" and "7". A key with no dot throws IndexOutOfRangeException on the
        ' second index.
        Dim indexSousCat As String = pointInsertionKey.Split(".")(0)
        Dim indexCat As String = pointInsertionKey.Split(".")(1)

        ' Removes the stripped @NomFiche left by the lookup so the raw text is bound instead.
        SQLComm.Parameters.Clear()
        AjouterParametre("@NoCategorie", indexSousCat)
        AjouterParametre("@NoSousCategorie", indexCat)
        AjouterParametre("@NomFiche", NomFiche.Text)
        AjouterParametre("@NomCompagnie", NomCompagnie.Text)
        AjouterParametre("@PrenomPersonne", PrenomPersonne.Text)
        AjouterParametre("@NomPersonne", NomPersonne.Text)
        AjouterParametre("@NoRue", NoRue.Text)
        AjouterParametre("@Ville", Ville.Text)
        AjouterParametre("@Province", Province.Text)
        AjouterParametre("@Pays", Pays.Text)
        AjouterParametre("@CodePostal", CodePostal.Text)
        AjouterParametre("@TelTravail", TelTravail.Text)
        AjouterParametre("@PosteTravail", PosteTravail.Text)
        AjouterParametre("@TelTravail2", TelTravail2.Text)
        AjouterParametre("@PosteTravail2", PosteTravail2.Text)
        AjouterParametre("@TelMaison", TelMaison.Text)
        AjouterParametre("@Cell", Cell.Text)
        AjouterParametre("@Fax", Fax.Text)
        AjouterParametre("@Notes", Notes.Text)
        AjouterParametre("@Courriel", Courriel.Text)
        AjouterParametre("@Www", www.Text)
        AjouterParametre("@Poste", Poste.Text)
        AjouterParametre("@NoContact", noContact)

        'Test si ajout ou modification
        If modeAjout = True Then
            ' NoContact isn't listed, so the new row gets that column's value from the table
            ' itself.
            SQLComm.CommandText = "INSERT INTO Contacts(NoCategorie, NoSousCategorie, NomFiche, NomCompagnie, PrenomPersonne, NomPersonne, NoRue, Ville, Province, Pays, CodePostal, TelTravail, PosteTravail, TelTravail2, PosteTravail2, TelMaison, Cell, Fax, Notes, Courriel, www,  Poste) VALUES(@NoCategorie, @NoSousCategorie, @NomFiche, @NomCompagnie, @PrenomPersonne, @NomPersonne, @NoRue, @Ville, @Province, @Pays, @CodePostal, @TelTravail, @PosteTravail, @TelTravail2, @PosteTravail2, @TelMaison, @Cell, @Fax, @Notes, @Courriel, @Www, @Poste)"
            SQLComm.ExecuteNonQuery()
        End If

        ' Runs in both modes: every row whose NomFiche equals the entered name, plus the row
        ' numbered noContact, receives these values, which is what the shared-name warning
        ' describes. Category columns are not changed here.
        SQLComm.CommandText = "UPDATE Contacts SET  NomFiche = @NomFiche, NomCompagnie = @NomCompagnie, PrenomPersonne = @PrenomPersonne, NomPersonne = @NomPersonne, NoRue = @NoRue, Ville = @Ville, Province = @Province, Pays = @Pays, CodePostal = @CodePostal, TelTravail = @TelTravail, PosteTravail = @PosteTravail, TelTravail2 = @TelTravail2, PosteTravail2 = @PosteTravail2, TelMaison = @TelMaison, Cell = @Cell, Fax = @Fax, Notes = @Notes, Courriel = @Courriel, Www = @Www, Poste = @Poste WHERE NomFiche = @NomFiche OR NoContact = @NoContact"
        SQLComm.ExecuteNonQuery()

        ' The saved name is now this contact's own. Mono validates every field when the form
        ' closes, and NomFiche_Validating would otherwise offer the contact just saved for import.
        NomFiche.Tag = NomFiche.Text
    End Sub

    ''' <summary>
    ''' Appends to whatever SQLComm currently is, so callers must create the command first;
    ''' parameters accumulate until Parameters.Clear.
    ''' </summary>
    Private Sub AjouterParametre(ByVal nom As String, ByVal valeur As Object)
        Dim parametre As SqliteParameter = New SqliteParameter()
        parametre.ParameterName = nom
        parametre.Value = valeur
        SQLComm.Parameters.Add(parametre)
    End Sub

    Private Sub NomFiche_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NomFiche.Validating
        ' An unchanged name skips the lookup, so the contact's own row is not offered for import.
        If NomFiche.Tag = NomFiche.Text Then
            Exit Sub
        End If

        SQLConn.Open()
        SQLComm = SQLConn.CreateCommand
        SQLComm.CommandText = "SELECT * FROM Contacts WHERE NomFiche LIKE @NomFiche"
        AjouterParametre("@NomFiche", NomFiche.Text.Replace("%", ""))
        SQLRead = SQLComm.ExecuteReader()

        ' Only the first matching row is offered, even when several contacts share the name.
        If SQLRead.Read() Then
            Dim messageAvert As CustomDialog = New CustomDialog
            messageAvert.boutonAnnuler.Visible = False
            messageAvert.Xpic.Visible = False
            messageAvert.Text = "Importer les informations existantes?"
            messageAvert.Message.Text = "Il y a déjà un contact avec le même nom affiché, désirez-vous importer les informations de ce contact?"
            messageAvert.ShowDialog()

            If messageAvert.DialogResult = Windows.Forms.DialogResult.Yes Then
                ' CType of a NULL column (DBNull) to String throws InvalidCastException, so each
                ' copied column must hold text. Tag is not updated, so Accept_Click later counts
                ' the imported row as another contact and warns.
                NomFiche.Text = CType(SQLRead.Item("NomFiche"), String)
                NomCompagnie.Text = CType(SQLRead.Item("NomCompagnie"), String)
                PrenomPersonne.Text = CType(SQLRead.Item("PrenomPersonne"), String)
                NomPersonne.Text = CType(SQLRead.Item("NomPersonne"), String)
                Poste.Text = CType(SQLRead.Item("Poste"), String)
                NoRue.Text = CType(SQLRead.Item("NoRue"), String)
                Ville.Text = CType(SQLRead.Item("Ville"), String)
                Province.Text = CType(SQLRead.Item("Province"), String)
                Pays.Text = CType(SQLRead.Item("Pays"), String)
                CodePostal.Text = CType(SQLRead.Item("CodePostal"), String)
                TelTravail.Text = CType(SQLRead.Item("TelTravail"), String)
                TelMaison.Text = CType(SQLRead.Item("TelMaison"), String)
                Cell.Text = CType(SQLRead.Item("Cell"), String)
                Fax.Text = CType(SQLRead.Item("Fax"), String)
                Courriel.Text = CType(SQLRead.Item("Courriel"), String)
                Notes.Text = CType(SQLRead.Item("Notes"), String)
                www.Text = CType(SQLRead.Item("www"), String)
                TelTravail2.Text = CType(SQLRead.Item("TelTravail2"), String)
                PosteTravail.Text = CType(SQLRead.Item("PosteTravail"), String)
                PosteTravail2.Text = CType(SQLRead.Item("PosteTravail2"), String)
            End If
        End If

        ' Closed whatever the answer, so Accept_Click has to reopen the connection.
        SQLRead.Close()
        SQLConn.Close()
    End Sub
End Class
