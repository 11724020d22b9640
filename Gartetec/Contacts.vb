' Browses contacts stored in a SQLite file, shows one contact as a filled-in rich-text card, and
' prints that card or an envelope. Choosing an agenda type loads its categories as tree roots,
' then every subcategory is attached under its parent. Selecting a subcategory fills the grid with
' its contacts, and selecting one grid row fills the card. The connection, command and reader are
' shared fields that each load method reuses, opening and closing the connection around its own
' query. Contacts_Load must create the connection before any load method runs.
Imports System.Security
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System
Imports System.Data
Imports System.Drawing
Imports System.IO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabbedMdi
Imports Infragistics.Win.UltraWinTree
Imports Mono.Data.SqliteClient
Imports SHDocVw
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing
Public Class Contacts

    ''' <summary>
    ''' Separate settings objects for the card and the envelope, kept on the form so each print call
    ''' starts from the same object.
    ''' </summary>
    Private printPageSettingsFiche As New PageSettings
    Private printPageSettingsEnv As New PageSettings

    ''' <summary>
    ''' Shared by loadCategories, loadSousCategories and loadContacts; each one opens and closes the
    ''' connection itself, so the calls must not overlap.
    ''' </summary>
    Dim SQLConn As SqliteConnection
    Dim SQLComm As SqliteCommand
    Dim SQLRead As SqliteDataReader
    Dim formatBD As Globalization.NumberFormatInfo

    ''' <summary>
    ''' Used by timerFired to run timerFiredTS on the form's thread, because the Elapsed event of a
    ''' System.Timers.Timer is raised on a thread-pool thread.
    ''' </summary>
    Delegate Sub timerFiredTSCallback()
    Dim t As System.Timers.Timer

    ''' <summary>
    ''' When True, double-clicking a contact stores its card name and the subcategory's text in the
    ''' two fields below, then closes the form so the caller can read them.
    ''' </summary>
    Public modeInsertionProjet As Boolean
    Public nomFicheSelectionnee As String
    Public nomSCategSelectionnee As String


    '    ' --- FUNCTION AND SUB DECLARATIONS ---------------
    'http://www.pinvoke.net/default.aspx/user32/HideCaret.html
    Declare Function HideCaret Lib "user32" (ByVal hwnd As Integer) As Integer


    ''' <summary>
    ''' Runs on HandleCreated, so the controls have handles before they are used. The combo is bound
    ''' and its first row activated before loadCategories, because that method filters on
    ''' TypeAgendaCombo.Text.
    ''' </summary>
    Private Sub Contacts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        SQLConn = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\contacts.bdc,version=3")
        formatBD = New Globalization.NumberFormatInfo

        If modeInsertionProjet Then
            AjouterAuProjLabel.Visible = True
        End If

        TypeAgendaCombo.DataBind()

        If TypeAgendaCombo.Rows.Count > 0 Then
            TypeAgendaCombo.Rows(0).Activate()
        End If

        '' VISUEL -----------------------------------
        loadCategories()

        ' One-shot 300 ms timer: timerFiredTS disables it the first time it runs. The TextChanged
        ' handler is attached with AddHandler instead of Handles so that timerFiredTS can detach
        ' it.
        t = New System.Timers.Timer(300)
        AddHandler t.Elapsed, AddressOf Me.timerFired
        AddHandler Colonne1.TextChanged, AddressOf Colonne1_TextChanged

        t.Enabled = True
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree. Each root node's key is NoCategorie as text, so loadSousCategories
    ''' can find the parent with GetNodeByKey. Only the texts "Travail" and "Personnel" run a query;
    ''' any other text leaves the tree empty.
    ''' </summary>
    Public Sub loadCategories()
        Dim n As UltraTreeNode


        '' CHARGEMENT DES NOEUDS
        Me.Arbre.Nodes.Clear()
        SQLConn.Open()
        SQLComm = SQLConn.CreateCommand
        If TypeAgendaCombo.Text = "Travail" Or TypeAgendaCombo.Text = "Personnel" Then
            SQLComm.CommandText = "SELECT * FROM Categories WHERE Type = '" & TypeAgendaCombo.Text & "'"
            SQLRead = SQLComm.ExecuteReader
            While SQLRead.Read()
                n = Arbre.Nodes.Add(CStr(SQLRead("NoCategorie")), CStr(SQLRead("NomCategorie")))
                Dim noCate As Integer = CInt(SQLRead("NoCategorie"))
                ' les catégories n'ont pas de tooltip ATTENTION si un jour ajouter: n.ToolTipText
                n.LeftImages.Add(IconesArbre.Images(34))
            End While
        End If
        SQLRead.Close()
        SQLConn.Close()

        '' ACTIVATION NOEUD
        If Arbre.Nodes.Count > 0 Then
            Me.Arbre.ActiveNode = Me.Arbre.Nodes(0)
            Me.Arbre.Nodes(0).Selected = True
        End If

        ' Called only after the roots exist, because each subcategory is attached through its
        ' parent's key.
        loadSousCategories()

    End Sub

    ''' <summary>
    ''' Reads every subcategory regardless of agenda type and keys each child as
    ''' "NoCategorie.NoSousCategorie", so category 3, subcategory 12 gives "3.12". A row whose
    ''' category is not in the tree (for example one of the other agenda type) gets Nothing from
    ''' GetNodeByKey and is skipped.
    ''' </summary>
    Public Sub loadSousCategories()
        '' CHARGEMENT DES SOUS-NOEUDS
        SQLConn.Open()
        SQLComm = SQLConn.CreateCommand
        If TypeAgendaCombo.Text = "Travail" Or TypeAgendaCombo.Text = "Personnel" Then
            SQLComm.CommandText = "SELECT * FROM SousCategories"
            SQLRead = SQLComm.ExecuteReader
            While SQLRead.Read()
                Dim categNo As String = CStr(SQLRead("NoCategorie"))
                Dim Node1key As String = Convert.ToString(SQLRead("NoCategorie")) & "." & Convert.ToString(SQLRead("NoSousCategorie"))
                Dim NodeDestinationPourAjout As UltraTreeNode

                NodeDestinationPourAjout = Arbre.GetNodeByKey(categNo)
                If NodeDestinationPourAjout IsNot Nothing Then
                    NodeDestinationPourAjout.Nodes.Add(Node1key, CStr(SQLRead("NomSousCategorie")))
                End If
            End While
        End If
        SQLRead.Close()
        SQLConn.Close()
    End Sub

    ''' <summary>
    ''' Only a subcategory key contains a dot. For "3.12", tri(1) is "12", and CLng turns it into
    ''' the filter NoSousCategorie = 12. A category key without a dot clears the grid and the card
    ''' instead. The rows are added to ListePersonnes, and TableauPersonnes is rebound to show them.
    ''' </summary>
    Public Sub loadContacts()

        If Arbre.SelectedNodes.Count > 0 Then
            Dim tri() As String
            If Regex.IsMatch(Arbre.SelectedNodes(0).Key, "\.") Then
                tri = Arbre.SelectedNodes(0).Key.Split("."c)
                Dim noCat As String = tri(0)
                Dim noSCat As String = tri(1)

                ' Cleared first so results from the previously selected subcategory do not pile
                ' up.
                ListePersonnes.Rows.Clear()

                SQLConn.Open()
                SQLComm = SQLConn.CreateCommand
                SQLComm.CommandText = "SELECT * FROM Contacts WHERE NoSousCategorie = " & CLng(noSCat) & " ORDER BY NomFiche ASC"
                SQLRead = SQLComm.ExecuteReader
                While SQLRead.Read()
                    ' The order of these values must match the column order of ListePersonnes,
                    ' because the row is built by position, not by name.
                    ListePersonnes.Rows.Add(New Object() {SQLRead("NoContact"), _
                    SQLRead("NomFiche"), _
                    SQLRead("NomCompagnie"), _
                    SQLRead("PrenomPersonne"), _
                    SQLRead("NomPersonne"), _
                    SQLRead("Poste"), _
                    SQLRead("NoRue"), _
                    SQLRead("Ville"), _
                    SQLRead("Province"), _
                    SQLRead("Pays"), _
                    SQLRead("CodePostal"), _
                    SQLRead("TelTravail"), _
                    SQLRead("PosteTravail"), _
                    SQLRead("TelTravail2"), _
                    SQLRead("PosteTravail2"), _
                    SQLRead("TelMaison"), _
                    SQLRead("Cell"), _
                    SQLRead("Fax"), _
                    SQLRead("Courriel"), _
                    SQLRead("Notes"), _
                    SQLRead("www")})
                End While
                SQLRead.Close()

                SQLConn.Close()

                ' Removes any image from the NomFiche cell of every row currently shown.
                For j As Integer = 0 To TableauPersonnes.Rows.Count - 1
                    TableauPersonnes.Rows(j).Cells("NomFiche").Appearance.Image = 0 'No picto
                Next

                TableauPersonnes.DataBind()

                ' Makes the first contact the current row; when the subcategory has no contacts,
                ' the card is emptied instead.
                If TableauPersonnes.Rows.Count > 0 Then
                    TableauPersonnes.Rows(0).Activate()
                    TableauPersonnes.Rows(0).Selected = True

                Else
                    Colonne1.Clear()

                End If

            Else
                ListePersonnes.Rows.Clear()
                TableauPersonnes.DataBind()
                Colonne1.Clear()
            End If

        End If

    End Sub

    ''' <summary>
    ''' A new agenda type rebuilds the categories, then focus moves to the tree.
    ''' </summary>
    Private Sub TypeAgendaCombo_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeAgendaCombo.AfterCloseUp
        loadCategories()

        Me.Arbre.Focus()
    End Sub

    ''' <summary>
    ''' Fills the card only when exactly one row is selected. Each tag in the template is selected
    ''' and replaced in turn. When a field is empty, its label is replaced together with its tag
    ''' (for example "Compagnie: &lt;NomCompagnie&gt;") so the label does not show. The template
    ''' must contain every tag: if Trouver finds nothing, the old selection stays and would be
    ''' overwritten.
    ''' </summary>
    Private Sub TableauPersonnes_AfterSelectChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles TableauPersonnes.AfterSelectChange
        If TableauPersonnes.Selected.Rows.Count = 1 Then

            ' The template is reloaded for each selection so every tag is present again. Each Trouver
            ' selects a tag so the next SelectedText replaces it.
            Colonne1.LoadFile(VarGlob.currentDirectory & "\db\contact.rtf")

            Dim c As UltraGridRow = TableauPersonnes.Selected.Rows(0)


            'NOM DE LA FICHE
            If Convert.ToString(c.Cells("NomFiche").Value) = "" Then
                Trouver("<NomFiche>")
                If (Convert.ToString(c.Cells("PrenomPersonne").Value) & " " & Convert.ToString(c.Cells("NomPersonne").Value)) <> "" Then
                    Colonne1.SelectedText = Convert.ToString(c.Cells("PrenomPersonne").Value) & " " & Convert.ToString(c.Cells("NomPersonne").Value)
                Else
                    Colonne1.SelectedText = " "
                End If
            Else
                Trouver("<NomFiche>")
                Colonne1.SelectedText = Convert.ToString(c.Cells("NomFiche").Value)
            End If


            'COMPAGNIE
            If Convert.ToString(c.Cells("NomCompagnie").Value) = "" Then
                Trouver("Compagnie: <NomCompagnie>")
                Colonne1.SelectedText = " "
            Else
                Trouver("<NomCompagnie>")
                Colonne1.SelectedText = Convert.ToString(c.Cells("NomCompagnie").Value)
            End If


            'CONTACT
            If Convert.ToString(c.Cells("PrenomPersonne").Value) = "" And Convert.ToString(c.Cells("NomPersonne").Value) = "" Then
                Trouver("Contact: <NomPersonne>")
                Colonne1.SelectedText = " "
            Else
                Trouver("<NomPersonne>")
                Colonne1.SelectedText = Convert.ToString(c.Cells("PrenomPersonne").Value) & " " & Convert.ToString(c.Cells("NomPersonne").Value)

            End If


            'ADRESSE 1 et 2
            Dim i As Integer = 1
            ' Index 0 is unused because i starts at 1. The slots are packed: i is the next free
            ' tag, each non-empty field fills it, and Trouver moves to the next one. With NoRue
            ' empty, Ville "Laval", no province and CodePostal "H7A", "Laval" goes into <Adresse1>
            ' and "H7A" into <Adresse2>. The loop below then blanks <Adresse3>, <Adresse4> and
            ' <www>.
            Dim tabAdresse() As String = {Nothing, "<Adresse1>", "<Adresse2>", "<Adresse3>", "<Adresse4>", "<www>", Nothing}

            '<Adresse1> No Rue
            Trouver(tabAdresse(i))
            If Convert.ToString(c.Cells("NoRue").Value) <> "" Then
                Colonne1.SelectedText = Convert.ToString(c.Cells("NoRue").Value)
                i += 1
                Trouver(tabAdresse(i))
            End If
            '<Adresse2> Ville (Province)
            If Convert.ToString(c.Cells("Ville").Value) <> "" Or (Convert.ToString(c.Cells("Province").Value) <> "" And Convert.ToString(c.Cells("Province").Value) <> "Québec") Then
                Dim province As String = " (" & Convert.ToString(c.Cells("Province").Value) & ")"
                If province = " ()" Then
                    province = ""
                End If

                Colonne1.SelectedText = Convert.ToString(c.Cells("Ville").Value) & province
                i += 1
                Trouver(tabAdresse(i))
            End If

            '<Adresse3> Code postal
            If Convert.ToString(c.Cells("CodePostal").Value) <> "" Then
                Colonne1.SelectedText = Convert.ToString(c.Cells("CodePostal").Value)
                i += 1
                Trouver(tabAdresse(i))
            End If

            '<Adresse4> Pays
            If Convert.ToString(c.Cells("Pays").Value) <> "" Then
                Colonne1.SelectedText = Convert.ToString(c.Cells("Pays").Value)
                i += 1
                Trouver(tabAdresse(i))
            End If

            '<www> web
            If Convert.ToString(c.Cells("www").Value) <> "" And Convert.ToString(c.Cells("www").Value) <> "www." Then
                Colonne1.SelectedText = Convert.ToString(c.Cells("www").Value)
                i += 1
            End If

            'Effacement des adresses restantes
            While i <= 5
                Trouver(tabAdresse(i))
                Colonne1.SelectedText = " "
                i += 1
            End While


            'INFOS SUPPLEMENTAIRES
            i = 1
            ' Same packing as the address slots, with six tags filled in the order work phone,
            ' second work phone, home, cell, fax, email.
            Dim tabInfos() As String = {Nothing, "<Infos1>", "<Infos2>", "<Infos3>", "<Infos4>", "<Infos5>", "<Infos6>"}

            'INFO1 TelTravail
            Trouver(tabInfos(i))
            If Convert.ToString(c.Cells("TelTravail").Value) <> "" Then
                Colonne1.SelectedText = "Tel. travail: " + c.Cells("TelTravail").Value
                If Convert.ToString(c.Cells("PosteTravail").Value) <> "" Then
                    Colonne1.SelectedText = Colonne1.SelectedText + " ext. " + Convert.ToString(c.Cells("PosteTravail").Value)
                End If
                i += 1
                Trouver(tabInfos(i))
            End If

            'INFO2 TelTravail2
            If Convert.ToString(c.Cells("TelTravail2").Value) <> "" Then
                Colonne1.SelectedText = "Tel. travail 2: " + c.Cells("TelTravail2").Value
                If Convert.ToString(c.Cells("PosteTravail2").Value) <> "" Then
                    Colonne1.SelectedText = Colonne1.SelectedText + " ext. " + Convert.ToString(c.Cells("PosteTravail2").Value)
                End If
                i += 1
                Trouver(tabInfos(i))
            End If

            'INFO3 TelMaison
            If Convert.ToString(c.Cells("TelMaison").Value) <> "" Then
                Colonne1.SelectedText = "Tel. maison: " + c.Cells("TelMaison").Value
                i += 1
                Trouver(tabInfos(i))
            End If

            'INFO4 Cell
            If Convert.ToString(c.Cells("Cell").Value) <> "" Then
                Colonne1.SelectedText = "Cellulaire: " + c.Cells("Cell").Value
                i += 1
                Trouver(tabInfos(i))
            End If


            'INFO5 Fax
            If Convert.ToString(c.Cells("Fax").Value) <> "" Then
                Colonne1.SelectedText = "Fax: " + c.Cells("Fax").Value
                i += 1
                Trouver(tabInfos(i))
            End If

            'INFO6 Courriel
            If Convert.ToString(c.Cells("Courriel").Value) <> "" Then
                Colonne1.SelectedText = "Courriel: " + c.Cells("Courriel").Value
                i += 1
            End If

            ' Blanks the unused info tags from i up to 6.
            While i <= 6
                Trouver(tabInfos(i))
                Colonne1.SelectedText = " "
                i += 1
            End While

            'NOTES
            Trouver("<Notes>")
            Colonne1.SelectedText = " " + Convert.ToString(c.Cells("Notes").Value)
            Trouver("<NotesTitre>")
            If Convert.ToString(c.Cells("Notes").Value) = "" Then
                Colonne1.SelectedText = " "
            Else
                Colonne1.SelectedText = "Notes"
            End If

            c = Nothing

            ' Places the print button 22 pixels right of and 15 below the end of the card's first
            ' line. With no lines, the index stays 0.
            Dim positionFirstLineEnd As Integer
            If Colonne1.Lines.Length > 0 Then
                positionFirstLineEnd = Colonne1.Lines(0).Length
            End If
            ImprimerBouton.Location = New Point(Colonne1.GetPositionFromCharIndex(positionFirstLineEnd).X + 22, Colonne1.GetPositionFromCharIndex(positionFirstLineEnd).Y + 15)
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
        Dim debut As Integer = Colonne1.Find(texte)
        If debut >= 0 Then Colonne1.Select(debut, texte.Length)
    End Sub

    Private Sub Arbre_AfterSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs) Handles Arbre.AfterSelect
        If Arbre.SelectedNodes.Count > 0 Then
            loadContacts()
        End If
    End Sub

    ''' <summary>
    ''' Hides the caret again after each click in the read-only card; the timer's TextChanged step
    ''' does the same when the form starts.
    ''' </summary>
    Private Sub Colonne1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Colonne1.MouseDown
        Try
            HideCaret(Colonne1.Handle.ToInt32)
        Catch ex As TypeLoadException
            ' No user32 off Windows: the caret stays.
        End Try
    End Sub

    Private Sub Colonne1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            HideCaret(Colonne1.Handle.ToInt32)
        Catch ex As TypeLoadException
            ' No user32 off Windows: the caret stays.
        End Try
    End Sub


    ''' <summary>
    ''' Marshals to the form's thread when needed; any exception from Invoke is ignored.
    ''' </summary>
    Private Sub timerFired(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        If Colonne1.InvokeRequired Then
            Dim d As New timerFiredTSCallback(AddressOf timerFiredTS)
            Try
                Me.Invoke(d, New Object() {})
            Catch ex As Exception
            End Try
        Else
            timerFiredTS()
        End If
    End Sub

    'Permet de rendre invisible le curseur de texte (caret) dans une zone RICHTEXTBOX
    Sub timerFiredTS()
        ' The text is set before the handler is removed so that this TextChanged still reaches
        ' Colonne1_TextChanged and hides the caret. After that, the timer stops and later text
        ' changes no longer call HideCaret.
        Me.Colonne1.Text = " "
        t.Enabled = False
        RemoveHandler Colonne1.TextChanged, AddressOf Colonne1_TextChanged
    End Sub

    ''' <summary>
    ''' Opens the clicked link in a new, visible Internet Explorer window through the SHDocVw COM
    ''' interface.
    ''' </summary>
    Private Sub Colonne1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles Colonne1.LinkClicked
        Dim ie As New InternetExplorer
        ie.Visible = True
        Dim titi As String = e.LinkText
        ie.Navigate(titi, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Works only in insertion mode with a selected row. The subcategory text is stored only if a
    ''' tree node is selected, so it may keep an earlier value.
    ''' </summary>
    Private Sub TableauPersonnes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableauPersonnes.DoubleClick
        If modeInsertionProjet = True AndAlso TableauPersonnes.Selected.Rows.Count > 0 Then
            nomFicheSelectionnee = CStr(TableauPersonnes.Selected.Rows(0).Cells("NomFiche").Value)
            If Arbre.SelectedNodes.Count > 0 Then
                nomSCategSelectionnee = Arbre.SelectedNodes(0).Text
            End If
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Clears the placeholder text when editing starts and puts it back if the box is left empty.
    ''' </summary>
    Private Sub BoiteRecherche_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles BoiteRecherche.AfterEnterEditMode
        BoiteRecherche.Text = ""
    End Sub

    Private Sub BoiteRecherche_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles BoiteRecherche.AfterExitEditMode
        If BoiteRecherche.Text = "" Then
            BoiteRecherche.Text = "Rechercher un nom"
        End If
    End Sub


    Private Sub ImprimerBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimerBouton.Click

    End Sub


    ''' <summary>
    ''' Prints the card only after the user confirms the print dialog; the page itself is drawn by
    ''' PrintDocumentFiche_PrintPage.
    ''' </summary>
    Public Sub imprimerFiche()
        PrintDocumentFiche.DefaultPageSettings = printPageSettingsFiche
        PrintDialog1.Document = PrintDocumentFiche

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocumentFiche.Print()
        End If

    End Sub

    ''' <summary>
    ''' After the dialog is confirmed, the last paper size of kind Number10Envelope becomes the
    ''' envelope size, and the page is set to landscape with margins of 10 hundredths of an inch.
    ''' The result is shown in a preview rather than sent straight to the printer.
    ''' </summary>
    Public Sub imprimerEnveloppe()
        PrintDocumentEnv.DefaultPageSettings = printPageSettingsEnv
        PrintDialog1.Document = PrintDocumentEnv

        If PrintDialog1.ShowDialog() = DialogResult.OK Then


            For Each aPaperSize As PaperSize In printPageSettingsEnv.PrinterSettings.PaperSizes
                If aPaperSize.Kind = PaperKind.Number10Envelope Then
                    printPageSettingsEnv.PaperSize = aPaperSize
                End If
            Next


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
    ''' Redraws the card line by line. Each line is selected to read its font, and start moves past
    ''' the line and its newline character: a line "Nom\tX" of length 5 selects 0–5, and the next
    ''' one starts at 6. Text before the first tab is drawn at the left margin and text after it at
    ''' left + 235. Text after a second tab is not drawn. Each line moves down by the font size plus
    ''' 7, so a 10-point line adds 17. HasMorePages is never set, so only one page prints.
    ''' </summary>
    Private Sub PrintDocumentFiche_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentFiche.PrintPage
        Dim start As Integer = 0
        Dim hauteur As Integer = 0

        For i As Integer = 0 To Colonne1.Lines.Length - 1

            Colonne1.Select(start, Colonne1.Lines(i).Length)
            Dim formatForLine As Object = Colonne1.SelectionFont
            Dim s() As String = Colonne1.SelectedText.Split(CChar(vbTab))

            If s.Length > 0 Then
                e.Graphics.DrawString(s(0), Colonne1.SelectionFont, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top + hauteur)
            End If
            If s.Length > 1 Then
                e.Graphics.DrawString(s(1), Colonne1.SelectionFont, Brushes.Black, e.MarginBounds.Left + 235, e.MarginBounds.Top + hauteur)
            End If

            start += Colonne1.Lines(i).Length + 1
            hauteur += Colonne1.SelectionFont.Size + 7
        Next

    End Sub

    Private Sub PrintDocumentEnv_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentEnv.PrintPage

        If TableauPersonnes.Selected.Rows.Count = 1 Then

            Dim c As UltraGridRow = TableauPersonnes.Selected.Rows(0)

            Dim expediteur As String = "123 rue Principale" & vbCrLf & "Exempleville (QC)" & vbCrLf & "A1A 1A1"
            Using fontExp As New System.Drawing.Font("Arial", 10)
                e.Graphics.DrawString(expediteur, fontExp, Brushes.Black, e.MarginBounds.Left + 20, e.MarginBounds.Top + 65)
            End Using

            e.Graphics.DrawImage(MiniLogo.Images(0), e.MarginBounds.Left + 20, e.MarginBounds.Top + 20)

            Dim adresseDestin As String

            If Convert.ToString(c.Cells("Province").Value) = "" Then
                adresseDestin = c.Cells("Ville").Value
            Else
                adresseDestin = c.Cells("Ville").Value + " (" + c.Cells("Province").Value + ")"
            End If


            Using fontNom As New System.Drawing.Font("Arial Black", 12), fontAdr As New System.Drawing.Font("Arial", 11)
                e.Graphics.DrawString(CStr(c.Cells("NomFiche").Value), fontNom, Brushes.Black, e.MarginBounds.Left + 360, e.MarginBounds.Top + 150)
                e.Graphics.DrawString(CStr(c.Cells("NoRue").Value), fontAdr, Brushes.Black, e.MarginBounds.Left + 360, e.MarginBounds.Top + 150 + 30)
                e.Graphics.DrawString(adresseDestin, fontAdr, Brushes.Black, e.MarginBounds.Left + 360, e.MarginBounds.Top + 150 + 50)
                e.Graphics.DrawString(CStr(c.Cells("CodePostal").Value), fontAdr, Brushes.Black, e.MarginBounds.Left + 360, e.MarginBounds.Top + 150 + 70)
            End Using


            c = Nothing
        End If

    End Sub


    ''' <summary>
    ''' Keeps the active node and the selected node the same, since loadContacts and
    ''' TableauPersonnes_DoubleClick read SelectedNodes.
    ''' </summary>
    Private Sub Arbre_AfterActivate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles Arbre.AfterActivate
        Arbre.ActiveNode.Selected = True
    End Sub


End Class
