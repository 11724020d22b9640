' Handles the contact buttons and contact tab strips of the project form, for six groups: Client,
' Ass, Exp, Four, ST and Pro. A contact button opens the Contacts dialog in project-insertion
' mode, copies the chosen record's name into that group's fields and passes the group's controls
' to rechercheContact. An insert button adds a "Nouveau" tab and an empty cardStruct to the
' group's card list together, so both grow by one. refreshGroups rebuilds the group box captions
' from the tab texts.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Image
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Shared
Imports Infragistics.Win

Partial Public Class InfosProjet
    Inherits System.Windows.Forms.Form


#Region "Boutons Contacts"
    ''' <summary>
    ''' Shared handler for the six OuvrirFenContact buttons, routed by the sender's Name, so a
    ''' button whose Name matches no case does nothing after the dialog closes. The Using block
    ''' disposes the dialog only after its selected values have been read.
    ''' </summary>
    Private Sub OuvrirFenContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Using frmContact As New Contacts
        frmContact.modeInsertionProjet = True
        frmContact.ShowDialog()

        ' An empty name means no record was chosen in the dialog, so no field is changed.
        If frmContact.nomFicheSelectionnee <> "" Then
            ' A null sender leaves here, after the dialog has already been shown, because the
            ' DirectCast below needs a button.
            If sender Is Nothing Then Exit Sub

            ' DirectCast throws if the sender is anything other than an UltraButton.
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "OuvrirFenContactClient"
                    ' The selected name goes into the name box first, and that box is the first
                    ' control handed to rechercheContact with the rest of the group's fields and
                    ' its tab strip.
                    NomFicheClient.Text = frmContact.nomFicheSelectionnee
                    rechercheContact(False, NomFicheClient, NomCompagnieClient, PrenomPersonneClient, NomPersonneClient, PosteClient, NoRueClient, VilleClient, ProvinceClient, PaysClient, CodePostalClient, TelTravailClient, TelMaisonClient, CellClient, FaxClient, CourrielClient, NotesClient, wwwClient, TelTravail2Client, PosteTravailClient, PosteTravail2Client, TabsClient)
                Case "OuvrirFenContactAss"
                    NomFicheAss.Text = frmContact.nomFicheSelectionnee
                    rechercheContact(False, NomFicheAss, NomCompagnieAss, PrenomPersonneAss, NomPersonneAss, PosteAss, NoRueAss, VilleAss, ProvinceAss, PaysAss, CodePostalAss, TelTravailAss, TelMaisonAss, CellAss, FaxAss, CourrielAss, NotesAss, wwwAss, TelTravail2Ass, PosteTravailAss, PosteTravail2Ass, TabsAss)
                Case "OuvrirFenContactExp"
                    NomFicheExp.Text = frmContact.nomFicheSelectionnee
                    rechercheContact(False, NomFicheExp, NomCompagnieExp, PrenomPersonneExp, NomPersonneExp, PosteExp, NoRueExp, VilleExp, ProvinceExp, PaysExp, CodePostalExp, TelTravailExp, TelMaisonExp, CellExp, FaxExp, CourrielExp, NotesExp, wwwExp, TelTravail2Exp, PosteTravailExp, PosteTravail2Exp, TabsExp)
                Case "OuvrirFenContactFour"
                    NomFicheFour.Text = frmContact.nomFicheSelectionnee
                    ' Only the Four, ST and Pro cases also copy the selected subcategory, into
                    ' that group's Type box.
                    TypeFour.Text = frmContact.nomSCategSelectionnee
                    rechercheContact(False, NomFicheFour, NomCompagnieFour, PrenomPersonneFour, NomPersonneFour, PosteFour, NoRueFour, VilleFour, ProvinceFour, PaysFour, CodePostalFour, TelTravailFour, TelMaisonFour, CellFour, FaxFour, CourrielFour, NotesFour, wwwFour, TelTravail2Four, PosteTravailFour, PosteTravail2Four, TabsFour)
                Case "OuvrirFenContactST"
                    NomFicheST.Text = frmContact.nomFicheSelectionnee
                    TypeST.Text = frmContact.nomSCategSelectionnee
                    rechercheContact(False, NomFicheST, NomCompagnieST, PrenomPersonneST, NomPersonneST, PosteST, NoRueST, VilleST, ProvinceST, PaysST, CodePostalST, TelTravailST, TelMaisonST, CellST, FaxST, CourrielST, NotesST, wwwST, TelTravail2ST, PosteTravailST, PosteTravail2ST, TabsST)
                Case "OuvrirFenContactPro"
                    TypePro.Text = frmContact.nomSCategSelectionnee
                    NomFichePro.Text = frmContact.nomFicheSelectionnee
                    rechercheContact(False, NomFichePro, NomCompagniePro, PrenomPersonnePro, NomPersonnePro, PostePro, NoRuePro, VillePro, ProvincePro, PaysPro, CodePostalPro, TelTravailPro, TelMaisonPro, CellPro, FaxPro, CourrielPro, NotesPro, wwwPro, TelTravail2Pro, PosteTravailPro, PosteTravail2Pro, TabsPro)
            End Select
        End If
        End Using
    End Sub

#End Region

#Region "Onglets contacts"
    ''' <summary>
    ''' Client, Ass and Exp captions are singular when their strip has exactly one tab and plural
    ''' otherwise. The "Nouveau" tab counts toward that but its text is never listed. Example: tabs
    ''' "Dupont" and "Nouveau" give count 2, then "Clients:     Dupont, ", trimmed to "Clients:
    ''' Dupont".
    ''' </summary>
    Sub refreshGroups()
        If TabsClient.Tabs.Count = 1 Then
            GroupClient.Text = "Client:     "
        Else
            GroupClient.Text = "Clients:     "
        End If

        For Each onglet As UltraTab In TabsClient.Tabs
            If onglet.Text <> "Nouveau" Then GroupClient.Text += onglet.Text + ", " ' ON efface tout sauf le contact "Nouveau" qui sert juste à avoir des métadonnées.
        Next
        ' Cutting two characters removes the last ", ". When no name was appended, it removes two
        ' of the prefix's trailing spaces instead. The prefix is always longer than two
        ' characters, so Substring cannot fail.
        GroupClient.Text = GroupClient.Text.Substring(0, (GroupClient.Text.Length) - 2)

        If TabsAss.Tabs.Count = 1 Then
            GroupAss.Text = "Assureur:     "
        Else
            GroupAss.Text = "Assureurs:     "
        End If
        For Each onglet As UltraTab In TabsAss.Tabs
            If onglet.Text <> "Nouveau" Then GroupAss.Text += onglet.Text + ", " ' ON efface tout sauf le contact "Nouveau" qui sert juste à avoir des métadonnées.
        Next
        GroupAss.Text = GroupAss.Text.Substring(0, (GroupAss.Text.Length) - 2)

        If TabsExp.Tabs.Count = 1 Then
            GroupExp.Text = "Expert:     "
        Else
            GroupExp.Text = "Experts:     "
        End If
        For Each onglet As UltraTab In TabsExp.Tabs
            If onglet.Text <> "Nouveau" Then GroupExp.Text += onglet.Text + ", " ' ON efface tout sauf le contact "Nouveau" qui sert juste à avoir des métadonnées.
        Next
        GroupExp.Text = GroupExp.Text.Substring(0, (GroupExp.Text.Length) - 2)

        ' These three groups get fixed captions, with no names and no singular or plural form.
        GroupFour.Text = "Fournisseurs"
        GroupST.Text = "Sous-traitants"
        GroupPro.Text = "Professionnels"
    End Sub
    ''' <summary>
    ''' Routed by the button's Name like the contact buttons. Each case appends one "Nouveau" tab
    ''' and one empty cardStruct to that group's list, so the tab count and the card list length
    ''' both grow by one.
    ''' </summary>
    Private Sub Inserer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "InsererClient"
                Dim newOnglet As UltraTab
                newOnglet = TabsClient.Tabs.Add
                ' "Nouveau" is the placeholder text that refreshGroups leaves out of the captions.
                newOnglet.Text = "Nouveau"

                cardsClient.Add(New cardStruct) ' on ajoute une carte vide
                ' The new tab is selected only after its card has been added to the list.
                newOnglet.Selected = True
            Case "InsererAss"
                Dim newOnglet As UltraTab
                newOnglet = TabsAss.Tabs.Add
                newOnglet.Text = "Nouveau"

                cardsAss.Add(New cardStruct) ' on ajoute une carte vide
                newOnglet.Selected = True
            Case "InsererExp"
                Dim newOnglet As UltraTab
                newOnglet = TabsExp.Tabs.Add
                newOnglet.Text = "Nouveau"

                cardsExp.Add(New cardStruct) ' on ajoute une carte vide
                newOnglet.Selected = True
            Case "InsererPro"
                Dim newOnglet As UltraTab
                newOnglet = TabsPro.Tabs.Add
                newOnglet.Text = "Nouveau"

                cardsPro.Add(New cardStruct) ' on ajoute une carte vide
                newOnglet.Selected = True
            Case "InsererFour"
                Dim newOnglet As UltraTab
                newOnglet = TabsFour.Tabs.Add
                newOnglet.Text = "Nouveau"

                cardsFour.Add(New cardStruct) ' on ajoute une carte vide
                newOnglet.Selected = True
            Case "InsererST"
                Dim newOnglet As UltraTab
                newOnglet = TabsST.Tabs.Add
                newOnglet.Text = "Nouveau"

                cardsST.Add(New cardStruct) ' on ajoute une carte vide
                newOnglet.Selected = True
        End Select
    End Sub


#End Region

End Class
