' Lists contacts stored in a SQLite file and shows the selected one as a card built from an RTF
' template. The tree holds categories at root level and subcategories under them, filtered by the
' agenda type combo. Contacts_Load fills the tree through loadCategories and then
' loadSousCategories; selecting a node runs loadContacts, and selecting a grid row builds the
' card. Each method that queries opens and closes the shared SQLConn around its own work and
' reuses the SQLComm and SQLRead fields, so those calls must not overlap. A user close only hides
' the window, and a loopback listener on port 8000, read on a background thread, lets another
' process bring it back with the text "RestoreWindow".
Imports Microsoft.Win32
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices
Imports Mono.Data.SqliteClient
Imports System.Globalization
Imports System.Timers

Public Class Contacts

    ''' <summary>
    ''' Kept for the life of the form, one for the card and one for the envelope, so the paper size,
    ''' orientation and margins that imprimerEnveloppe sets stay in place for later prints.
    ''' </summary>
    Private printPageSettingsFiche As New Printing.PageSettings
    Private printPageSettingsEnv As New Printing.PageSettings

    ''' <summary>
    ''' While False, a close started by the user becomes a hide (see Contacts_FormClosing). Quitter,
    ''' the session end and the second-copy check set it True so the close goes through, and
    ''' serveurFunc reads it to leave its loop.
    ''' </summary>
    Private fermePourVrai As Boolean = False

    'variables pour base de données
    Dim SQLConn As SqliteConnection
    ''' <summary>
    ''' These command and reader fields are shared by every query method and overwritten on each
    ''' call.
    ''' </summary>
    Dim SQLComm As SqliteCommand
    Dim SQLRead As SqliteDataReader

    Dim formatBD As NumberFormatInfo

    ''' <summary>
    ''' One-shot timer: its first tick, 300 ms after Load, blanks the card, stops the timer and
    ''' unhooks Colonne1_TextChanged.
    ''' </summary>
    Dim t As System.Timers.Timer

    <DllImport("user32", EntryPoint:="HideCaret", SetLastError:=True)> _
    Public Shared Function HideCaret(ByVal hwnd As Integer) As Integer
    End Function

    '############# variables d'état #################

    'variable qui garde en mémoire si le mode d'insertion est actif (pour le projet)
    Public modeInsertionProjet As Boolean

    ''' <summary>
    ''' Set together with nomSCategSelectionnee by a double-click in insertion mode just before the
    ''' form closes, for the code that opened the form to read.
    ''' </summary>
    Public nomFicheSelectionnee As String
    Public nomSCategSelectionnee As String

    ''' <summary>
    ''' The listener field also marks that startup has run: Contacts_Load and Contacts_FormClosing
    ''' both test it for Nothing.
    ''' </summary>
    Private serveurThread As Thread
    Private tcpList As TcpListener

    <STAThread()> _
    Public Shared Sub Main()
        ' Runs the default form instance as the main window, so the process ends only when its
        ' close gets past Contacts_FormClosing.
        Application.Run(My.Forms.Contacts)
    End Sub

    Private Sub Contacts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Mono raises Load again whenever the window's handle is made anew (as bringing it back
        ' from the tray does): the start runs once.
        If Not tcpList Is Nothing Then Exit Sub

        ' The running process counts itself, so more than one means another copy is open. This
        ' copy then closes at once with fermePourVrai set, and tcpList stays Nothing, so
        ' FormClosing has no listener to stop.
        If System.Diagnostics.Process.GetProcessesByName("QuasaTia").Length > 1 Then
            MessageBox.Show("Ce programme est déjà en cours d'exécution")
            fermePourVrai = True
            Me.Close()
            Exit Sub
        Else
            'handle shutdown
            AddHandler SystemEvents.SessionEnding, AddressOf windowsShutdown

            'initialiser connection sqlite
            SQLConn = New SqliteConnection("URI=file:" + System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\Gartetec\db\contacts.bdc,version=3")

            formatBD = New NumberFormatInfo()

            ' modeInsertionProjet must be set before the form loads for this label to appear.
            If modeInsertionProjet = True Then
                AjouterAuProjLabel.Visible = True
            End If

            ' Binding the combo and activating its first row gives TypeAgendaCombo.Text the value
            ' that loadCategories tests.
            TypeAgendaCombo.DataBind()

            If TypeAgendaCombo.Rows.Count > 0 Then
                TypeAgendaCombo.Rows(0).Activate()
            End If

            ' Fills the tree. The first root node then gets selected, which runs loadContacts
            ' through Arbre_AfterSelect.
            loadCategories()

            ' A System.Timers.Timer with no synchronizing object raises Elapsed on a pool thread,
            ' which is why timerFired marshals to the UI thread.
            t = New System.Timers.Timer(300)
            AddHandler t.Elapsed, AddressOf timerFired

            ' Hooked here by hand rather than with Handles, so that timerFiredTS can remove it.
            AddHandler Colonne1.TextChanged, AddressOf Colonne1_TextChanged

            t.Enabled = True

            ' Binds to the loopback address only, so only local processes can connect. Start
            ' throws if port 8000 is already taken, which ends Load at this point.
            tcpList = New TcpListener(IPAddress.Loopback, 8000)
            tcpList.Start()

            ' A background thread does not keep the process alive once the form has closed.
            serveurThread = New Thread(AddressOf serveurFunc)

            serveurThread.Name = "Thread Serveur"
            serveurThread.IsBackground = True
            serveurThread.Start()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the root level of the tree: one node per category whose Type equals the combo text,
    ''' keyed by NoCategorie and drawn with image 34 of IconesArbre. Then loadSousCategories hangs
    ''' the subcategories under these nodes.
    ''' </summary>
    Public Sub loadCategories()

        'vider l'arbre actuel
        Arbre.Nodes.Clear()

        'charger liste catégories
        SQLConn.Open()
        SQLComm = SQLConn.CreateCommand()

        ' Only the two agenda types "Travail" and "Personnel" run a query. For any other combo
        ' text the tree stays empty.
        If TypeAgendaCombo.Text = "Travail" Or TypeAgendaCombo.Text = "Personnel" Then
            SQLComm.CommandText = "SELECT * FROM Categories WHERE Type = '" & TypeAgendaCombo.Text & "'"

            SQLRead = SQLComm.ExecuteReader()

            While (SQLRead.Read())
                ' The key is the category number as text, and loadSousCategories looks parents up
                ' by that key.
                Dim catNode As Infragistics.Win.UltraWinTree.UltraTreeNode = Arbre.Nodes.Add(CStr(SQLRead.Item("NoCategorie")), CStr(SQLRead.Item("NomCategorie")))
                catNode.LeftImages.Add(IconesArbre.Images(34))
            End While
        End If

        SQLRead.Close()
        SQLConn.Close()

        loadSousCategories()
    End Sub

    ''' <summary>
    ''' Reads every subcategory whatever its type and attaches each one to the root node keyed by
    ''' its NoCategorie. Rows whose category is not in the tree are dropped by the Nothing check.
    ''' Child keys are "category.subcategory": category 3 and subcategory 12 give "3.12".
    ''' </summary>
    Public Sub loadSousCategories()

        SQLConn.Open()
        SQLComm = SQLConn.CreateCommand()

        If TypeAgendaCombo.Text = "Travail" Or TypeAgendaCombo.Text = "Personnel" Then
            SQLComm.CommandText = "SELECT * FROM SousCategories"

            SQLRead = SQLComm.ExecuteReader()

            While (SQLRead.Read())
                Dim noCateg As String = CStr(SQLRead.Item("NoCategorie"))
                Dim key As String = Convert.ToString(SQLRead.Item("NoCategorie")) & "." & Convert.ToString(SQLRead.Item("NoSousCategorie"))

                ' The dot in a child key is how loadContacts, addContact and Arbre_AfterLabelEdit
                ' tell a subcategory node from a category node.
                Dim parent As Infragistics.Win.UltraWinTree.UltraTreeNode = Arbre.GetNodeByKey(noCateg)

                If Not parent Is Nothing Then
                    parent.Nodes.Add(key, CStr(SQLRead.Item("NomSousCategorie")))
                End If
            End While
        End If

        SQLRead.Close()
        SQLConn.Close()

        ' Selecting the first root node fires Arbre_AfterSelect. Since a root key has no dot,
        ' loadContacts then empties the grid and the card.
        If Arbre.Nodes.Count > 0 Then
            Arbre.ActiveNode = Arbre.Nodes.Item(0)
            Arbre.Nodes.Item(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Refills ListePersonnes, the grid's data source, with the selected subcategory's contacts
    ''' sorted by NomFiche, then rebinds TableauPersonnes. Activating the first row fires
    ''' TableauPersonnes_AfterSelectChange, which builds the card.
    ''' </summary>
    Public Sub loadContacts()

        If Arbre.SelectedNodes.Count > 0 Then
            'déterminer si nous utilisons une sous-catégorie

            If Regex.IsMatch(Arbre.SelectedNodes(0).Key, "\.") Then

                ' The key "3.12" gives "12": only the subcategory number filters the query, and
                ' the category part is not used.
                Dim noSousCateg As String = Arbre.SelectedNodes(0).Key.Split("."c)(1)

                ListePersonnes.Rows.Clear()

                SQLConn.Open()
                SQLComm = SQLConn.CreateCommand()
                SQLComm.CommandText = "SELECT * FROM Contacts WHERE NoSousCategorie = " & noSousCateg & " ORDER BY NomFiche ASC"

                SQLRead = SQLComm.ExecuteReader()

                While (SQLRead.Read())
                    ' The values are passed by position, so their order follows the column order
                    ' of ListePersonnes.
                    ListePersonnes.Rows.Add(New Object() {SQLRead.Item("NoContact"), SQLRead.Item("NomFiche"), SQLRead.Item("NomCompagnie"), SQLRead.Item("PrenomPersonne"), SQLRead.Item("NomPersonne"), SQLRead.Item("Poste"), SQLRead.Item("NoRue"), SQLRead.Item("Ville"), SQLRead.Item("Province"), SQLRead.Item("Pays"), SQLRead.Item("CodePostal"), SQLRead.Item("TelTravail"), SQLRead.Item("PosteTravail"), SQLRead.Item("TelTravail2"), SQLRead.Item("PosteTravail2"), SQLRead.Item("TelMaison"), SQLRead.Item("Cell"), SQLRead.Item("Fax"), SQLRead.Item("Courriel"), SQLRead.Item("Notes"), SQLRead.Item("www")})
                End While

                SQLRead.Close()
                SQLConn.Close()

                'enlever les icones des cellules

                Dim i As Integer
                ' Clears each row's NomFiche image before the grid is rebound.
                For i = 0 To TableauPersonnes.Rows.Count - 1
                    TableauPersonnes.Rows(i).Cells("NomFiche").Appearance.Image = 0
                Next

                'lier la liste à la grille
                TableauPersonnes.DataBind()

                ' An empty subcategory selects no row, so the card has to be cleared here instead.
                If TableauPersonnes.Rows.Count > 0 Then
                    TableauPersonnes.Rows(0).Activate()
                    TableauPersonnes.Rows(0).Selected = True
                Else
                    Colonne1.Clear()
                End If

            Else
                ' A category node was selected: it holds no contacts directly, so the grid and the
                ' card are emptied.
                ListePersonnes.Rows.Clear()
                TableauPersonnes.DataBind()

                Colonne1.Clear()
            End If
        End If
    End Sub

    Private Sub TypeAgendaCombo_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeAgendaCombo.AfterCloseUp

        ' A new agenda type rebuilds the whole tree, and with it the contact list.
        loadCategories()
        Arbre.Focus()
    End Sub

    ''' <summary>
    ''' Builds the card from the contact.rtf template. Each Trouver selects one placeholder, and
    ''' assigning SelectedText replaces it. The template must hold each placeholder, because when
    ''' Trouver finds nothing the selection stays where it was.
    ''' </summary>
    Private Sub TableauPersonnes_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles TableauPersonnes.AfterSelectChange

        ' The card is built only when exactly one row is selected. Otherwise the print button is
        ' hidden.
        If TableauPersonnes.Selected.Rows.Count = 1 Then
            SQLConn = New SqliteConnection("URI=file:" + System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\Gartetec\db\contacts.bdc,version=3")

            ' The template is reloaded each time, so every placeholder is present again before it
            ' is replaced.
            Colonne1.LoadFile(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\Gartetec\db\contact.rtf")

            Dim ligneCourante As Infragistics.Win.UltraWinGrid.UltraGridRow = TableauPersonnes.Selected.Rows(0)

            If Convert.ToString(ligneCourante.Cells("NomFiche").Value) = "" Then
                Trouver("<NomFiche>")
                If Convert.ToString(ligneCourante.Cells("PrenomPersonne").Value) & " " & Convert.ToString(ligneCourante.Cells("NomPersonne").Value) <> "" Then
                    Colonne1.SelectedText = Convert.ToString(ligneCourante.Cells("PrenomPersonne").Value) & " " & Convert.ToString(ligneCourante.Cells("NomPersonne").Value)
                Else
                    Colonne1.SelectedText = " "
                End If
            Else
                Trouver("<NomFiche>")
                Colonne1.SelectedText = Convert.ToString(ligneCourante.Cells("NomFiche").Value)
            End If

            If Convert.ToString(ligneCourante.Cells("NomCompagnie").Value) = "" Then
                ' With no company, the whole "Compagnie: <NomCompagnie>" label and value becomes a
                ' single space.
                Trouver("Compagnie: <NomCompagnie>")
                Colonne1.SelectedText = " "
            Else
                Trouver("<NomCompagnie>")
                Colonne1.SelectedText = Convert.ToString(ligneCourante.Cells("NomCompagnie").Value)
            End If

            If Convert.ToString(ligneCourante.Cells("PrenomPersonne").Value) = "" And Convert.ToString(ligneCourante.Cells("NomPersonne").Value) = "" Then
                ' With no first or last name, the "Contact:" label goes as well.
                Trouver("Contact: <NomPersonne>")
                Colonne1.SelectedText = " "
            Else
                Trouver("<NomPersonne>")
                Colonne1.SelectedText = Convert.ToString(ligneCourante.Cells("PrenomPersonne").Value) & " " & Convert.ToString(ligneCourante.Cells("NomPersonne").Value)
            End If

            ' pas walks the slots <Adresse1> to <Adresse4> and then <www>. Each field that is
            ' present fills the current slot and selects the next one, so the filled lines pack
            ' upward with no gaps. The array size 6 gives indexes 0 to 6, and only 1 to 5 are used
            ' here.
            Dim pas As Integer = 1
            Dim placeHolders() As String = New String(6) {}
            placeHolders(1) = "<Adresse1>"
            placeHolders(2) = "<Adresse2>"
            placeHolders(3) = "<Adresse3>"
            placeHolders(4) = "<Adresse4>"
            placeHolders(5) = "<www>"

            'First, search the string in the RichTextBox
            Trouver(placeHolders(pas))

            'Then, paste the address in the RichTextBox at SelectionStart
            If Convert.ToString(ligneCourante.Cells("NoRue").Value) <> "" Then
                Colonne1.SelectedText = Convert.ToString(ligneCourante.Cells("NoRue").Value)
                pas = pas + 1
                Trouver(placeHolders(pas))

            End If

            ' The city line shows when Ville is set or Province is set to anything other than Québec.
            ' Example: Ottawa and Ontario give "Ottawa (Ontario)". An empty province drops the
            ' parentheses.
            If Convert.ToString(ligneCourante.Cells("Ville").Value) <> "" Or (Convert.ToString(ligneCourante.Cells("Province").Value) <> "" And Convert.ToString(ligneCourante.Cells("Province").Value) <> "Québec") Then
                ' Example: Ville "Ottawa" and an empty Province give " ()", which is dropped, so
                ' the slot reads just "Ottawa".
                Dim ville As String = " (" & Convert.ToString(ligneCourante.Cells("Province").Value) & ")"
                If ville = " ()" Then ville = ""

                Colonne1.SelectedText = Convert.ToString(ligneCourante.Cells("Ville").Value) & ville

                pas = pas + 1
                Trouver(placeHolders(pas))
            End If

            If Convert.ToString(ligneCourante.Cells("CodePostal").Value) <> "" Then
                Colonne1.SelectedText = Convert.ToString(ligneCourante.Cells("CodePostal").Value)
                pas = pas + 1
                Trouver(placeHolders(pas))
            End If

            If Convert.ToString(ligneCourante.Cells("Pays").Value) <> "" Then
                Colonne1.SelectedText = Convert.ToString(ligneCourante.Cells("Pays").Value)
                pas = pas + 1
                Trouver(placeHolders(pas))
            End If

            If Convert.ToString(ligneCourante.Cells("www").Value) <> "" And Convert.ToString(ligneCourante.Cells("www").Value) <> "www." Then
                Colonne1.SelectedText = Convert.ToString(ligneCourante.Cells("www").Value)
                ' www is the last slot, so there is no next placeholder to look for.
                pas = pas + 1
            End If
            Dim i As Integer

            ' The loop bounds are fixed on entry, and pas moves in step with i. Worked example:
            ' with only Ville and CodePostal set, they fill <Adresse1> and <Adresse2>, pas ends at
            ' 3, and this loop blanks <Adresse3>, <Adresse4> and <www>.
            For i = pas To 5
                Trouver(placeHolders(pas))
                Colonne1.SelectedText = " "
                pas = pas + 1
            Next

            ' The same packing applies to six info slots, in this order: work phone, second work
            ' phone, home phone, cell, fax, email.
            pas = 1
            Dim infosPlaceHolders() As String = New String(6) {}
            infosPlaceHolders(1) = "<Infos1>"
            infosPlaceHolders(2) = "<Infos2>"
            infosPlaceHolders(3) = "<Infos3>"
            infosPlaceHolders(4) = "<Infos4>"
            infosPlaceHolders(5) = "<Infos5>"
            infosPlaceHolders(6) = "<Infos6>"

            'First, search the string in the RichTextBox
            Trouver(infosPlaceHolders(pas))

            If Convert.ToString(ligneCourante.Cells("TelTravail").Value) <> "" Then
                Colonne1.SelectedText = "Tel. travail: " + ligneCourante.Cells("TelTravail").Value
                If Convert.ToString(ligneCourante.Cells("PosteTravail").Value) <> "" Then
                    ' The extension ends up on the same line, after the number, as in "Tel.
                    ' travail: 555-1234 ext. 12".
                    Colonne1.SelectedText = Colonne1.SelectedText & " ext. " & Convert.ToString(ligneCourante.Cells("PosteTravail").Value)
                End If
                pas = pas + 1
                Trouver(infosPlaceHolders(pas))
            End If
            If Convert.ToString(ligneCourante.Cells("TelTravail2").Value) <> "" Then
                Colonne1.SelectedText = "Tel. travail 2: " + ligneCourante.Cells("TelTravail2").Value
                If Convert.ToString(ligneCourante.Cells("PosteTravail2").Value) <> "" Then
                    Colonne1.SelectedText = Colonne1.SelectedText & " ext. " & Convert.ToString(ligneCourante.Cells("PosteTravail2").Value)
                End If
                pas = pas + 1
                Trouver(infosPlaceHolders(pas))
            End If
            If Convert.ToString(ligneCourante.Cells("TelMaison").Value) <> "" Then
                Colonne1.SelectedText = "Tel. maison: " + ligneCourante.Cells("TelMaison").Value
                pas = pas + 1
                Trouver(infosPlaceHolders(pas))
            End If
            If Convert.ToString(ligneCourante.Cells("Cell").Value) <> "" Then
                Colonne1.SelectedText = "Cellulaire: " + ligneCourante.Cells("Cell").Value
                pas = pas + 1
                Trouver(infosPlaceHolders(pas))
            End If
            If Convert.ToString(ligneCourante.Cells("Fax").Value) <> "" Then
                Colonne1.SelectedText = "Fax: " + ligneCourante.Cells("Fax").Value
                pas = pas + 1
                Trouver(infosPlaceHolders(pas))
            End If
            If Convert.ToString(ligneCourante.Cells("Courriel").Value) <> "" Then
                Colonne1.SelectedText = "Courriel: " + ligneCourante.Cells("Courriel").Value
                ' Courriel is the last field, so no next slot is searched.
                pas = pas + 1
            End If

            ' Any unused info slots become single spaces, just as the address slots did above.
            For i = pas To 6
                Trouver(infosPlaceHolders(pas))
                Colonne1.SelectedText = " "
                pas = pas + 1
            Next

            Trouver("<Notes>")
            ' The space keeps the notes apart from the text that comes before the placeholder.
            Colonne1.SelectedText = " " & Convert.ToString(ligneCourante.Cells("Notes").Value)

            ' The "Notes" heading appears only when there are notes.
            Trouver("<NotesTitre>")
            If Convert.ToString(ligneCourante.Cells("Notes").Value) = "" Then
                Colonne1.SelectedText = " "
            Else
                Colonne1.SelectedText = "Notes"
            End If

            ligneCourante = Nothing

            Dim index As Integer = 0

            ' index is the length of the first line, so the button goes just past the end of the
            ' card's first line: 22 to the right of that point and 15 below it.
            If Colonne1.Lines.Length > 0 Then
                index = Colonne1.Lines(0).Length
            End If

            ImprimerBouton.Location = New Point(Colonne1.GetPositionFromCharIndex(index).X + 22, Colonne1.GetPositionFromCharIndex(index).Y + 15)

            ImprimerBouton.Visible = True
        Else
            ImprimerBouton.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Colonne1.Find that also selects what it finds, as Find does on Windows (Mono's Find only
    ''' gives the position). When nothing is found the selection stays where it was.
    ''' </summary>
    Private Sub Trouver(ByVal texte As String)
        ' Find returns -1 when the text is absent, and then nothing is selected.
        Dim debut As Integer = Colonne1.Find(texte)
        If debut >= 0 Then Colonne1.Select(debut, texte.Length)
    End Sub

    Private Sub Arbre_AfterSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs) Handles Arbre.AfterSelect
        If Arbre.SelectedNodes.Count > 0 Then
            ' Whenever a node is selected, loadContacts runs for it.
            loadContacts()
        End If
    End Sub

    Private Sub Colonne1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Colonne1.MouseDown
        'fonction permet de cacher le curseur du Colonne1 Textbox
        Try
            HideCaret(Colonne1.Handle.ToInt32())
        Catch ex As TypeLoadException
            ' No user32 off Windows: the caret stays.
        End Try
    End Sub

    Private Sub Colonne1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        'fonction permet de cacher le curseur du Colonne1 Textbox
        Try
            HideCaret(Colonne1.Handle.ToInt32())
        Catch ex As TypeLoadException
            ' No user32 off Windows: the caret stays.
        End Try
    End Sub

    ''' <summary>
    ''' Controls may only be touched on the UI thread. Invoke runs timerFiredTS there and waits
    ''' until it has finished.
    ''' </summary>
    Private Sub timerFired(ByVal sender As Object, ByVal e As ElapsedEventArgs)
        If (Colonne1.InvokeRequired) Then
            Dim d As New timerFiredTSCallback(AddressOf timerFiredTS)
            Me.Invoke(d, New Object() {})
        Else
            timerFiredTS()
        End If
    End Sub

    Delegate Sub timerFiredTSCallback()

    ''' <summary>
    ''' Runs once. It sets the card to a single space and stops the timer. Because it also unhooks
    ''' TextChanged, HideCaret runs on text changes only during the first 300 ms after Load, and a
    ''' card built in that time is blanked.
    ''' </summary>
    Sub timerFiredTS()

        Colonne1.Text = " "
        t.Enabled = False

        RemoveHandler Colonne1.TextChanged, AddressOf Colonne1_TextChanged
    End Sub

    Private Sub Colonne1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles Colonne1.LinkClicked
        ' Each clicked link opens in a new SHDocVw browser window, made visible before it
        ' navigates.
        Dim ie As New SHDocVw.InternetExplorer
        ie.Visible = True
        ie.Navigate(e.LinkText, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' Dispatches on the tool key, and any key not listed here is ignored.
        Select Case e.Tool.Key
            Case "EditContact"
                editContact()

            Case "AddContact"
                addContact()

            Case "RemoveContact"
                removeContact()

            Case "ImprimerEnveloppe"
                imprimerEnveloppe()

            Case "ImprimerFiche"
                imprimerFiche()

            Case "Restore"
                ' Restore is the toolbar form of the tray double-click: it brings the window back
                ' to normal and puts it in the taskbar again.
                WindowState = FormWindowState.Normal
                ShowInTaskbar = True

            Case "Quitter"
                ' Setting the flag first lets Contacts_FormClosing let this close go through.
                fermePourVrai = True
                Me.Close()

            Case "ModifierCateg"
                ' The dialog gets direct references to this form's tree and combo and is shown
                ' without blocking. Setting Owner keeps it above this form.
                Dim modCateg As New ModifierCateg

                modCateg.Arbre = Arbre
                modCateg.TypeAgendaCombo = TypeAgendaCombo
                modCateg.Owner = Me

                modCateg.Show()
        End Select
    End Sub

    Private Sub TableauPersonnes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableauPersonnes.DoubleClick
        ' Outside insertion mode a double-click edits the contact. In insertion mode it picks the
        ' contact instead: the fiche name and subcategory text are stored and the form closes.
        If modeInsertionProjet = False Then
            editContact()
        ElseIf TableauPersonnes.Selected.Rows.Count > 0 Then
            nomFicheSelectionnee = CStr(TableauPersonnes.Selected.Rows(0).Cells("NomFiche").Value)

            If Arbre.SelectedNodes.Count > 0 Then
                nomSCategSelectionnee = Arbre.SelectedNodes(0).Text
            End If
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Needs exactly one selected row and one selected node. Copies the row into a ContactAdd
    ''' dialog in edit mode, keyed by noContact, shows it modally, reloads the list and reselects by
    ''' row position.
    ''' </summary>
    Public Sub editContact()

        'editer un contact
        If TableauPersonnes.Selected.Rows.Count = 1 And Arbre.SelectedNodes.Count = 1 Then

            Dim NouveauContact As ContactAdd = New ContactAdd

            Dim ligneCourante As Infragistics.Win.UltraWinGrid.UltraGridRow = TableauPersonnes.Selected.Rows(0)

            NouveauContact.noContact = CStr(ligneCourante.Cells("NoContact").Value)

            NouveauContact.NomFiche.Text = CStr(ligneCourante.Cells("NomFiche").Value)
            ' Tag keeps the name as it was loaded, next to the editable text.
            NouveauContact.NomFiche.Tag = ligneCourante.Cells("NomFiche").Value
            NouveauContact.NomCompagnie.Text = CStr(ligneCourante.Cells("NomCompagnie").Value)
            NouveauContact.PrenomPersonne.Text = CStr(ligneCourante.Cells("PrenomPersonne").Value)
            NouveauContact.NomPersonne.Text = CStr(ligneCourante.Cells("NomPersonne").Value)
            NouveauContact.Poste.Text = CStr(ligneCourante.Cells("Poste").Value)
            NouveauContact.NoRue.Text = CStr(ligneCourante.Cells("NoRue").Value)
            NouveauContact.Ville.Text = CStr(ligneCourante.Cells("Ville").Value)
            NouveauContact.Province.Text = CStr(ligneCourante.Cells("Province").Value)
            NouveauContact.Pays.Text = CStr(ligneCourante.Cells("Pays").Value)
            NouveauContact.CodePostal.Text = CStr(ligneCourante.Cells("CodePostal").Value)
            NouveauContact.TelTravail.Text = CStr(ligneCourante.Cells("TelTravail").Value)
            NouveauContact.TelMaison.Text = CStr(ligneCourante.Cells("Telmaison").Value)
            NouveauContact.Cell.Text = CStr(ligneCourante.Cells("Cell").Value)
            NouveauContact.Fax.Text = CStr(ligneCourante.Cells("Fax").Value)
            NouveauContact.Courriel.Text = CStr(ligneCourante.Cells("Courriel").Value)
            NouveauContact.Notes.Text = CStr(ligneCourante.Cells("Notes").Value)
            NouveauContact.www.Text = CStr(ligneCourante.Cells("www").Value)
            NouveauContact.TelTravail2.Text = CStr(ligneCourante.Cells("TelTravail2").Value)
            NouveauContact.PosteTravail.Text = CStr(ligneCourante.Cells("PosteTravail").Value)
            NouveauContact.PosteTravail2.Text = CStr(ligneCourante.Cells("PosteTravail2").Value)

            NouveauContact.modeAjout = False
            ' The insertion point label reads "Category : Subcategory", built from the node's
            ' parent text and its own text.
            NouveauContact.pointInsertion = Arbre.SelectedNodes(0).Parent.Text & " : " & Arbre.SelectedNodes(0).Text

            NouveauContact.pointInsertionKey = Arbre.SelectedNodes(0).Key
            NouveauContact.ShowDialog()

            ' Read before the reload. If an edited NomFiche changes the sort order, this position
            ' may now hold another contact.
            Dim index As Integer = ligneCourante.Index

            loadContacts()

            If TableauPersonnes.Rows.Count > index Then
                TableauPersonnes.Rows(index).Selected = True
                TableauPersonnes.Rows(index).Activate()
            End If

            ligneCourante = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Adds a contact to the selected subcategory through ContactAdd, with modeAjout True and
    ''' noContact "-1". After the reload it selects the row with the largest NoContact.
    ''' </summary>
    Public Sub addContact()

        If Arbre.SelectedNodes.Count = 1 Then

            ' A key without a dot is a category, and contacts can only be added under a
            ' subcategory.
            If Not Regex.IsMatch(Arbre.SelectedNodes(0).Key, "\.") Then
                MessageBox.Show("Choisir d'abord la sous-catégorie où insérer le contact", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim NouveauContact As ContactAdd = New ContactAdd

                NouveauContact.pointInsertion = Arbre.SelectedNodes(0).Parent.Text & " : " & Arbre.SelectedNodes(0).Text
                NouveauContact.pointInsertionKey = Arbre.SelectedNodes(0).Key
                NouveauContact.noContact = "-1"
                NouveauContact.modeAjout = True
                NouveauContact.ShowDialog()

                loadContacts()

                If TableauPersonnes.Rows.Count > 0 Then

                    Dim maxId As Integer = 0
                    Dim maxUndex As Integer = 0

                    Dim i As Integer

                    ' Example: ids 4, 9 and 7 select the row holding 9. If every id is 0 or less,
                    ' row 0 stays selected.
                    For i = 0 To TableauPersonnes.Rows.Count - 1
                        If TableauPersonnes.Rows(i).Cells("NoContact").Value > maxId Then
                            maxId = CInt(TableauPersonnes.Rows(i).Cells("NoContact").Value)
                            maxUndex = i
                        End If
                    Next

                    TableauPersonnes.Rows(maxUndex).Activate()
                    TableauPersonnes.Rows(maxUndex).Selected = True

                End If
            End If
        Else
            MessageBox.Show("Choisir d'abord la sous-catégorie où insérer le contact", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Deletes only the first selected row, and only after a Yes in CustomDialog, then reloads the
    ''' list.
    ''' </summary>
    Public Sub removeContact()

        If TableauPersonnes.Selected.Rows.Count > 0 Then

            Dim dialog As CustomDialog = New CustomDialog
            dialog.Message.Text = "Supprimer le contact: " + TableauPersonnes.Selected.Rows(0).Cells("NomFiche").Value + " ?"
            dialog.ShowDialog()

            If dialog.DialogResult = Windows.Forms.DialogResult.Yes Then

                SQLConn.Open()

                SQLComm = SQLConn.CreateCommand()
                SQLComm.CommandText = "DELETE FROM Contacts WHERE NoContact = " & Convert.ToString(TableauPersonnes.Selected.Rows(0).Cells("NoContact").Value)
                SQLComm.ExecuteNonQuery()

                SQLConn.Close()

                loadContacts()
            End If

        Else
            MessageBox.Show("Choisir d'abord le contact à supprimer", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub BoiteRecherche_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles BoiteRecherche.AfterEnterEditMode
        ' Entering the search box clears the "Rechercher un nom" hint, which AfterExitEditMode
        ' puts back when the box is left empty.
        BoiteRecherche.Text = ""
    End Sub

    Private Sub BoiteRecherche_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles BoiteRecherche.AfterExitEditMode
        If BoiteRecherche.Text = "" Then
            BoiteRecherche.Text = "Rechercher un nom"
        End If
    End Sub

    Private Sub ImprimerBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimerBouton.Click

        ' Opens the toolbar manager's "Imprimer" popup next to the card.
        UltraToolbarsManager1.ShowPopup("Imprimer")

    End Sub

    Public Sub imprimerFiche()

        ' The card prints with the page settings kept in the field, through whatever printer the
        ' dialog picks.
        PrintDocumentFiche.DefaultPageSettings = printPageSettingsFiche
        PrintDialog1.Document = PrintDocumentFiche

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocumentFiche.Print()
        End If
    End Sub

    ''' <summary>
    ''' After the print dialog, looks for a #10 envelope among the printer's paper sizes (the last
    ''' match wins), then sets landscape and 10-unit margins (Margins are in hundredths of an inch).
    ''' It opens a preview instead of printing directly, and printing goes through
    ''' PrintDocumentEnv_PrintPage.
    ''' </summary>
    Public Sub imprimerEnveloppe()

        PrintDocumentEnv.DefaultPageSettings = printPageSettingsEnv
        PrintDialog1.Document = PrintDocumentEnv

        If PrintDialog1.ShowDialog() = DialogResult.OK Then

            Dim paperSize As System.Drawing.Printing.PaperSize

            For Each paperSize In printPageSettingsEnv.PrinterSettings.PaperSizes
                If paperSize.Kind = Printing.PaperKind.Number10Envelope Then
                    printPageSettingsEnv.PaperSize = paperSize
                End If
            Next paperSize

            printPageSettingsEnv.Landscape = True
            printPageSettingsEnv.Margins.Top = 10
            printPageSettingsEnv.Margins.Left = 10
            printPageSettingsEnv.Margins.Bottom = 10
            printPageSettingsEnv.Margins.Right = 10

            PrintPreviewDialog1.Document = PrintDocumentEnv
            PrintPreviewDialog1.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Prints the card line by line, selecting each line to read its font. A tab splits the line
    ''' into two columns, at the left margin and 235 units to the right. Each line advances by its
    ''' font size plus 7, so a 10-point line moves down 17. Only one page is drawn, and Colonne1's
    ''' selection changes as a side effect.
    ''' </summary>
    Private Sub PrintDocumentFiche_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentFiche.PrintPage
        Dim index As Integer = 0
        Dim hautActuel As Integer = 0

        For numLigne As Integer = 0 To Colonne1.Lines.Length - 1
            Colonne1.Select(index, Colonne1.Lines(numLigne).Length)

            Dim tabSplit() As String = Colonne1.SelectedText.Split(vbTab)

            If tabSplit.Length > 0 Then
                e.Graphics.DrawString(tabSplit(0), Colonne1.SelectionFont, System.Drawing.Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top + hautActuel)
            End If

            If tabSplit.Length > 1 Then
                e.Graphics.DrawString(tabSplit(1), Colonne1.SelectionFont, System.Drawing.Brushes.Black, e.MarginBounds.Left + 235, e.MarginBounds.Top + hautActuel)
            End If

            ' The +1 skips the line break between entries of Lines, so index stays at the start of
            ' the next line.
            index = index + Colonne1.Lines(numLigne).Length + 1
            hautActuel = CInt(hautActuel + Colonne1.SelectionFont.Size + 7)
        Next numLigne
    End Sub

    ''' <summary>
    ''' Draws the address at fixed offsets from the top-left margin: the name at (360, 150), then
    ''' the street 30, the city 50 and the postal code 70 below it, in page units.
    ''' </summary>
    Private Sub PrintDocumentEnv_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentEnv.PrintPage

        If TableauPersonnes.Selected.Rows.Count = 1 Then
            Dim ligneCourante As Infragistics.Win.UltraWinGrid.UltraGridRow = TableauPersonnes.Selected.Rows(0)

            Dim villeEtProvince As String

            ' With no province, the city stands alone with no parentheses. Otherwise it reads
            ' "Ottawa (Ontario)".
            If Convert.ToString(ligneCourante.Cells("Province").Value) = "" Then
                villeEtProvince = CStr(ligneCourante.Cells("Ville").Value)
            Else
                villeEtProvince = CStr(ligneCourante.Cells("Ville").Value + " (" + ligneCourante.Cells("Province").Value + ")")
            End If

            Using fontNom As New Font("Arial Black", 12), fontAdr As New Font("Arial", 11)
                e.Graphics.DrawString(CStr(ligneCourante.Cells("NomFiche").Value), fontNom, System.Drawing.Brushes.Black, e.MarginBounds.Left + 360, e.MarginBounds.Top + 150)

                e.Graphics.DrawString(CStr(ligneCourante.Cells("NoRue").Value), fontAdr, System.Drawing.Brushes.Black, e.MarginBounds.Left + 360, e.MarginBounds.Top + 150 + 30)

                e.Graphics.DrawString(villeEtProvince, fontAdr, System.Drawing.Brushes.Black, e.MarginBounds.Left + 360, e.MarginBounds.Top + 150 + 50)
                e.Graphics.DrawString(CStr(ligneCourante.Cells("CodePostal").Value), fontAdr, System.Drawing.Brushes.Black, e.MarginBounds.Left + 360, e.MarginBounds.Top + 150 + 70)
            End Using
            ligneCourante = Nothing
        End If
    End Sub

    Private Sub Arbre_AfterActivate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles Arbre.AfterActivate
        ' Activating a node also selects it, so moving with the keyboard fires AfterSelect and
        ' reloads the contacts as well.
        Arbre.ActiveNode.Selected = True
    End Sub

    Private Sub Contacts_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' When minimized, the window also leaves the taskbar, and NotifyIcon1 stays available to
        ' bring it back.
        If Me.WindowState = FormWindowState.Minimized Then
            hideWindow()
        End If
    End Sub

    Private Sub NotifyIcon1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        WindowState = FormWindowState.Normal
        ShowInTaskbar = True
    End Sub

    Private Sub Contacts_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' A user close without fermePourVrai is cancelled and becomes a hide. Any other close,
        ' such as a session end, goes through.
        If fermePourVrai = False And e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            hideWindow()
        Else
            If Not tcpList Is Nothing Then
                ' Stop makes the pending AcceptSocket throw, and since fermePourVrai is set,
                ' serveurFunc leaves its loop. Join waits at most 700 ms for that to happen.
                tcpList.Stop()
                serveurThread.Join(700)
            End If
            ' The tray icon goes with the window.
            NotifyIcon1.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Serves one connection at a time: accepts it, reads a single Receive of at most 251 bytes and
    ''' closes it. Only an exact "RestoreWindow" does anything, so the whole message has to arrive
    ''' in that one read.
    ''' </summary>
    Public Sub serveurFunc()

        While True

            Try

                Dim message As String = ""
                Dim client As Socket = tcpList.AcceptSocket()
                ' Declared with 250 as its upper bound, so the buffer holds 251 bytes.
                Dim myBuff(250) As Byte

                'recoit socket
                Dim nb As Integer = client.Receive(myBuff)

                ' Any exception before the real exit, including one from a dropped client, is
                ' swallowed so the loop keeps accepting connections.
                For i As Integer = 0 To nb - 1
                    ' Each byte becomes the char with the same code, so ASCII text comes through
                    ' unchanged.
                    message = message + Convert.ToChar(myBuff(i))
                Next

                'si le message est RestoreWindow, on restaure la fenêtre
                If message = "RestoreWindow" Then
                    Dim args(0) As Object
                    args(0) = message
                    ' Invoke runs ReagitMessage on the UI thread and waits for it to finish before
                    ' the client is closed.
                    Me.Invoke(New ReagitMessageDelegate(AddressOf ReagitMessage), args)
                End If

                client.Close()
            Catch ex As Exception
                ' On the real exit, Stop makes AcceptSocket throw: the thread ends there instead of
                ' looping on a stopped listener.
                If fermePourVrai Then Exit While
            End Try

        End While
    End Sub

    'delegate void to invoke function
    Private Delegate Sub ReagitMessageDelegate(ByVal message As String)

    ''' <summary>
    ''' Restores the window, puts it back in the taskbar and brings it to the front. Any other
    ''' message is ignored.
    ''' </summary>
    Public Sub ReagitMessage(ByVal message As String)
        Select Case message
            Case "RestoreWindow"
                WindowState = FormWindowState.Normal
                ShowInTaskbar = True
                Activate()
        End Select
    End Sub

    ''' <summary>
    ''' Minimizes the window and takes it out of the taskbar, leaving only the tray icon.
    ''' </summary>
    Public Sub hideWindow()
        WindowState = FormWindowState.Minimized
        ShowInTaskbar = False
    End Sub

    ''' <summary>
    ''' Saves a renamed node. A root node updates Categories by its key, the category number. A
    ''' child updates SousCategories by the number after its dot. Single quotes are doubled, so a
    ''' name like "L'équipe" is stored as typed.
    ''' </summary>
    Private Sub Arbre_AfterLabelEdit(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles Arbre.AfterLabelEdit
        If Arbre.ActiveNode Is Nothing Then
            Exit Sub
        End If

        If Arbre.ActiveNode.IsRootLevelNode Then
            SQLConn.Open()

            SQLComm = SQLConn.CreateCommand
            SQLComm.CommandText = "UPDATE Categories SET NomCategorie = '" & Arbre.ActiveNode.Text.Replace("'", "''") & "' WHERE NoCategorie = " & Arbre.ActiveNode.Key
            SQLComm.ExecuteNonQuery()

            SQLConn.Close()
        Else
            SQLConn.Open()

            SQLComm = SQLConn.CreateCommand
            SQLComm.CommandText = "UPDATE SousCategories SET NomSousCategorie = '" & Arbre.ActiveNode.Text.Replace("'", "''") & "' WHERE NoSousCategorie = " & Arbre.ActiveNode.Key.Split("."c)(1)
            SQLComm.ExecuteNonQuery()

            SQLConn.Close()
        End If
    End Sub

    ''' <summary>
    ''' A session end sets the flag so that Contacts_FormClosing closes the window instead of hiding
    ''' it.
    ''' </summary>
    Public Sub windowsShutdown(ByVal sender As Object, ByVal e As SessionEndingEventArgs)

        fermePourVrai = True
        Me.Close()
    End Sub

    Private Sub TableauPersonnes_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TableauPersonnes.KeyDown

        ' The Delete key goes through the same confirmation dialog as the toolbar button.
        If e.KeyCode = Keys.Delete Then
            removeContact()
        End If
    End Sub

End Class
