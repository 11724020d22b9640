' Edits a project's details and its six groups of contact cards in a modal form, then saves both
' through the facade. refreshTabs rebuilds each tab control from its card list, one tab per card,
' and BoutonOK_Click runs every tab control through Tabs_SelectedTabChanging before passing all
' six lists to facade.saveContactsProjet and the text fields to facade.modifierInfosProj. The
' form-level flag fermeAvecOK records whether closing came from the OK path, and the Closing
' handler uses it to decide whether to ask about unsaved changes. cardStruct is the record held in
' each card list.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors


Partial Public Class InfosProjet
    Inherits System.Windows.Forms.Form

    Public WithEvents description As UltraTextEditor
    Public WithEvents typeProjet As UltraComboEditor
    Public WithEvents typeBatiment As UltraComboEditor

    ''' <summary>
    ''' Each of the six tab controls is passed to Tabs_SelectedTabChanging with no event args before
    ''' anything is saved, so whatever that handler does for the current tab is done before the card
    ''' lists are read. fermeAvecOK is set before Me.Close because the Closing handler runs inside
    ''' Close and checks it.
    ''' </summary>
    Private Sub BoutonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonOK.Click

        Tabs_SelectedTabChanging(TabsClient, Nothing)
        Tabs_SelectedTabChanging(TabsAss, Nothing)
        Tabs_SelectedTabChanging(TabsExp, Nothing)
        Tabs_SelectedTabChanging(TabsPro, Nothing)
        Tabs_SelectedTabChanging(TabsFour, Nothing)
        Tabs_SelectedTabChanging(TabsST, Nothing)

        facade.saveContactsProjet(cardsClient, cardsAss, cardsExp, cardsPro, cardsFour, cardsST)

        facade.modifierInfosProj(noProjet.Text, noProjetExt.Text, description.Text, typeProjet.Text, typeBatiment.Text, _
                                 NoRueProjet.Text, VilleProjet.Text, ProvinceProjet.Text, _
                                 PaysProjet.Text, CodePostalProjet.Text, PreparePar.Text)
      
        fermeAvecOK = True
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds all six tab controls from their card lists, one tab per card in list order, and
    ''' each element must be a cardStruct or CType throws. A card with an empty nomFiche gets the
    ''' label "Nouveau", so a list holding cards named "" and "Chantier" produces the tabs "Nouveau"
    ''' and "Chantier". An empty list leaves its control with no tabs.
    ''' </summary>
    Public Sub refreshTabs()
        'Creation des tabs clients
        Me.TabsClient.Tabs.Clear()

        For i As Integer = 0 To cardsClient.Count - 1
            If CType(cardsClient(i), Gartetec.cardStruct).nomFiche = "" Then
                Me.TabsClient.Tabs.Add().Text = "Nouveau"
            Else
                Me.TabsClient.Tabs.Add().Text = CType(cardsClient(i), Gartetec.cardStruct).nomFiche
            End If

            ' SelectedTab is cleared and the handler is called with the tab just added at index i,
            ' which keeps tab i paired with card i.
            Me.TabsClient.SelectedTab = Nothing
            Me.Tabs_SelectedTabChanging(TabsClient, New SelectedTabChangingEventArgs(Me.TabsClient.Tabs.Item(i)))
        Next i

        Me.TabsAss.Tabs.Clear()

        For i As Integer = 0 To cardsAss.Count - 1
            If CType(cardsAss(i), Gartetec.cardStruct).nomFiche = "" Then
                Me.TabsAss.Tabs.Add().Text = "Nouveau"
            Else
                Me.TabsAss.Tabs.Add().Text = CType(cardsAss(i), Gartetec.cardStruct).nomFiche
            End If

            Me.TabsAss.SelectedTab = Nothing
            Me.Tabs_SelectedTabChanging(TabsAss, New SelectedTabChangingEventArgs(Me.TabsAss.Tabs.Item(i)))
        Next i

        Me.TabsExp.Tabs.Clear()

        For i As Integer = 0 To cardsExp.Count - 1
            If CType(cardsExp(i), Gartetec.cardStruct).nomFiche = "" Then
                Me.TabsExp.Tabs.Add().Text = "Nouveau"
            Else
                Me.TabsExp.Tabs.Add().Text = CType(cardsExp(i), Gartetec.cardStruct).nomFiche
            End If
            Me.TabsExp.SelectedTab = Nothing
            Me.Tabs_SelectedTabChanging(TabsExp, New SelectedTabChangingEventArgs(Me.TabsExp.Tabs.Item(i)))
        Next i

        Me.TabsPro.Tabs.Clear()

        For i As Integer = 0 To cardsPro.Count - 1
            If CType(cardsPro(i), Gartetec.cardStruct).nomFiche = "" Then
                Me.TabsPro.Tabs.Add().Text = "Nouveau"
            Else
                Me.TabsPro.Tabs.Add().Text = CType(cardsPro(i), Gartetec.cardStruct).nomFiche
            End If

            Me.TabsPro.SelectedTab = Nothing
            Me.Tabs_SelectedTabChanging(TabsPro, New SelectedTabChangingEventArgs(Me.TabsPro.Tabs.Item(i)))
        Next i

        Me.TabsFour.Tabs.Clear()

        For i As Integer = 0 To cardsFour.Count - 1
            If CType(cardsFour(i), Gartetec.cardStruct).nomFiche = "" Then
                Me.TabsFour.Tabs.Add().Text = "Nouveau"
            Else
                Me.TabsFour.Tabs.Add().Text = CType(cardsFour(i), Gartetec.cardStruct).nomFiche
            End If

            Me.TabsFour.SelectedTab = Nothing
            Me.Tabs_SelectedTabChanging(TabsFour, New SelectedTabChangingEventArgs(Me.TabsFour.Tabs.Item(i)))
        Next i

        Me.TabsST.Tabs.Clear()

        For i As Integer = 0 To cardsST.Count - 1
            If CType(cardsST(i), Gartetec.cardStruct).nomFiche = "" Then
                Me.TabsST.Tabs.Add().Text = "Nouveau"
            Else
                Me.TabsST.Tabs.Add().Text = CType(cardsST(i), Gartetec.cardStruct).nomFiche
            End If
            Me.TabsST.SelectedTab = Nothing
            Me.Tabs_SelectedTabChanging(TabsST, New SelectedTabChangingEventArgs(Me.TabsST.Tabs.Item(i)))
        Next i

    End Sub

    ''' <summary>
    ''' Closing without OK asks whether to apply the changes. Yes saves through BoutonOK_Click,
    ''' Cancel keeps the form open by setting e.Cancel, and any other answer closes without saving.
    ''' </summary>
    Private Sub frmInfosProjet_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If fermeAvecOK = False Then
            Dim dialog As New CustomDialog()
            dialog.Xpic.Visible = False
            dialog.boutonAnnuler.Visible = True

            dialog.Text = "Appliquer les modifications?"
            dialog.Message.Text = "Désirez-vous appliquer les modifications avant de fermer la fenêtre?"

            dialog.ShowDialog()
            If dialog.DialogResult = Windows.Forms.DialogResult.Yes Then
                ' BoutonOK_Click sets fermeAvecOK before its own Close, so the Closing it triggers
                ' does not show this dialog again.
                BoutonOK_Click(Nothing, Nothing)
            ElseIf dialog.DialogResult = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the five client address fields with the project address. Nothing is copied the
    ''' other way.
    ''' </summary>
    Private Sub CopierAdresse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopierAdresse.Click
        NoRueClient.Text = NoRueProjet.Text
        VilleClient.Text = VilleProjet.Text
        ProvinceClient.Text = ProvinceProjet.Text
        PaysClient.Text = PaysProjet.Text
        CodePostalClient.Text = CodePostalProjet.Text
    End Sub
End Class

''' <summary>
''' Every field starts as an empty string, so checks such as nomFiche = "" in refreshTabs work on a
''' new card without a separate Nothing test.
''' </summary>
Public Class cardStruct
    Public type As String = ""
    Public nomFiche As String = ""
    Public NomCompagnie As String = ""
    Public PrenomPersonne As String = ""
    Public NomPersonne As String = ""
    Public Poste As String = ""
    Public NoRue As String = ""
    Public Ville As String = ""
    Public Province As String = ""
    Public Pays As String = ""
    Public CodePostal As String = ""
    Public TelTravail As String = ""
    Public telmaison As String = ""
    Public Cell As String = ""
    Public Fax As String = ""
    Public Courriel As String = ""
    Public Notes As String = ""
    Public www As String = ""
    Public TelTravail2 As String = ""
    Public PosteTravail As String = ""
    Public PosteTravail2 As String = ""

End Class
