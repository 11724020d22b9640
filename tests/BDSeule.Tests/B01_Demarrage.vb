Imports System.Net.Sockets
Imports BDSeule
Imports Infragistics.Win.UltraWinToolbars
Imports Mono.Data.SqliteClient

''' <summary>
''' The address book as a user meets it: a new user's %APPDATA% in a temp folder, holding the data that Gartetec lays
''' there on its first run (db\contacts.bdc with no rows, db\contact.rtf), and the window opened as Sub Main opens it.
''' </summary>
Friend Class Carnet

    ''' <summary>
    ''' A new user: empty temp folders as %APPDATA% (XDG_CONFIG_HOME under Mono) and My Documents (HOME), with
    ''' %APPDATA%\Gartetec made from the DevAppData laid beside the programs.
    ''' </summary>
    Public Shared Sub NouvelUtilisateur()
        Dim racine As String = Path.Combine(Path.GetTempPath(), "bdseule-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(racine)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(racine, "config"))
        Environment.SetEnvironmentVariable("HOME", racine)
        FileIO.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DevAppData", "Gartetec"), Dossier())
    End Sub

    ''' <summary>%APPDATA%\Gartetec of the current user.</summary>
    Public Shared Function Dossier() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Gartetec")
    End Function

    ''' <summary>A new user's address book, opened and shown on the forms' thread.</summary>
    Public Shared Function Ouvrir(ByVal ParamArray reponses() As Action(Of Form)) As Contacts
        NouvelUtilisateur()
        PortLibre()
        Ui.Vus.Clear()
        Dim fen As Contacts = Nothing
        Ui.Executer(Sub()
                        fen = New Contacts()
                        fen.Show()
                    End Sub, reponses)
        ' Lets the load's one-shot timer (300 ms) clear the card before anything is shown on it.
        Ui.Attendre(500)
        Return fen
    End Function

    ''' <summary>
    ''' Waits (up to 20 s) until nothing listens on 127.0.0.1:8000: another address book started on this machine
    ''' (by Gartetec's Contacts tool) may hold it for a while.
    ''' </summary>
    Private Shared Sub PortLibre()
        Dim fin As Date = Date.Now.AddSeconds(20)
        While Date.Now < fin
            Try
                Using client As New TcpClient("127.0.0.1", 8000)
                End Using
            Catch ex As SocketException
                Exit Sub
            End Try
            Threading.Thread.Sleep(250)
        End While
    End Sub

    ''' <summary>The menu or toolbar item of a tool (toolbars, their menus, the form's popup menus, the tray's).</summary>
    Public Shared Function Outil(ByVal fen As Contacts, ByVal cle As String) As ToolStripItem
        Dim bandes As IEnumerable(Of ToolStrip) = Ui.Tous(fen).OfType(Of ToolStrip)().Concat(Ui.Tous(fen).Where(Function(c) c.ContextMenuStrip IsNot Nothing).Select(Function(c) CType(c.ContextMenuStrip, ToolStrip))).Concat({fen.NotifyIcon1.ContextMenuStrip})
        Return bandes.SelectMany(Function(b) Articles(b.Items)).First(Function(i) TypeOf i.Tag Is ToolBase AndAlso CType(i.Tag, ToolBase).Key = cle)
    End Function

    Private Shared Function Articles(ByVal items As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        Return items.Cast(Of ToolStripItem)().SelectMany(Function(i) {i}.Concat(If(TypeOf i Is ToolStripDropDownItem, Articles(CType(i, ToolStripDropDownItem).DropDownItems), {})))
    End Function

    ''' <summary>Clicks a tool, as the user does; each modal window met goes to the next answer.</summary>
    Public Shared Sub Cliquer(ByVal fen As Contacts, ByVal cle As String, ByVal ParamArray reponses() As Action(Of Form))
        Ui.Executer(Sub() Outil(fen, cle).PerformClick(), reponses)
    End Sub

    ''' <summary>Fichier > Quitter: the real exit, which frees port 8000.</summary>
    Public Shared Sub Quitter(ByVal fen As Contacts)
        If fen IsNot Nothing AndAlso Not fen.IsDisposed Then Cliquer(fen, "Quitter")
    End Sub

    ''' <summary>Selects the tree node with this key, as a click on it does.</summary>
    Public Shared Sub Choisir(ByVal fen As Contacts, ByVal cle As String)
        Ui.Executer(Sub()
                        fen.Arbre.ActiveNode = fen.Arbre.GetNodeByKey(cle)
                        fen.Arbre.ActiveNode.Selected = True
                    End Sub)
    End Sub

    ''' <summary>Outils > Modifier la structure: the modeless ModifierCateg, opened by its tool if none is open.</summary>
    Public Shared Function [Structure](ByVal fen As Contacts) As ModifierCateg
        If Not fen.OwnedForms.OfType(Of ModifierCateg)().Any() Then Cliquer(fen, "ModifierCateg")
        Return fen.OwnedForms.OfType(Of ModifierCateg)().Last()
    End Function

    ''' <summary>
    ''' Adds a category of the combo's type, then a sub-category under it, in ModifierCateg as a user does; gives
    ''' the sub-category's key ("NoCategorie.NoSousCategorie").
    ''' </summary>
    Public Shared Function AjouterSousCategorie(ByVal fen As Contacts, ByVal categorie As String, ByVal sousCategorie As String) As String
        Dim m As ModifierCateg = [Structure](fen)
        Ui.Executer(Sub()
                        m.OptionCategSCateg.CheckedIndex = 0
                        m.NomAjoutText.Text = categorie
                        m.AjouterBouton.PerformClick()
                        m.OptionCategSCateg.CheckedIndex = 1
                        m.NomAjoutText.Text = sousCategorie
                        m.AjouterBouton.PerformClick()
                    End Sub)
        Return fen.Arbre.ActiveNode.Key
    End Function

    ''' <summary>Adds a contact to the selected sub-category through the toolbar's AddContact, filled by remplir.</summary>
    Public Shared Sub AjouterContact(ByVal fen As Contacts, ByVal remplir As Action(Of ContactAdd))
        Cliquer(fen, "AddContact", Sub(f)
                                       remplir(CType(f, ContactAdd))
                                       CType(f, ContactAdd).Accept.PerformClick()
                                   End Sub)
    End Sub

    ''' <summary>Chooses Travail or Personnel in the combo above the tree, as the user does.</summary>
    Public Shared Sub ChoisirType(ByVal fen As Contacts, ByVal type As String)
        Ui.Executer(Sub()
                        fen.TypeAgendaCombo.DroppedDown = True
                        fen.TypeAgendaCombo.SelectedIndex = fen.TypeAgendaCombo.Items.IndexOf(type)
                        fen.TypeAgendaCombo.DroppedDown = False
                    End Sub)
    End Sub

    ''' <summary>Renames a node by editing its label in the tree, as a user does (F2, new text, Enter).</summary>
    Public Shared Sub Renommer(ByVal fen As Contacts, ByVal cle As String, ByVal nom As String)
        Ui.Executer(Sub()
                        fen.Arbre.ActiveNode = fen.Arbre.GetNodeByKey(cle)
                        fen.Arbre.ActiveNode.BeginEdit()
                        Ui.Tous(fen.Arbre).OfType(Of TextBox)().First(Function(t) t.Visible).Text = nom
                        CType(fen.Arbre, TreeView).SelectedNode.EndEdit(False)
                    End Sub)
    End Sub

    ''' <summary>The first column of each row that a query gives from contacts.bdc, as text.</summary>
    Public Shared Function Lire(ByVal sql As String) As List(Of String)
        Dim resultat As New List(Of String)
        Dim conn As New SqliteConnection("URI=file:" & Path.Combine(Dossier(), "db", "contacts.bdc") & ",version=3")
        conn.Open()
        Dim comm As SqliteCommand = conn.CreateCommand()
        comm.CommandText = sql
        Dim lecteur As SqliteDataReader = comm.ExecuteReader()
        While lecteur.Read()
            resultat.Add(Convert.ToString(lecteur.Item(0)))
        End While
        lecteur.Close()
        conn.Close()
        Return resultat
    End Function
End Class

''' <summary>
''' B1: the address book's start, its listener on 127.0.0.1:8000, hiding to the tray and the real exit.
''' </summary>
Public Class B01_Demarrage

    <Fact>
    Public Sub B01_le_carnet_s_ouvre_se_cache_et_revient_par_RestoreWindow_ou_la_zone_de_notification_puis_quitte()
        Dim fen As Contacts = Carnet.Ouvrir()
        Try
            Assert.Equal("Travail", fen.TypeAgendaCombo.Text)
            Assert.Equal(0, fen.Arbre.Nodes.Count)

            ' A user close hides the window to the tray (the minimizing itself is the window manager's, which Xvfb
            ' lacks).
            Ui.Executer(Sub() fen.Close())
            Assert.False(fen.IsDisposed)
            Assert.False(fen.ShowInTaskbar)

            ' A second start sends RestoreWindow to the listener.
            Using client As New TcpClient("127.0.0.1", 8000)
                Dim message() As Byte = Text.Encoding.ASCII.GetBytes("RestoreWindow")
                client.GetStream().Write(message, 0, message.Length)
            End Using
            Ui.Attendre(500)
            Assert.True(fen.ShowInTaskbar)

            ' The tray icon's menu brings it back too.
            Ui.Executer(Sub() fen.Close())
            Carnet.Cliquer(fen, "Restore")
            Assert.True(fen.ShowInTaskbar)
        Finally
            Carnet.Quitter(fen)
        End Try
        Assert.True(fen.IsDisposed)
        ' The tray icon is taken away with the window, not left to the finalizer.
        Assert.False(CBool(GetType(NotifyIcon).GetField("systray_active", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(fen.NotifyIcon1)))
        Assert.Throws(Of SocketException)(Function() New TcpClient("127.0.0.1", 8000))
    End Sub
End Class
