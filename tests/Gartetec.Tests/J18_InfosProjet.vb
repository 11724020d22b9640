Imports Gartetec
Imports Mono.Data.SqliteClient

''' <summary>
''' J18: project information (InfosProjet), its contact cards and the address book's picker.
''' </summary>
Public Class J18_InfosProjet

    ''' <summary>
    ''' Runs SQL on a data file of the working copy (db\projet.db, db\contacts.bdc) and gives the first value.
    ''' </summary>
    Friend Shared Function Sql(ByVal fichier As String, ByVal requete As String) As Object
        ' Each call opens and disposes its own connection on the named file in the db folder under
        ' VarGlob.currentDirectory, so it reads whatever the program last wrote there and leaves
        ' nothing open between assertions.
        Using conn As New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\" & fichier & ",version=3")
            conn.Open()
            Using cmd As SqliteCommand = conn.CreateCommand()
                cmd.CommandText = requete
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' An address book holding one contact, "Plomberie Roy" (Travail / Fournisseurs / Plombiers), and one lookup
    ''' target "Roy Assurances".
    ''' </summary>
    Private Sub CarnetAvecContacts()
        ' Both contacts sit in category 1 and its sub-category 7, the pair the picker later
        ' selects through the tree key "1.7"; only the second fiche name begins with "roy a" when
        ' case is ignored, the fragment typed in the insurer field.
        Sql("contacts.bdc", "INSERT INTO Categories VALUES (1, 'Fournisseurs', 'Travail'); " &
            "INSERT INTO SousCategories VALUES (7, 1, 'Plombiers'); " &
            "INSERT INTO Contacts (NoCategorie, NoSousCategorie, NomFiche, NomCompagnie, PrenomPersonne, NomPersonne, Poste, NoRue, Ville, Province, Pays, CodePostal, TelTravail, PosteTravail, TelTravail2, PosteTravail2, TelMaison, Cell, Fax, Courriel, Notes, www) VALUES " &
            "(1, 7, 'Plomberie Roy', 'Roy inc.', 'Luc', 'Roy', '', '8 rue Roy', 'Québec', 'Québec', 'Canada', 'G1A 1A1', '418-555-0100', '12', '', '', '', '', '', 'luc@roy.example', '', 'http://roy.example'), " &
            "(1, 7, 'Roy Assurances', 'Lemieux', 'Anne', 'Lemieux', '', '', 'Lévis', '', '', '', '418-555-0200', '', '', '', '', '', '', '', '', '')")
    End Sub

    ''' <summary>
    ''' A user's gesture on a control (a key, a double click): its protected On... method, which raises the event.
    ''' </summary>
    Friend Shared Sub Geste(ByVal c As Control, ByVal methode As String, ByVal e As EventArgs)
        ' GetMethod is asked on Control itself with the NonPublic and Instance flags, which finds
        ' the protected On... methods Control declares; Invoke dispatches virtually, so an
        ' override in the control's own class still runs, and a misspelt name makes GetMethod
        ' return Nothing, so the call throws.
        GetType(Control).GetMethod(methode, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' The first handler fills the project window and the second answers the contact picker opened
    ''' from inside it; the card is captured in the picker, then the stored values are read straight
    ''' from projet.db and from a reopened window.
    ''' </summary>
    <Fact>
    Public Sub J18_les_infos_du_projet_et_les_contacts_choisis_sont_enregistres_et_relus()
        Dim fen As MainBase = Programme.Demarrer()
        Dim carte As String = Nothing
        CarnetAvecContacts()
        Programme.Cliquer(fen, "InfoProjet",
                          Sub(f)
                              Dim i As InfosProjet = CType(f, InfosProjet)
                              i.noProjet.Text = "P-42"
                              i.NoRueProjet.Text = "12 rue des Pins"
                              i.VilleProjet.Text = "Laval"
                              ' The second handler answers the picker this click opens, so the
                              ' client fields hold the picked contact before the address is
                              ' copied.
                              Geste(i.OuvrirFenContactClient, "OnClick", EventArgs.Empty)
                              ' The reread expects the client street and the stored client city to
                              ' be the project's own, so the copy goes from the project address
                              ' onto the client fiche.
                              i.CopierAdresse.PerformClick()
                              i.GroupAss.Expanded = True
                              ' The group is expanded before typing; Return in the fiche name
                              ' field then looks the fragment up, and the stored insurer name is
                              ' expected to be the second contact's full fiche name.
                              i.NomFicheAss.Text = "roy a"
                              Geste(i.NomFicheAss, "OnKeyDown", New KeyEventArgs(Keys.Return))
                              i.BoutonOK.PerformClick()
                          End Sub,
                          Sub(f)
                              ' The picker (its grid sorts by name, descending): the sub-category, a click on the
                              ' contact and a double click.
                              Dim c As Contacts = CType(f, Contacts)
                              c.Arbre.Nodes(0).Selected = False
                              c.Arbre.GetNodeByKey("1.7").Selected = True
                              ' With the grid's descending sort the second contact's name comes
                              ' first, so row 1 holds the first contact, the one whose card is
                              ' checked below.
                              c.TableauPersonnes.Rows(0).Selected = False
                              c.TableauPersonnes.Rows(1).Selected = True
                              carte = c.Colonne1.Text
                              Geste(c.TableauPersonnes, "OnDoubleClick", EventArgs.Empty)
                          End Sub)
        ' Split on line feeds, the first eight lines run fiche, company, contact, a blank line,
        ' then four lines pairing an address part with a right-hand item after a tab: the work
        ' phone with its extension, the e-mail, and a single space twice.
        Assert.Equal({"Plomberie Roy", "Compagnie: Roy inc.", "Contact: Luc Roy", "", "8 rue Roy" & vbTab & "Tel. travail: 418-555-0100 ext. 12", "Québec (Québec)" & vbTab & "Courriel: luc@roy.example", "G1A 1A1" & vbTab & " ", "Canada" & vbTab & " "}, carte.Split(CChar(vbLf)).Take(8))
        Assert.DoesNotContain("<", carte)
        Assert.Equal("P-42", Sql("projet.db", "SELECT NoProjet FROM InfosGenerales"))
        Assert.Equal("Plomberie Roy", Sql("projet.db", "SELECT Contact FROM InfosGenerales"))
        ' The work phone and its extension "12" are stored joined by " ext. ".
        Assert.Equal("418-555-0100 ext. 12", Sql("projet.db", "SELECT TelBureau FROM InfosGenerales"))
        Assert.Equal("Laval", Sql("projet.db", "SELECT Ville FROM Contacts WHERE Classification = 'Client'"))
        Assert.Equal("Roy Assurances", Sql("projet.db", "SELECT AssureurName FROM InfosGenerales"))
        Dim relu As String = Nothing
        Programme.Cliquer(fen, "InfoProjet", Sub(f)
                                                 Dim i As InfosProjet = CType(f, InfosProjet)
                                                 ' The reopened window shows the client group's
                                                 ' caption as "Client:", padded with spaces, before
                                                 ' the picked fiche name.
                                                 relu = i.noProjet.Text & "/" & i.GroupClient.Text & "/" & i.NoRueClient.Text
                                                 i.BoutonOK.PerformClick()
                                             End Sub)
        Assert.Equal("P-42/Client:     Plomberie Roy/12 rue des Pins", relu)
    End Sub

    ''' <summary>
    ''' Two rounds close the window without OK: Yes stores that round's number and No drops it, so
    ''' after "Oui" then "Non" the table still holds "Oui".
    ''' </summary>
    <Fact>
    Public Sub J18_fermer_sans_OK_demande_Oui_enregistre_Non_abandonne()
        Dim fen As MainBase = Programme.Demarrer()
        For Each reponse As DialogResult In {DialogResult.Yes, DialogResult.No}
            ' Clearing before each round makes index 1 the question of that round alone.
            Ui.Vus.Clear()
            Dim texte As String = If(reponse = DialogResult.Yes, "Oui", "Non")
            Programme.Cliquer(fen, "InfoProjet",
                              Sub(f)
                                  CType(f, InfosProjet).noProjet.Text = texte
                                  ' Closing with f.Close instead of BoutonOK raises the question
                                  ' that the second handler answers with this round's reply.
                                  f.Close()
                              End Sub,
                              Sub(f) f.DialogResult = reponse)
            Assert.StartsWith("Appliquer les modifications?: ", Ui.Vus(1))
        Next
        Assert.Equal("Oui", Sql("projet.db", "SELECT NoProjet FROM InfosGenerales"))
    End Sub

    <Fact>
    Public Sub J18_deux_fiches_client_garde_chacune_ses_champs_d_un_onglet_a_l_autre()
        Dim fen As MainBase = Programme.Demarrer()
        Dim places As Boolean() = Nothing
        Programme.Cliquer(fen, "InfoProjet", Sub(f)
                                                 Dim i As InfosProjet = CType(f, InfosProjet)
                                                 ' "Client:" comes expanded: its fields lie inside it, the first one (above the fold) inside the window too.
                                                 Dim dans = Function(c As Control, p As Control) p.RectangleToScreen(p.ClientRectangle).Contains(c.RectangleToScreen(c.ClientRectangle))
                                                 places = {dans(i.NomFicheClient, i.GroupClient), dans(i.VilleClient, i.GroupClient), dans(i.NomFicheClient, i)}
                                                 i.NomFicheClient.Text = "Tremblay"
                                                 i.VilleClient.Text = "Laval"
                                                 ' The insert button starts a second client fiche;
                                                 ' the next two values belong to it, while the first
                                                 ' fiche must keep its own.
                                                 Geste(i.InsererClient, "OnClick", EventArgs.Empty)
                                                 i.NomFicheClient.Text = "Gagnon"
                                                 i.VilleClient.Text = "Lévis"
                                                 ' Returning to the first tab before OK swaps fiches
                                                 ' once more, and the query below expects each fiche
                                                 ' stored with its own city, ordered by fiche name.
                                                 i.TabsClient.Tabs(0).Selected = True
                                                 i.BoutonOK.PerformClick()
                                             End Sub)
        Assert.Equal({True, True, True}, places)
        Assert.Equal("Gagnon:Lévis, Tremblay:Laval", Sql("projet.db", "SELECT group_concat(NomFiche || ':' || Ville, ', ') FROM (SELECT * FROM Contacts WHERE Classification = 'Client' ORDER BY NomFiche)"))
    End Sub
End Class
