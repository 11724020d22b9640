' Routes each toolbar and menu click of the main window to its action through one handler that
' switches on the clicked tool's key. Most report keys follow the same sequence: call dumpHD, show
' the shared progress window, flatten the Pieces tree into a list (each top-level node followed by
' whatever toutesLesNodes appends for it), pass that list to facade.setOrdreEtAncetres, then call
' facade.afficherRapport. The other keys open modal dialogs that are handed the shared facade and
' usually this form, toggle docked panes, or open and save projects. Saving first adds the elapsed
' session time to the facade's time counter, using the start tick held in VarGlob.heureOuverture.
' Two helpers open the help window and a WPF window that is located by its assembly and type name
' at run time.
Imports MathParserTK
Imports System.ServiceModel
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports LumenWorks.Framework.IO
Imports LumenWorks.Framework.IO.Csv
Imports Infragistics.Win.UltraWinDock
Imports Mono.Data
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions
Imports Infragistics.Win.UltraWinScrollBar
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinToolbars
Imports Microsoft.Ink
Imports System.Runtime.Serialization.Formatters

Partial Public Class MainBase
    Inherits System.Windows.Forms.Form

#Region "Toolclick"
    ''' <summary>
    ''' Single entry point for every tool of UltraToolbarsManager1. Keys that no Case matches fall
    ''' through the Select and do nothing.
    ''' </summary>
    Friend Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        'Enleve le focus de la grille
        Pieces.Focus()

        ' Some keys are short identifiers and others are the tool's visible text, such as "Ouvrir
        ' ..." and "Quitter". Renaming a tool's key in the designer silently disconnects its Case
        ' here.
        Select Case e.Tool.Key
            Case "InfoProjet"
                Dim Infos As New InfosProjet
                Infos.fenetrePrin = Me
                Infos.facade = facade
                Infos.ShowDialog()

            ' Template for the hierarchical reports. Each of the report cases below repeats these
            ' exact steps, and only the key or the extra facade call differs.
            Case "EvalCouts"
                dumpHD()
                VarGlob.pb.Message.Text = "Préparation de l'ordre hiérarchique"
                VarGlob.pb.UltraProgressBar1.Value = 0
                VarGlob.pb.Show()
                ' Lets the progress window paint before the tree walk blocks the UI thread.
                System.Windows.Forms.Application.DoEvents()
                Dim noeud1 As UltraTreeNode
                Dim listeTemp As System.Collections.ArrayList = New System.Collections.ArrayList
                ' Enumerates only the root level of Pieces. Deeper levels are reached through
                ' toutesLesNodes, which receives the same list to append to.
                Dim Enum3 As NodeEnumerator = Pieces.Nodes.GetEnumerator
                Do While Enum3.MoveNext
                    noeud1 = Enum3.Current
                    Dim tempgrande As Integer = VarGlob.pb.UltraProgressBar1.Value
                    ' The / operator divides in floating point and Math.Round uses banker's
                    ' rounding. With 3 roots the bar goes 0 to 33 to 66 to 99. With 8 roots, 12.5
                    ' rounds to 12, then 24.5 rounds to 24, and so on up to 96.
                    tempgrande = Math.Round(tempgrande + 100 / Pieces.Nodes.Count)
                    ' Keeps the value below 100. A single root would otherwise give 0 + 100 = 100,
                    ' which this line turns into 99.
                    If tempgrande >= 100 Then tempgrande = 99
                    VarGlob.pb.UltraProgressBar1.Value = tempgrande
                    'Ajoute le premier niveau
                    listeTemp.Add(noeud1)
                    'Puis ajoute les premiers sous-niveaux, etc.
                    toutesLesNodes(noeud1, listeTemp)
                Loop
                ' The facade must receive the ordered list before afficherRapport runs, because
                ' the report is produced after this call.
                facade.setOrdreEtAncetres(listeTemp)
                VarGlob.pb.Hide()
                ' The clicked key chooses the report. The list is passed a second time, and the
                ' two empty strings are the same placeholders used by most cases here.
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, listeTemp, False, "", "")

            ' Same sequence as EvalCouts; only the key handed to afficherRapport differs.
            Case "RapportNotes"
                dumpHD()
                VarGlob.pb.Message.Text = "Préparation de l'ordre hiérarchique"
                VarGlob.pb.UltraProgressBar1.Value = 0
                VarGlob.pb.Show()
                System.Windows.Forms.Application.DoEvents()
                Dim noeud1 As UltraTreeNode
                Dim listeTemp As System.Collections.ArrayList = New System.Collections.ArrayList
                Dim Enum3 As NodeEnumerator = Pieces.Nodes.GetEnumerator
                Do While Enum3.MoveNext
                    noeud1 = Enum3.Current
                    Dim tempgrande As Integer = VarGlob.pb.UltraProgressBar1.Value
                    tempgrande = Math.Round(tempgrande + 100 / Pieces.Nodes.Count)
                    If tempgrande >= 100 Then tempgrande = 99
                    VarGlob.pb.UltraProgressBar1.Value = tempgrande
                    'Ajoute le premier niveau
                    listeTemp.Add(noeud1)
                    'Puis ajoute les premiers sous-niveaux, etc.
                    toutesLesNodes(noeud1, listeTemp)
                Loop
                facade.setOrdreEtAncetres(listeTemp)
                VarGlob.pb.Hide()
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, listeTemp, False, "", "")

            ' Same sequence as EvalCouts, for this key.
            Case "EvalCoutsSansCouts"
                dumpHD()
                VarGlob.pb.Message.Text = "Préparation de l'ordre hiérarchique"
                VarGlob.pb.UltraProgressBar1.Value = 0
                VarGlob.pb.Show()
                System.Windows.Forms.Application.DoEvents()
                Dim noeud1 As UltraTreeNode
                Dim listeTemp As System.Collections.ArrayList = New System.Collections.ArrayList
                Dim Enum3 As NodeEnumerator = Pieces.Nodes.GetEnumerator
                Do While Enum3.MoveNext
                    noeud1 = Enum3.Current
                    Dim tempgrande As Integer = VarGlob.pb.UltraProgressBar1.Value
                    tempgrande = Math.Round(tempgrande + 100 / Pieces.Nodes.Count)
                    If tempgrande >= 100 Then tempgrande = 99
                    VarGlob.pb.UltraProgressBar1.Value = tempgrande
                    'Ajoute le premier niveau
                    listeTemp.Add(noeud1)
                    'Puis ajoute les premiers sous-niveaux, etc.
                    toutesLesNodes(noeud1, listeTemp)
                Loop
                facade.setOrdreEtAncetres(listeTemp)
                VarGlob.pb.Hide()
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, listeTemp, False, "", "")

            ' Same sequence as EvalCouts, for this key.
            Case "EvalCoutsSousTotal"
                dumpHD()
                VarGlob.pb.Message.Text = "Préparation de l'ordre hiérarchique"
                VarGlob.pb.UltraProgressBar1.Value = 0
                VarGlob.pb.Show()
                System.Windows.Forms.Application.DoEvents()
                Dim noeud1 As UltraTreeNode
                Dim listeTemp As System.Collections.ArrayList = New System.Collections.ArrayList
                Dim Enum3 As NodeEnumerator = Pieces.Nodes.GetEnumerator
                Do While Enum3.MoveNext
                    noeud1 = Enum3.Current
                    Dim tempgrande As Integer = VarGlob.pb.UltraProgressBar1.Value
                    tempgrande = Math.Round(tempgrande + 100 / Pieces.Nodes.Count)
                    If tempgrande >= 100 Then tempgrande = 99
                    VarGlob.pb.UltraProgressBar1.Value = tempgrande
                    'Ajoute le premier niveau
                    listeTemp.Add(noeud1)
                    'Puis ajoute les premiers sous-niveaux, etc.
                    toutesLesNodes(noeud1, listeTemp)
                Loop
                facade.setOrdreEtAncetres(listeTemp)
                VarGlob.pb.Hide()
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, listeTemp, False, "", "")

            ' Same sequence as EvalCouts, for this key.
            Case "EvalCoutsSansCoutsNiQt"
                dumpHD()
                VarGlob.pb.Message.Text = "Préparation de l'ordre hiérarchique"
                VarGlob.pb.UltraProgressBar1.Value = 0
                VarGlob.pb.Show()
                System.Windows.Forms.Application.DoEvents()
                Dim noeud1 As UltraTreeNode
                Dim listeTemp As System.Collections.ArrayList = New System.Collections.ArrayList
                Dim Enum3 As NodeEnumerator = Pieces.Nodes.GetEnumerator
                Do While Enum3.MoveNext
                    noeud1 = Enum3.Current
                    Dim tempgrande As Integer = VarGlob.pb.UltraProgressBar1.Value
                    tempgrande = Math.Round(tempgrande + 100 / Pieces.Nodes.Count)
                    If tempgrande >= 100 Then tempgrande = 99
                    VarGlob.pb.UltraProgressBar1.Value = tempgrande
                    'Ajoute le premier niveau
                    listeTemp.Add(noeud1)
                    'Puis ajoute les premiers sous-niveaux, etc.
                    toutesLesNodes(noeud1, listeTemp)
                Loop
                facade.setOrdreEtAncetres(listeTemp)
                VarGlob.pb.Hide()
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, listeTemp, False, "", "")

            ' Same sequence as EvalCouts, for this key.
            Case "EvalCoutsSansQt"
                dumpHD()
                VarGlob.pb.Message.Text = "Préparation de l'ordre hiérarchique"
                VarGlob.pb.UltraProgressBar1.Value = 0
                VarGlob.pb.Show()
                System.Windows.Forms.Application.DoEvents()
                Dim noeud1 As UltraTreeNode
                Dim listeTemp As System.Collections.ArrayList = New System.Collections.ArrayList
                Dim Enum3 As NodeEnumerator = Pieces.Nodes.GetEnumerator
                Do While Enum3.MoveNext
                    noeud1 = Enum3.Current
                    Dim tempgrande As Integer = VarGlob.pb.UltraProgressBar1.Value
                    tempgrande = Math.Round(tempgrande + 100 / Pieces.Nodes.Count)
                    If tempgrande >= 100 Then tempgrande = 99
                    VarGlob.pb.UltraProgressBar1.Value = tempgrande
                    'Ajoute le premier niveau
                    listeTemp.Add(noeud1)
                    'Puis ajoute les premiers sous-niveaux, etc.
                    toutesLesNodes(noeud1, listeTemp)
                Loop
                facade.setOrdreEtAncetres(listeTemp)
                VarGlob.pb.Hide()
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, listeTemp, False, "", "")

            ' Same sequence as EvalCouts, except that calculeCoutPC runs in between.
            Case "CoutPC"
                dumpHD()
                VarGlob.pb.Message.Text = "Préparation de l'ordre hiérarchique"
                VarGlob.pb.UltraProgressBar1.Value = 0
                VarGlob.pb.Show()
                System.Windows.Forms.Application.DoEvents()
                Dim noeud1 As UltraTreeNode
                Dim listeTemp As System.Collections.ArrayList = New System.Collections.ArrayList
                Dim Enum3 As NodeEnumerator = Pieces.Nodes.GetEnumerator
                Do While Enum3.MoveNext
                    noeud1 = Enum3.Current
                    Dim tempgrande As Integer = VarGlob.pb.UltraProgressBar1.Value
                    tempgrande = Math.Round(tempgrande + 100 / Pieces.Nodes.Count)
                    If tempgrande >= 100 Then tempgrande = 99
                    VarGlob.pb.UltraProgressBar1.Value = tempgrande
                    'Ajoute le premier niveau
                    listeTemp.Add(noeud1)
                    'Puis ajoute les premiers sous-niveaux, etc.
                    toutesLesNodes(noeud1, listeTemp)
                Loop
                facade.setOrdreEtAncetres(listeTemp)
                ' Runs after setOrdreEtAncetres and before the report is shown, so the calculation
                ' comes after the facade has received the ordered node list.
                facade.calculeCoutPC()
                VarGlob.pb.Hide()
                ' The literal "CoutPC" is identical to the matched key, so this call behaves like
                ' the others that pass e.Tool.Key.
                facade.afficherRapport("CoutPC", VerificationErreurs, listeTemp, False, "", "")

            ' Five category report keys share one sequence; each key is passed on unchanged to
            ' afficherRapport.
            Case "Categ", "CategPaquet", "CategDivRpt", "CategResume", "RptCategsDivsTotauxSeulement"
                dumpHD()
                VarGlob.pb.Message.Text = "Préparation de l'ordre hiérarchique"
                VarGlob.pb.UltraProgressBar1.Value = 0
                VarGlob.pb.Show()
                System.Windows.Forms.Application.DoEvents()
                Dim noeud1 As UltraTreeNode
                Dim listeTemp As System.Collections.ArrayList = New System.Collections.ArrayList
                Dim Enum3 As NodeEnumerator = Pieces.Nodes.GetEnumerator
                Do While Enum3.MoveNext
                    noeud1 = Enum3.Current
                    Dim tempgrande As Integer = VarGlob.pb.UltraProgressBar1.Value
                    tempgrande = Math.Round(tempgrande + 100 / Pieces.Nodes.Count)
                    If tempgrande >= 100 Then tempgrande = 99
                    VarGlob.pb.UltraProgressBar1.Value = tempgrande
                    'Ajoute le premier niveau
                    listeTemp.Add(noeud1)
                    'Puis ajoute les premiers sous-niveaux, etc.
                    toutesLesNodes(noeud1, listeTemp)
                Loop
                facade.setOrdreEtAncetres(listeTemp)
                VarGlob.pb.Hide()
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, listeTemp, False, "", "")


                'Menu Aide:
            Case "À propos de Gartetec"
                ' afficheLicenceInfo runs before Show, and Show is modeless, so the main window
                ' stays usable while the splash is open.
                Dim winSplash As New Splash()
                winSplash.afficheLicenceInfo()
                winSplash.Status.Text = "www.estimation.example"
                winSplash.Show()

            Case "Aide sur les fonctions de base"
                ' Reuses the Aide button's click handler, passing that button as sender, so the
                ' tool and the button open the same help window.
                Aide_Click(Aide, EventArgs.Empty)

            Case "Support technique..."
                ' Opens a fixed page through the program's Util helper; nothing from the project
                ' is sent.
                Util.ouvrirLien("http://www.estimation.example/rejoindre.aspx")

            Case "demoEnLigne"
                Util.ouvrirLien("http://www.estimation.example/logiciel-estimation-demo.aspx")

            ' The three summary reports skip the tree walk and pass Nothing in place of the node
            ' list.
            Case "Resume"
                dumpHD()
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, Nothing, False, "", "")
            Case "ResumeSansDetails"
                dumpHD()
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, Nothing, False, "", "")
            Case "ResumeContrat"
                dumpHD()
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, Nothing, False, "", "")

            ' Builds and registers the ordered list exactly like EvalCouts, but afficherRapport
            ' then receives Nothing. The ordering reaches the report only through
            ' setOrdreEtAncetres.
            Case "Photos"
                dumpHD()
                VarGlob.pb.Message.Text = "Préparation de l'ordre hiérarchique"
                VarGlob.pb.UltraProgressBar1.Value = 0
                VarGlob.pb.Show()
                System.Windows.Forms.Application.DoEvents()
                Dim noeud1 As UltraTreeNode
                Dim listeTemp As System.Collections.ArrayList = New System.Collections.ArrayList
                Dim Enum3 As NodeEnumerator = Pieces.Nodes.GetEnumerator
                Do While Enum3.MoveNext
                    noeud1 = Enum3.Current
                    Dim tempgrande As Integer = VarGlob.pb.UltraProgressBar1.Value
                    tempgrande = Math.Round(tempgrande + 100 / Pieces.Nodes.Count)
                    If tempgrande >= 100 Then tempgrande = 99
                    VarGlob.pb.UltraProgressBar1.Value = tempgrande
                    'Ajoute le premier niveau
                    listeTemp.Add(noeud1)
                    'Puis ajoute les premiers sous-niveaux, etc.
                    toutesLesNodes(noeud1, listeTemp)
                Loop
                facade.setOrdreEtAncetres(listeTemp)
                VarGlob.pb.Hide()
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, Nothing, False, "", "")

            ' Like the summaries: dumpHD, then the report, with no node list.
            Case "Page couverture"
                dumpHD()
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, Nothing, False, "", "")

            ' The only case whose last afficherRapport argument is a file path. On Cancel nothing
            ' is printed and repertoireRTF stays unchanged.
            Case "rtffile"
                dumpHD()
                Dim fichierWordRTF As New OpenFileDialog()

                ' Sets the open Dialog's title
                fichierWordRTF.Title = "Choisir un fichier Word RTF"

                ' Sets the open Dialog's default file extension.
                fichierWordRTF.DefaultExt = "rtf"

                ' Sets the open Dialog's file filter text.
                fichierWordRTF.Filter = "Fichiers Word RTF (*.rtf)|*.rtf|Tous les fichiers (*.*)|*.*"

                'Default directory selon le dernier utilisé pour ouvrir ou enregistrer un projet
                If VarGlob.repertoireRTF = "" Then
                    ' With no remembered RTF folder yet, the dialog starts in the most recent
                    ' project folder.
                    fichierWordRTF.InitialDirectory = VarGlob.repertoireRecent
                Else
                    ' Once an RTF file has been picked, its folder is reused the next time.
                    fichierWordRTF.InitialDirectory = VarGlob.repertoireRTF
                End If

                ' Tests whether the user's choice was "OK" or "Cancel." 
                If System.Windows.Forms.DialogResult.OK = fichierWordRTF.ShowDialog() Then

                    'On sauvegarde le répertoire utilisé pour le prochain enregistrement
                    VarGlob.repertoireRTF = Path.GetDirectoryName(fichierWordRTF.FileName)

                    'On imprime le rapport
                    facade.afficherRapport(e.Tool.Key, VerificationErreurs, Nothing, False, "", fichierWordRTF.FileName)
                End If
            ' Unlike the other reports, BDItems does not call dumpHD first.
            Case "BDItems"
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, Nothing, False, "", "")

            Case "Formes"
                dumpHD()
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, Nothing, False, "", "")

            ' No dumpHD call here either, so this report is built from the facade in its current
            ' state.
            Case "RapportContacts"
                facade.afficherRapport(e.Tool.Key, VerificationErreurs, Nothing, False, "", "")

            ' The combining window is created once and kept in fenCombiner. A form closed after
            ' ShowDialog is hidden rather than disposed, so later clicks reopen the same instance
            ' with its earlier state.
            Case "combiner"
                If fenCombiner Is Nothing Then
                    fenCombiner = New CombinerRapports
                    fenCombiner.facade = facade
                    fenCombiner.main = Me
                    fenCombiner.Owner = Me
                End If
                fenCombiner.ShowDialog()

                'Menu Fichier:
            Case "Nouveau Projet"
                nouveauProjet(False)

            Case "Ouvrir ..."
                Try

                    ' Any exception while opening is shown with its full text and stack trace, and
                    ' the application continues with whatever project was already loaded.
                    ouvrirProjet()

                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "Erreur")
                End Try

            ' After the counter update, enregistrerProjet saves the project.
            Case "Enregistrer"

                ' Ajout du temps ouvert juste avant l'enregistrement
                Dim compteur As Long = facade.getCompteurTemps
                ' Ticks are 100-nanosecond units. Ten minutes open adds 6,000,000,000 to the
                ' stored counter before saving. The clock restarts so the next save adds only the time after this one.
                compteur += DateTime.Now.Ticks - VarGlob.heureOuverture
                VarGlob.heureOuverture = DateTime.Now.Ticks
                facade.setCompteurTemps(compteur)

                enregistrerProjet()

            ' Applies the same time accounting as Enregistrer, so both save paths add only the
            ' time since the last save or reset.
            Case "Enregistrer sous..."

                ' Ajout du temps ouvert juste avant l'enregistrement
                Dim compteur As Long = facade.getCompteurTemps
                ' Adds the elapsed ticks since the previous save, reset or opening to the stored
                ' counter.
                compteur += DateTime.Now.Ticks - VarGlob.heureOuverture
                VarGlob.heureOuverture = DateTime.Now.Ticks
                facade.setCompteurTemps(compteur)

                enregistrerProjetSous()

            Case "FichiersRecents"
                ' The key of the list item that was clicked identifies which recent project to
                ' open.
                ouvrirProjetRecent(e.ListToolItem.Key)

            Case "Notes"
                Dim note As New BlocNote
                note.facade = facade
                note.ShowDialog()

            Case "Verifier"
                ' The pane is made visible before the check runs. The click handler is then called
                ' with Nothing for both arguments, so it must not read sender or e.
                UltraDockManager1.ControlPanes("Verification").Show()
                VerificationBouton_Click(Nothing, Nothing)

            Case "Rechercher/remplacer"
                ' Closes the quantity and cost search pane first, so at most one of the two search
                ' panes is open.
                If UltraDockManager1.ControlPanes("RechercherQteCout").Closed = False Then UltraDockManager1.ControlPanes("RechercherQteCout").Close()
                UltraDockManager1.ControlPanes("Rechercher").Show()

            Case "RechercherQteCout"
                ' The reverse of Rechercher/remplacer: the text search pane is closed before this
                ' pane is shown.
                If UltraDockManager1.ControlPanes("Rechercher").Closed = False Then UltraDockManager1.ControlPanes("Rechercher").Close()
                UltraDockManager1.ControlPanes("RechercherQteCout").Show()
                ' Scrolls the piece properties window one line down before the active activity row
                ' is read.
                fenetreProprietesPiece.UltraScrollBar1.PerformAction(ScrollBarAction.LineDown)
                ' The description field is filled only when an activity row is active; otherwise
                ' it keeps its previous text.
                If Not fenetreProprietesPiece.TableauActivites.ActiveRow Is Nothing Then
                    DescriptionActivite.Text = CStr(fenetreProprietesPiece.TableauActivites.ActiveRow.Cells("Description").Value)
                End If

            ' The three state colours need an active node. Without one the click is ignored and
            ' modifierCouleur is not called.
            Case "EtatRouge"
                If Not Pieces.ActiveNode Is Nothing Then
                    modifierCouleur("Rouge")
                End If

            Case "EtatJaune"
                If Not Pieces.ActiveNode Is Nothing Then
                    modifierCouleur("Jaune")
                End If

            Case "EtatVert"
                If Not Pieces.ActiveNode Is Nothing Then
                    modifierCouleur("Vert")
                End If

            Case "Contacts"
                ouvrirFenetreContact()

            Case "Gestion des coûts"
                ' The three cost management dialogs each receive this form and the facade before
                ' being shown modally, after dumpHD has run.
                dumpHD()
                Dim gestion As New GestionCouts
                gestion.fenetrePrin = Me
                gestion.facade = facade
                gestion.ShowDialog()

            Case "conciliation"
                dumpHD()
                Dim gestion As New GestionCoutsEstimes
                gestion.fenetrePrin = Me
                gestion.facade = facade
                gestion.ShowDialog()

            Case "Depreciation"
                dumpHD()
                Dim gestion As New GestionCoutsDepreciation
                gestion.fenetrePrin = Me
                gestion.facade = facade
                gestion.ShowDialog()

            Case "MontrerCacherStatusBar"
                ' Toggles the status bar. The caption always names the next action, so it reads
                ' "Cacher" while the bar is visible.
                If UltraStatusBar1.Visible = True Then
                    UltraStatusBar1.Visible = False
                    CType(e.Tool, ButtonTool).SharedProps.Caption = "Montrer la barre d'état"
                Else
                    UltraStatusBar1.Visible = True
                    CType(e.Tool, ButtonTool).SharedProps.Caption = "Cacher la barre d'état"
                End If

            Case "Remettre le compteur de temps à zéro"
                Dim dialog As New CustomDialog
                ' The shared CustomDialog is reused for this question with its icon hidden.
                dialog.Xpic.Visible = False
                dialog.Message.Text = "Ceci remettra le temps passé sur le projet à zéro, voulez-vous continuer?"
                Dim reponse As DialogResult = dialog.ShowDialog()
                ' Only a Yes answer resets the counter, and the clock with it, as a change still to save. Any other result leaves them unchanged.
                If reponse = System.Windows.Forms.DialogResult.Yes Then facade.setCompteurTemps(0) : VarGlob.heureOuverture = DateTime.Now.Ticks : UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True

            ' The dialog gets the facade and this form, and the status bar statistics are
            ' recomputed only when it closes with OK.
            Case "Taxes"
                Dim Dialogue As New Taxes
                Dialogue.facade = facade
                Dialogue.fenetreprin = Me
                Dim result As DialogResult = Dialogue.ShowDialog

                If result = System.Windows.Forms.DialogResult.OK Then
                    'Met à jour les stats dans la barre d'état
                    updateStatusBar()
                End If

            ' Modal dialog given the facade and this form; no refresh follows it.
            Case "Échéanciers des versements..."
                Dim Dialogue As New Versements
                Dialogue.facade = facade
                Dialogue.fenetreprin = Me
                Dim result As DialogResult = Dialogue.ShowDialog

            ' Same pattern as Taxes: the status bar is updated only on OK.
            Case "Frais et profit..."
                Dim Dialogue As New FraisEtProfit
                Dialogue.facade = facade
                Dialogue.fenetreprin = Me
                Dim result As DialogResult = Dialogue.ShowDialog

                If result = System.Windows.Forms.DialogResult.OK Then
                    'Met à jour les stats dans la barre d'état
                    updateStatusBar()
                End If
            Case "Nettoyage"
                Dim nettoyage As New Nettoyage
                nettoyage.facade = facade
                ' This reads the active node's Tag only when a node is active when Nettoyage is
                ' chosen.
                If Not Pieces.ActiveNode Is Nothing Then
                    ' Hands the facade the active node's activities together with the activity
                    ' grid before the cleanup dialog opens.
                    facade.setListeActivites(CType(Pieces.ActiveNode.Tag, Node).Activites, fenetreProprietesPiece.TableauActivites)
                End If
                nettoyage.ShowDialog()
                ' If no node is active after cleanup, the first root node is activated so that the
                ' refresh below has a node to use.
                If Pieces.ActiveNode Is Nothing Then
                    Pieces.ActiveNode = Pieces.Nodes(0)
                End If
                ' Calls the tree's activation handler directly, as if the user had activated the
                ' node, so whatever it refreshes for a node is redone after cleanup.
                Pieces_AfterActivate(Nothing, New NodeEventArgs(Pieces.ActiveNode))

            Case "Ajuster les coûts de main d'oeuvre..."
                ' loadCategories runs after facade and fenetrePrin are assigned and before the
                ' dialog opens, so the categories are loaded while the dialog has its facade.
                Dim changeCoutUni As New ChangeCoutUni
                changeCoutUni.facade = facade
                changeCoutUni.fenetrePrin = Me
                changeCoutUni.loadCategories()
                changeCoutUni.ShowDialog()

            Case "Ajuster les coûts en général..."
                ouvrirChangeCoutGen()

            Case "Facturation"
                ' Only the facade is passed; this dialog receives no reference to the main window.
                Dim facturation As New Facturation
                facturation.facade = facade
                facturation.ShowDialog()

            Case "Importer une base de données d'items"
                importeBD()

            Case "Exporter la base de données d'items actuelle"
                exporteBD()

            Case "Importer un carnet d'adresses"
                importeContacts()

            Case "Exporter le carnet d'adresses actuel"
                exporteContacts()

            Case "Exporter la feuille de calcul actuelle"
                exporteFcalcul()

            Case "Importer une feuille de calcul"
                importeFcalcul()

            Case "Quitter"
                ' Close raises the form's normal closing events, so any handlers run exactly as
                ' they do for the window's own close button.
                Me.Close()

        End Select
    End Sub
