' Prepares the project-information form when its window handle is created, then lets the user look
' up and edit contacts in six categories: Client, Ass, Exp, Four, ST and Pro. The load step lines
' up and scales the category groups, passes one fresh list per category to
' facade.loadContactsProjet, reads the project fields, refreshes tabs and groups, and loads the
' category table with icons. It then wires one shared handler per event kind to the matching
' control of all six categories. Each shared handler picks its category by the sender control's
' Name and works only on that category's set of fields.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinToolbars
Imports Mono.Data.SqliteClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTree
Imports System.Management
Imports System.IO
Imports csgl
Imports Microsoft.VisualBasic


Partial Public Class InfosProjet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on HandleCreated, not Load, so the layout and data work happens when the window handle
    ''' first exists, before the form is painted.
    ''' </summary>
    Private Sub frmInfosProjet_Load(sender As Object, e As EventArgs) Handles Me.HandleCreated
        GroupClient.Expanded = True
        ' Every panel and category group takes the width of InfosGenGroup so they all line up with
        ' it, and only the heights are kept.
        Panel1.Size = New System.Drawing.Size(InfosGenGroup.Size.Width, Panel1.Size.Height)
        UltraExpandableGroupBoxPanel6.Size = New System.Drawing.Size(InfosGenGroup.Size.Width, GroupClient.Size.Height)
        GroupClient.Size = New System.Drawing.Size(InfosGenGroup.Size.Width, GroupClient.Size.Height)
        GroupAss.Size = New System.Drawing.Size(InfosGenGroup.Size.Width, GroupAss.Size.Height)
        GroupExp.Size = New System.Drawing.Size(InfosGenGroup.Size.Width, GroupExp.Size.Height)
        GroupFour.Size = New System.Drawing.Size(InfosGenGroup.Size.Width, GroupFour.Size.Height)
        GroupPro.Size = New System.Drawing.Size(InfosGenGroup.Size.Width, GroupPro.Size.Height)
        GroupST.Size = New System.Drawing.Size(InfosGenGroup.Size.Width, GroupST.Size.Height)

        ' Expanded heights are scaled by the global DPI factor; for example, 200 at a scale of 1.5
        ' gives 300. CInt rounds to the nearest integer. The widths come from Size.Width, which
        ' the block above has just set, so that block must run first.
        GroupClient.ExpandedSize = New System.Drawing.Size(GroupClient.Size.Width, CInt(GroupClient.ExpandedSize.Height * VarGlob.dpiScaleGlob))
        GroupAss.ExpandedSize = New System.Drawing.Size(GroupAss.Size.Width, CInt(GroupAss.ExpandedSize.Height * VarGlob.dpiScaleGlob))
        GroupExp.ExpandedSize = New System.Drawing.Size(GroupExp.Size.Width, CInt(GroupExp.ExpandedSize.Height * VarGlob.dpiScaleGlob))
        GroupFour.ExpandedSize = New System.Drawing.Size(GroupFour.Size.Width, CInt(GroupFour.ExpandedSize.Height * VarGlob.dpiScaleGlob))
        GroupPro.ExpandedSize = New System.Drawing.Size(GroupPro.Size.Width, CInt(GroupPro.ExpandedSize.Height * VarGlob.dpiScaleGlob))
        GroupST.ExpandedSize = New System.Drawing.Size(GroupST.Size.Width, CInt(GroupST.ExpandedSize.Height * VarGlob.dpiScaleGlob))

        ' Starts each load with the closing flag cleared.
        fermeAvecOK = False
        ' Six new lists, one per category. They must exist before the facade call below, which
        ' receives them in the order Client, Ass, Exp, Pro, Four, ST.
        cardsClient = New ArrayList
        cardsAss = New ArrayList
        cardsExp = New ArrayList
        cardsPro = New ArrayList
        cardsFour = New ArrayList
        cardsST = New ArrayList


        facade.loadContactsProjet(cardsClient, cardsAss, cardsExp, cardsPro, cardsFour, cardsST)
        ' The project number, description, type, building and address fields are passed to the
        ' facade together with the preparer field.
        facade.getInfosProj(noProjet.Text, noProjetExt.Text, description.Text, _
                            typeProjet.Text, typeBatiment.Text, NoRueProjet.Text, _
                            VilleProjet.Text, ProvinceProjet.Text, PaysProjet.Text, CodePostalProjet.Text, PreparePar.Text)

        ' Tabs and groups are refreshed only after the contact lists and project fields have been
        ' loaded, so they reflect that data.
        refreshTabs()
        refreshGroups()

        ' The connection string points at db\contacts.bdc under the global current directory.
        ' Constructing the connection does not open it.
        SQLConn = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\contacts.bdc,version=3")


        ' Fills the DataCategories grid. The loop below then gives each row an icon.
        facade.getCategories(DataCategories)


        For x As Integer = 0 To DataCategories.Rows.Count - 1
            ' The row's Numero picks an image from the main window's icon list and is capped at
            ' the last index. For example, Numero 12 with 10 images gives index 9.
            Dim indImg As Integer = Math.Min(CInt(DataCategories.Rows(x).GetCellValue("Numero")), fenetrePrin.IconesBarreItem.Images.Count - 1)
            DataCategories.Rows(x).SetCellValue("Icone", fenetrePrin.IconesBarreItem.Images(indImg))
        Next

        ' Each handler below is shared by the six category controls of one kind and tells them
        ' apart by the sender's Name.
        AddHandler NomFicheClient.Validating, AddressOf NomFiche_Validating
        AddHandler NomFicheAss.Validating, AddressOf NomFiche_Validating
        AddHandler NomFicheExp.Validating, AddressOf NomFiche_Validating
        AddHandler NomFicheFour.Validating, AddressOf NomFiche_Validating
        AddHandler NomFicheST.Validating, AddressOf NomFiche_Validating
        AddHandler NomFichePro.Validating, AddressOf NomFiche_Validating

        ' Only the Pro, ST and Four categories have a type box, so only three controls get this
        ' handler.
        AddHandler TypePro.Validating, AddressOf Type_Validating
        AddHandler TypeST.Validating, AddressOf Type_Validating
        AddHandler TypeFour.Validating, AddressOf Type_Validating


        AddHandler NomFicheClient.KeyDown, AddressOf NomFiche_KeyDown
        AddHandler NomFicheAss.KeyDown, AddressOf NomFiche_KeyDown
        AddHandler NomFicheExp.KeyDown, AddressOf NomFiche_KeyDown
        AddHandler NomFicheFour.KeyDown, AddressOf NomFiche_KeyDown
        AddHandler NomFicheST.KeyDown, AddressOf NomFiche_KeyDown
        AddHandler NomFichePro.KeyDown, AddressOf NomFiche_KeyDown
        ' The type boxes share the same key handler as the name boxes.
        AddHandler TypePro.KeyDown, AddressOf NomFiche_KeyDown
        AddHandler TypeST.KeyDown, AddressOf NomFiche_KeyDown
        AddHandler TypeFour.KeyDown, AddressOf NomFiche_KeyDown


        AddHandler OuvrirFenContactClient.Click, AddressOf OuvrirFenContact_Click
        AddHandler OuvrirFenContactAss.Click, AddressOf OuvrirFenContact_Click
        AddHandler OuvrirFenContactExp.Click, AddressOf OuvrirFenContact_Click
        AddHandler OuvrirFenContactFour.Click, AddressOf OuvrirFenContact_Click
        AddHandler OuvrirFenContactST.Click, AddressOf OuvrirFenContact_Click
        AddHandler OuvrirFenContactPro.Click, AddressOf OuvrirFenContact_Click

        AddHandler InsererClient.Click, AddressOf Inserer_Click
        AddHandler InsererAss.Click, AddressOf Inserer_Click
        AddHandler InsererExp.Click, AddressOf Inserer_Click
        AddHandler InsererFour.Click, AddressOf Inserer_Click
        AddHandler InsererST.Click, AddressOf Inserer_Click
        AddHandler InsererPro.Click, AddressOf Inserer_Click

        AddHandler TabsClient.SelectedTabChanging, AddressOf Tabs_SelectedTabChanging
        AddHandler TabsAss.SelectedTabChanging, AddressOf Tabs_SelectedTabChanging
        AddHandler TabsExp.SelectedTabChanging, AddressOf Tabs_SelectedTabChanging
        AddHandler TabsFour.SelectedTabChanging, AddressOf Tabs_SelectedTabChanging
        AddHandler TabsST.SelectedTabChanging, AddressOf Tabs_SelectedTabChanging
        AddHandler TabsPro.SelectedTabChanging, AddressOf Tabs_SelectedTabChanging

        AddHandler SupprimerClient.Click, AddressOf Supprimer_Click
        AddHandler SupprimerAss.Click, AddressOf Supprimer_Click
        AddHandler SupprimerExp.Click, AddressOf Supprimer_Click
        AddHandler SupprimerFour.Click, AddressOf Supprimer_Click
        AddHandler SupprimerST.Click, AddressOf Supprimer_Click
        AddHandler SupprimerPro.Click, AddressOf Supprimer_Click
    End Sub

    Private Sub NomFiche_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' Returns early if the sender is missing, is not exactly an UltraTextEditor (the type
        ' comparison excludes subclasses) or has no parent control.
        If sender Is Nothing OrElse sender.GetType Is GetType(UltraTextEditor) = False OrElse DirectCast(sender, UltraTextEditor).Parent Is Nothing Then Return
        Dim txt As UltraTextEditor = DirectCast(sender, UltraTextEditor)
        ' The case labels must match the controls' Name values exactly. A renamed control matches
        ' no case, and nothing happens for it.
        Select Case txt.Name
            Case "NomFicheClient"
                ' Every branch passes its own new isAss variable set to False, including the Ass
                ' branch.
                Dim isAss As Boolean = False
                ' Each call passes that category's controls in the same fixed order: file name,
                ' company, person, address, phones, email, notes, web, extensions, then the
                ' category's tab control.
                rechercheContact(isAss, NomFicheClient, NomCompagnieClient, PrenomPersonneClient, NomPersonneClient, PosteClient, NoRueClient, VilleClient, ProvinceClient, PaysClient, CodePostalClient, TelTravailClient, TelMaisonClient, CellClient, FaxClient, CourrielClient, NotesClient, wwwClient, TelTravail2Client, PosteTravailClient, PosteTravail2Client, TabsClient)
            Case "NomFicheAss"
                Dim isAss As Boolean = False
                ' The same call for the Ass fields and TabsAss.
                rechercheContact(isAss, NomFicheAss, NomCompagnieAss, PrenomPersonneAss, NomPersonneAss, PosteAss, NoRueAss, VilleAss, ProvinceAss, PaysAss, CodePostalAss, TelTravailAss, TelMaisonAss, CellAss, FaxAss, CourrielAss, NotesAss, wwwAss, TelTravail2Ass, PosteTravailAss, PosteTravail2Ass, TabsAss)
            Case "NomFicheExp"
                Dim isAss As Boolean = False
                ' The same call for the Exp fields and TabsExp.
                rechercheContact(isAss, NomFicheExp, NomCompagnieExp, PrenomPersonneExp, NomPersonneExp, PosteExp, NoRueExp, VilleExp, ProvinceExp, PaysExp, CodePostalExp, TelTravailExp, TelMaisonExp, CellExp, FaxExp, CourrielExp, NotesExp, wwwExp, TelTravail2Exp, PosteTravailExp, PosteTravail2Exp, TabsExp)
            Case "NomFicheFour"
                Dim isAss As Boolean = False
                ' The same call for the Four fields and TabsFour.
                rechercheContact(isAss, NomFicheFour, NomCompagnieFour, PrenomPersonneFour, NomPersonneFour, PosteFour, NoRueFour, VilleFour, ProvinceFour, PaysFour, CodePostalFour, TelTravailFour, TelMaisonFour, CellFour, FaxFour, CourrielFour, NotesFour, wwwFour, TelTravail2Four, PosteTravailFour, PosteTravail2Four, TabsFour)
            Case "NomFicheST"
                Dim isAss As Boolean = False
                ' The same call for the ST fields and TabsST.
                rechercheContact(isAss, NomFicheST, NomCompagnieST, PrenomPersonneST, NomPersonneST, PosteST, NoRueST, VilleST, ProvinceST, PaysST, CodePostalST, TelTravailST, TelMaisonST, CellST, FaxST, CourrielST, NotesST, wwwST, TelTravail2ST, PosteTravailST, PosteTravail2ST, TabsST)
            Case "NomFichePro"
                Dim isAss As Boolean = False
                ' The same call for the Pro fields and TabsPro.
                rechercheContact(isAss, NomFichePro, NomCompagniePro, PrenomPersonnePro, NomPersonnePro, PostePro, NoRuePro, VillePro, ProvincePro, PaysPro, CodePostalPro, TelTravailPro, TelMaisonPro, CellPro, FaxPro, CourrielPro, NotesPro, wwwPro, TelTravail2Pro, PosteTravailPro, PosteTravail2Pro, TabsPro)
        End Select
    End Sub


    Private Sub Type_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' Because sender is typed Object, Parent and Name are resolved at run time.
        If sender Is Nothing OrElse sender.Parent Is Nothing Then Return
        Select Case sender.Name

            Case "TypeFour"
                ' The selected tab's caption becomes the type text when that text is non-empty.
                ' When it is empty, the caption falls back to the file-name text. For example,
                ' TypeFour "Plomberie" names the tab "Plomberie", and clearing it restores
                ' NomFicheFour's text. And evaluates both conditions, and the null check is
                ' repeated in the Else branch so that a missing selected tab changes nothing.
                If TypeFour.Text <> "" And TabsFour.SelectedTab Is Nothing = False Then
                    TabsFour.SelectedTab.Text = TypeFour.Text
                Else
                    If TabsFour.SelectedTab Is Nothing = False Then
                        TabsFour.SelectedTab.Text = NomFicheFour.Text
                    End If

                End If

            ' The same caption rule for the ST category, with NomFicheST as the fallback.
            Case "TypeST"
                If TypeST.Text <> "" And TabsST.SelectedTab Is Nothing = False Then
                    TabsST.SelectedTab.Text = TypeST.Text
                Else
                    If TabsST.SelectedTab Is Nothing = False Then
                        TabsST.SelectedTab.Text = NomFicheST.Text
                    End If
                End If

            ' The same caption rule for the Pro category, with NomFichePro as the fallback.
            Case "TypePro"
                If TypePro.Text <> "" And TabsPro.SelectedTab Is Nothing = False Then
                    TabsPro.SelectedTab.Text = TypePro.Text
                Else
                    If TabsPro.SelectedTab Is Nothing = False Then
                        TabsPro.SelectedTab.Text = NomFichePro.Text
                    End If

                End If
        End Select

    End Sub


End Class