#End Region

    ''' <summary>
    ''' The help on the basic functions (readme.rtf), from its tool and from the Aide button.
    ''' </summary>
    Friend Sub Aide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Aide.Click
        ' The namespace-qualified name is needed because Aide also names a control on this form,
        ' so an unqualified Aide would refer to that control instead of the window type.
        Dim fenAide As New Gartetec.Aide
        fenAide.ShowDialog()
    End Sub

    ''' <summary>
    ''' ChangeCoutGen is a WPF window, built in Gartetec.Wpf.dll beside the program, and opened by
    ''' its name.
    ''' </summary>
    Private Sub ouvrirChangeCoutGen()
        ' CreateInstance takes an assembly name and a full type name and returns a handle, and
        ' Unwrap gives the actual window. A missing assembly or type fails here at run time.
        Dim changeCoutGen As Object = Activator.CreateInstance("Gartetec.Wpf", "Gartetec.ChangeCoutGen").Unwrap()
        ' Late-bound member access on Object: facade, fenetrePrin and ShowDialog are resolved only
        ' when called, so a renamed member on the WPF side fails at run time rather than at
        ' compile time.
        changeCoutGen.facade = facade
        changeCoutGen.fenetrePrin = Me
        changeCoutGen.ShowDialog()
    End Sub

End Class
