' Lays out and drives the room-properties form: it wires shared handlers to the percentage and
' time editors, stacks three collapsible group boxes inside Panel1, and scrolls that panel with a
' custom scroll bar whenever the stack is taller than the form. redimensionne recomputes every
' size and runs on each form resize and each expand or collapse of a group. The cost grid's
' exit-edit handler validates typed values, falls back to 0 or the original value, and marks
' quantities changed by hand. The five location checkboxes (walls, ceiling, floor, perimeter,
' other) keep each other consistent, reset unused percentages to 100%, copy the result into the
' active activity row and then call ajusterQuantite. Each checkbox handler runs between
' removehandlers and addhandlers.
Imports System.Data.SQLite
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Drawing2D
Imports System.Threading.Thread
Imports Infragistics.Win.UltraWinEditors

Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on HandleCreated rather than Load. It attaches one shared routine per event to all four
    ''' percentage editors, and each routine tells the editors apart through its sender.
    ''' </summary>
    Private Sub frmProprietesPiece_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        'ici, on connecte un évènement AfterEnterEditMode sur chaque UltraTextEditor de pourcentage
        AddHandler CType(PourcentPlancherText, TextEditorControlBase).AfterEnterEditMode, AddressOf PourcentText_AfterEnterEditMode
        AddHandler CType(PourcentPlafondText, TextEditorControlBase).AfterEnterEditMode, AddressOf PourcentText_AfterEnterEditMode
        AddHandler CType(PourcentMursText, TextEditorControlBase).AfterEnterEditMode, AddressOf PourcentText_AfterEnterEditMode
        AddHandler CType(PourcentPerimetreText, TextEditorControlBase).AfterEnterEditMode, AddressOf PourcentText_AfterEnterEditMode

        'ici, on connecte le BeforeExitEditMode sur chaque UltraTextEditor de pourcentage
        AddHandler CType(PourcentPlancherText, TextEditorControlBase).BeforeExitEditMode, AddressOf PourcentText_BeforeExitEditMode
        AddHandler CType(PourcentPlafondText, TextEditorControlBase).BeforeExitEditMode, AddressOf PourcentText_BeforeExitEditMode
        AddHandler CType(PourcentMursText, TextEditorControlBase).BeforeExitEditMode, AddressOf PourcentText_BeforeExitEditMode
        AddHandler CType(PourcentPerimetreText, TextEditorControlBase).BeforeExitEditMode, AddressOf PourcentText_BeforeExitEditMode

        'Ici, on connecte le AfterCloseUp aux UltraCombo de pourcentage
        AddHandler PourcentPlancherText.AfterCloseUp, AddressOf PourcentText_AfterCloseUp
        AddHandler PourcentPlafondText.AfterCloseUp, AddressOf PourcentText_AfterCloseUp
        AddHandler PourcentMursText.AfterCloseUp, AddressOf PourcentText_AfterCloseUp
        AddHandler PourcentPerimetreText.AfterCloseUp, AddressOf PourcentText_AfterCloseUp

        'Ici, on connecte le KeyDown : si on tappe entrée dans un des combo box de temps ou de pourcentage, ça actualise la cellule du tableau
        AddHandler TempsQuantite.KeyDown, AddressOf tb_KeyDown
        AddHandler TempsNbHeuresParUni.KeyDown, AddressOf tb_KeyDown
        AddHandler PourcentPlancherText.KeyDown, AddressOf tb_KeyDown
        AddHandler PourcentPlafondText.KeyDown, AddressOf tb_KeyDown
        AddHandler PourcentMursText.KeyDown, AddressOf tb_KeyDown
        AddHandler PourcentPerimetreText.KeyDown, AddressOf tb_KeyDown

        ' Called last, once the editor events are in place. The CheckedChanged handlers below have
        ' no Handles clause, and each of them ends by calling addhandlers again.
        addhandlers()
    End Sub

    'sub générique pour valider par entrée dans un masked edit ou un texteditor: déclencher l'exiteditmode qui lui même déclenche le beforeexit
    Protected Sub tb_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Every control wired here must derive from TextEditorControlBase, or the CType cast
        ' throws InvalidCastException.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' The value is applied without forcing the exit, so a BeforeExitEditMode handler can
            ' still cancel it and keep the user in the field.
            CType(sender, TextEditorControlBase).Editor.ExitEditMode(False, True)
            ' Marking the key handled keeps the Enter from being processed any further by the
            ' control.
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' The bar's value is the number of pixels Panel1 is moved up. For example, a value of 120
    ''' places the panel at Y = -120, which shows the part of the stack below the top 120 pixels.
    ''' </summary>
    Protected Sub UltraScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles UltraScrollBar1.Scroll
        ' on déplace tout les éléments rangés dans le panel1
        Panel1.Location = New Point(Panel1.Location.X, -e.NewValue)
    End Sub

    'Ici, on modifie la largeur des groupbox en fonction de la largeur de la fenetre
    Public Sub redimensionne()
        ' The groups get the form's width but never less than 796. For example, a 650-wide form
        ' still gets 796-wide groups, and its right part is cut off.
        If Me.Width > 796 Then
            listeActivitesGrp.Width = Me.Width
            schemaGrp.Width = Me.Width
            detailsActivitesGrp.Width = Me.Width
        Else
            listeActivitesGrp.Width = 796
            schemaGrp.Width = 796
            detailsActivitesGrp.Width = 796
        End If


        'Ici, on modifie la hauteur de la grille des activioté : on l'agrandit si il reste de la place
        'on définit une hauteur minimum au groupe de liste des activitées

        If (Me.Size.Height - detailsActivitesGrp.Size.Height - (-CShort(schemaGrp.Visible)) * schemaGrp.Size.Height) - 3 * dpiScaleGlob > 200 * dpiScaleGlob Then
            listeActivitesGrp.Size = New Size(listeActivitesGrp.Size.Width, (Me.Size.Height - detailsActivitesGrp.Size.Height - (-CShort(schemaGrp.Visible)) * schemaGrp.Size.Height - 3 * dpiScaleGlob))
        Else
            ' When the space left is 200·dpi or less, the list keeps a minimum height of 200·dpi.
            ' For example, a form 600 high with the same groups leaves 47, so the list stays at
            ' 200 and the stack overflows the form.
            listeActivitesGrp.Size = New Size(listeActivitesGrp.Size.Width, (200) * dpiScaleGlob)
        End If

        'Et, bien sur, on re-règle la tableau de bor en conséquence
        TableauActivites.Size = New Size(listeActivitesGrp.Size.Width - 5 * dpiScaleGlob, listeActivitesGrp.Size.Height - TableauActivites.Location.Y - 49 * dpiScaleGlob)

        ' Panel1 is made exactly as tall as the stacked groups plus a 3·dpi gap, using the same
        ' visible-schema term, so it can be taller than the form.
        Panel1.Size = New Size(Me.Size.Width, (listeActivitesGrp.Size.Height + detailsActivitesGrp.Size.Height + (-CShort(schemaGrp.Visible)) * schemaGrp.Size.Height + 3 * dpiScaleGlob))

        ' The scroll bar appears only when the overflow exceeds 20·dpi. A smaller overflow is left
        ' unscrollable, with the panel pinned at the top.
        If Panel1.Size.Height - Me.Size.Height > 20 * dpiScaleGlob Then
            FlowLayoutPanel.Margins.Right = 5 * dpiScaleGlob
            UltraScrollBar1.Visible = True
            UltraScrollBar1.Maximum = Panel1.Size.Height - Me.Size.Height
            ' The overflow plus LargeChange is used as Maximum, because with standard scroll bars
            ' the highest value a user can reach is about Maximum minus LargeChange. This lets the
            ' last scroll position reveal the bottom of the panel. For example, a panel 1000 high
            ' in a form 800 high gives a reachable offset of about 200.
            UltraScrollBar1.Maximum += UltraScrollBar1.LargeChange
        Else
            ' Resetting the position keeps an earlier scroll offset from leaving the panel shifted
            ' up once the bar is hidden.
            Panel1.Location = New Point(0, 0)
            FlowLayoutPanel.Margins.Right = 0
            UltraScrollBar1.Visible = False
        End If

        'Si on ne peut mettre que "aucune salle selectionnée, on grise tout
        If Not fenetrePrin Is Nothing Then
            If fenetrePrin.Pieces.Nodes.Count = 0 Then
                detailsActivitesGrp.Visible = False
                ' This title doubles as a flag. The test below compares Me.Text against this exact
                ' string, so both must change together.
                Me.Text = "Aucune salle sélectionnée"
                fenetrePrin.Dimensions.Rows.Clear()
                fenetrePrin.DataGridDimensionsPiPo.Enabled = False
                fenetrePrin.UltraTabControl1.Tabs("Ajustements").Enabled = False
            Else
                detailsActivitesGrp.Visible = True
                fenetrePrin.DataGridDimensionsPiPo.Enabled = True
            End If
        End If

        ' GetFilteredInNonGroupByRows counts only data rows that pass the current filter. With no
        ' such row, the details panel is disabled and its editors and the cost grid are emptied,
        ' so nothing stale is left on display.
        If Me.Text <> "Aucune salle sélectionnée" Then
            If Me.TableauActivites.Rows.GetFilteredInNonGroupByRows.Length = 0 Then
                Me.detailsActivitesGrpPanel.Enabled = False
                Me.DescriptionText.Text = ""
                Me.CheckGenererDesc.Checked = False
                Me.CategorieItem.Text = ""
                Me.nomItemText.Text = ""
                Me.TypeActivitesCombo.Text = ""
                Me.DataCouts.Rows.Clear()
            Else
                Me.detailsActivitesGrpPanel.Enabled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Every change in the form's size or in a group's expanded state alters the available height,
    ''' so all of these events call the same full recalculation.
    ''' </summary>
    Protected Sub frmProprietesPiece_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        redimensionne()
    End Sub

    'Ici, on regle le changement de taille de la boite
    Protected Sub detailsActivitesGrp_ExpandedStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles detailsActivitesGrp.ExpandedStateChanged
        redimensionne()
    End Sub

    Protected Sub schemaGrp_ExpandedStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles schemaGrp.ExpandedStateChanged
        redimensionne()
    End Sub

    Protected Sub listeActivitesGrp_ExpandedStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listeActivitesGrp.ExpandedStateChanged
        redimensionne()
    End Sub

    ''' <summary>
    ''' Skipped when the edit is being cancelled, and for the "Type" column. An emptied "Unités"
    ''' cell gets the empty string. An emptied cell in any other column becomes 0. A non-empty value
    ''' that ValideEntree.ValideEditor rejects brings up a message and reverts the cell. An accepted
    ''' quantity that differs from its original is flagged as set by hand.
    ''' </summary>
    Protected Sub TableauCouts_BeforeExitEditMode(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles TableauCouts.BeforeExitEditMode
        'Avec l'affectation automatique des quantités, il arrive que le contrôle de saisie soit génant : par exemple s'il n'y a pas de donnée dans la pièce à prendre en compte. Alors, on va qualifier ces cellules "TypeQuan = mesures manuelles", et supprimer le controle de saisie
        If e.CancellingEditOperation = False AndAlso Not TableauCouts.ActiveCell.Column.Key = "Type" Then
            If TableauCouts.ActiveCell.Column.Key = "Unités" Then
                If TableauCouts.ActiveCell.Text = "" Then
                    TableauCouts.ActiveCell.Value = ""
                End If
            Else
                If TableauCouts.ActiveCell.Text = "" Then
                    ' CancelUpdate drops the pending empty text before 0 is assigned. For example,
                    ' clearing a Quantité cell leaves it at 0 rather than blank.
                    TableauCouts.ActiveCell.CancelUpdate()
                    TableauCouts.ActiveCell.Value = 0
                Else
                    If Not ValideEntree.ValideEditor(TableauCouts.ActiveCell) Then
                        MessageBox.Show("Ce n'est pas un nombre valide", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        'für den Fall, daß forcierter Ausstieg
                        If (e.ForceExit) Then
                            TableauCouts.ActiveCell.CancelUpdate()
                            TableauCouts.ActiveCell.Value = TableauCouts.ActiveCell.OriginalValue
                        Else
                            TableauCouts.ActiveCell.CancelUpdate()
                            TableauCouts.ActiveCell.Value = TableauCouts.ActiveCell.OriginalValue
                            TableauCouts.ActiveCell.SelectAll()
                            e.Cancel = True
                        End If

                    Else
                        If TableauCouts.ActiveCell.Column.Key = "Quantité" Then
                            'par defaut, si on passe ici, c'est que la quantité a été modifiée (pas activer le changement de couleur dans le beforeceactivated du tableau
                            'le changement de couleur est activée si la nouvelle valeur est différent de la valeur d'origine, ou si il y a un changement (par le calcul)
                            If TableauCouts.ActiveCell.Value <> TableauCouts.ActiveCell.OriginalValue Then
                                Dim appearancetableauCoutsQuantite As Infragistics.Win.Appearance
                                appearancetableauCoutsQuantite = New Infragistics.Win.Appearance
                                appearancetableauCoutsQuantite.ForeColor = Color.Blue
                                ' QuantiteAuto = False marks the quantity as entered by hand,
                                ' apart from the automatic assignment.
                                TableauCouts.ActiveRow.Cells("QuantiteAuto").Value = False
                                TableauCouts.ActiveRow.Cells("Quantité").Appearance = appearancetableauCoutsQuantite
                            End If
                        End If

                        If e.Cancel = False Then
                            ' Once a value is accepted, the shared calcuGlob window is hidden if
                            ' it is showing.
                            If calcuGlob.Visible = True Then calcuGlob.Hide()
                        End If

                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Walls can be combined with floor and ceiling but not with perimeter or "other", so checking
    ''' walls clears those two. Unchecking walls disables its percentage and puts it back to 100%.
    ''' Because this runs between removehandlers and addhandlers, the handler writes each sibling's
    ''' new state and percentage into the active row itself.
    ''' </summary>
    Protected Sub CheckMurs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        removehandlers()
        'si il est chec, on enleve les autres cases, on enleve les %, et on le signale dans la base
        If CheckMurs.Checked = True Then
            CheckPerimetre.Checked = False
            ' The perimeter percentage is reset only if its editor was enabled, meaning perimeter
            ' was in use. Otherwise its Tag and text are left as they are.
            If PourcentPerimetreText.Enabled = True Then
                PourcentPerimetreText.Enabled = False
                ' Tag holds the percentage as a decimal fraction (1D shown as "100%"), and that
                ' value is what goes into the row's Pourcent columns.
                PourcentPerimetreText.Tag = 1D
                PourcentPerimetreText.Text = "100%"
            End If
            PourcentMursText.Enabled = True
            If CheckAutre.Checked = True Then
                CheckAutre.Checked = False
                ComboAutreLieu.Text = ""
                ComboAutreLieu.Enabled = False
            End If
        Else
            PourcentMursText.Enabled = False
            PourcentMursText.Tag = 1D
            PourcentMursText.Text = "100%"
        End If
        ' With no active activity row, only the controls change and ajusterQuantite is not called.
        If Not TableauActivites.ActiveRow Is Nothing Then
            TableauActivites.ActiveRow.Cells("AutreLieu").Value = ComboAutreLieu.Text
            TableauActivites.ActiveRow.Cells("Perimetre").Value = CheckPerimetre.Checked
            TableauActivites.ActiveRow.Cells("Murs").Value = CheckMurs.Checked
            ' The description is rebuilt from the new locations only when the row's GenererDesc
            ' flag is set, and the same text goes into the editor and the row.
            If CBool(TableauActivites.ActiveRow.Cells("GenererDesc").Value) = True Then
                Me.DescriptionText.Text = genereDescription()
                TableauActivites.ActiveRow.Cells("Description").Value = Me.DescriptionText.Text
            End If
            ' The perimeter percentage is written too, because it may have just been reset to 1
            ' above.
            TableauActivites.ActiveRow.Cells("PourcentMurs").Value = PourcentMursText.Tag
            TableauActivites.ActiveRow.Cells("PourcentPerimetre").Value = PourcentPerimetreText.Tag
            ajusterQuantite()
        End If
        'réajout
        addhandlers()
    End Sub

    ''' <summary>
    ''' Same rules as walls, applied to the ceiling. Checking it clears "other" and perimeter.
    ''' Unchecking it resets only the ceiling's own percentage, and walls and floor are left alone.
    ''' </summary>
    Protected Sub CheckPlafond_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        removehandlers()
        'on change la base, et les cases
        If CheckPlafond.Checked = True Then
            If CheckAutre.Checked = True Then
                CheckAutre.Checked = False
                ComboAutreLieu.Text = ""
                ComboAutreLieu.Enabled = False
            End If
            PourcentPlafondText.Enabled = True
            CheckPerimetre.Checked = False
            If PourcentPerimetreText.Enabled = True Then
                PourcentPerimetreText.Enabled = False
                PourcentPerimetreText.Tag = 1D
                PourcentPerimetreText.Text = "100%"
            End If
        Else
            PourcentPlafondText.Enabled = False
            PourcentPlafondText.Tag = 1D
            PourcentPlafondText.Text = "100%"
        End If

        If Not TableauActivites.ActiveRow Is Nothing Then
            TableauActivites.ActiveRow.Cells("AutreLieu").Value = ComboAutreLieu.Text
            TableauActivites.ActiveRow.Cells("Perimetre").Value = CheckPerimetre.Checked
            TableauActivites.ActiveRow.Cells("Plafond").Value = CheckPlafond.Checked
            If CBool(TableauActivites.ActiveRow.Cells("GenererDesc").Value) = True Then
                Me.DescriptionText.Text = genereDescription()
                TableauActivites.ActiveRow.Cells("Description").Value = Me.DescriptionText.Text
            End If

            TableauActivites.ActiveRow.Cells("PourcentPlafond").Value = PourcentPlafondText.Tag
            TableauActivites.ActiveRow.Cells("PourcentPerimetre").Value = PourcentPerimetreText.Tag
            ajusterQuantite()
        End If
        'réajout
        addhandlers()
    End Sub

    ''' <summary>
    ''' Same rules as the ceiling, applied to the floor. Floor, ceiling and walls can be checked
    ''' together, while perimeter and "other" exclude them.
    ''' </summary>
    Protected Sub CheckPlancher_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        removehandlers()
        If CheckPlancher.Checked = True Then
            If CheckAutre.Checked = True Then
                CheckAutre.Checked = False
                ComboAutreLieu.Text = ""
                ComboAutreLieu.Enabled = False
            End If
            PourcentPlancherText.Enabled = True
            CheckPerimetre.Checked = False
            If PourcentPerimetreText.Enabled = True Then
                PourcentPerimetreText.Enabled = False
                PourcentPerimetreText.Tag = 1D
                PourcentPerimetreText.Text = "100%"
            End If
        Else
            PourcentPlancherText.Enabled = False
            PourcentPlancherText.Tag = 1D
            PourcentPlancherText.Text = "100%"
        End If
        If Not TableauActivites.ActiveRow Is Nothing Then
            TableauActivites.ActiveRow.Cells("AutreLieu").Value = ComboAutreLieu.Text
            TableauActivites.ActiveRow.Cells("Plancher").Value = CheckPlancher.Checked
            TableauActivites.ActiveRow.Cells("Perimetre").Value = CheckPerimetre.Checked
            If CBool(TableauActivites.ActiveRow.Cells("GenererDesc").Value) = True Then
                Me.DescriptionText.Text = genereDescription()
                TableauActivites.ActiveRow.Cells("Description").Value = Me.DescriptionText.Text
            End If

            TableauActivites.ActiveRow.Cells("PourcentPlancher").Value = PourcentPlancherText.Tag
            TableauActivites.ActiveRow.Cells("PourcentPerimetre").Value = PourcentPerimetreText.Tag
            ajusterQuantite()
        End If
        'réajout
        addhandlers()
    End Sub

    ''' <summary>
    ''' Perimeter excludes every other location. Checking it clears "other", floor, ceiling and
    ''' walls, and puts back to 100% each of their percentages that was enabled. For this reason all
    ''' four flags and all four percentages are copied into the row.
    ''' </summary>
    Protected Sub CheckPerimetre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        removehandlers()
        If CheckPerimetre.Checked = True Then
            If CheckAutre.Checked = True Then
                CheckAutre.Checked = False
                ComboAutreLieu.Text = ""
                ComboAutreLieu.Enabled = False
            End If
            PourcentPerimetreText.Enabled = True
            CheckPlafond.Checked = False
            CheckPlancher.Checked = False
            CheckMurs.Checked = False
            If PourcentPlafondText.Enabled = True Then
                PourcentPlafondText.Enabled = False
                PourcentPlafondText.Tag = 1D
                PourcentPlafondText.Text = "100%"
            End If
            If PourcentPlancherText.Enabled = True Then
                PourcentPlancherText.Enabled = False
                PourcentPlancherText.Tag = 1D
                PourcentPlancherText.Text = "100%"
            End If
            If PourcentMursText.Enabled = True Then
                PourcentMursText.Enabled = False
                PourcentMursText.Tag = 1D
                PourcentMursText.Text = "100%"
            End If
        Else
            PourcentPerimetreText.Enabled = False
            PourcentPerimetreText.Tag = 1D
            PourcentPerimetreText.Text = "100%"

        End If
        If Not TableauActivites.ActiveRow Is Nothing Then
            TableauActivites.ActiveRow.Cells("AutreLieu").Value = ComboAutreLieu.Text
            TableauActivites.ActiveRow.Cells("Perimetre").Value = CheckPerimetre.Checked
            TableauActivites.ActiveRow.Cells("Plafond").Value = CheckPlafond.Checked
            TableauActivites.ActiveRow.Cells("Plancher").Value = CheckPlancher.Checked
            TableauActivites.ActiveRow.Cells("Murs").Value = CheckMurs.Checked

            If CBool(TableauActivites.ActiveRow.Cells("GenererDesc").Value) = True Then
                Me.DescriptionText.Text = genereDescription()
                TableauActivites.ActiveRow.Cells("Description").Value = Me.DescriptionText.Text
            End If

            TableauActivites.ActiveRow.Cells("PourcentPlancher").Value = PourcentPlancherText.Tag
            TableauActivites.ActiveRow.Cells("PourcentPlafond").Value = PourcentPlafondText.Tag
            TableauActivites.ActiveRow.Cells("PourcentMurs").Value = PourcentMursText.Tag
            TableauActivites.ActiveRow.Cells("PourcentPerimetre").Value = PourcentPerimetreText.Tag
            ajusterQuantite()
        End If
        'réajout
        addhandlers()
    End Sub

    ''' <summary>
    ''' "Other" also excludes the four surface locations and turns on the free-text place combo.
    ''' When the active row has no place yet, both the row and the combo get "Autre lieu", while a
    ''' non-empty AutreLieu in the row is kept. Unchecking disables and empties the combo and clears
    ''' AutreLieu in the row.
    ''' </summary>
    Protected Sub CheckAutre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        removehandlers()
        If CheckAutre.Checked = True Then

            CheckPerimetre.Checked = False
            CheckPlafond.Checked = False
            CheckPlancher.Checked = False
            CheckMurs.Checked = False
            ComboAutreLieu.Enabled = True
            If Not Me.TableauActivites.ActiveRow Is Nothing AndAlso Me.TableauActivites.ActiveRow.Cells("AutreLieu").Value = "" Then
                Me.TableauActivites.ActiveRow.Cells("AutreLieu").Value = "Autre lieu"
                Me.ComboAutreLieu.Text = "Autre lieu"
            End If
            ' All four percentage editors are disabled here and, where they were enabled, put back
            ' to 100%, because no surface percentage applies to "other".
            If PourcentPlafondText.Enabled = True Then
                PourcentPlafondText.Enabled = False
                PourcentPlafondText.Tag = 1D
                PourcentPlafondText.Text = "100%"
            End If
            If PourcentPlancherText.Enabled = True Then
                PourcentPlancherText.Enabled = False
                PourcentPlancherText.Tag = 1D
                PourcentPlancherText.Text = "100%"
            End If
            If PourcentMursText.Enabled = True Then
                PourcentMursText.Enabled = False
                PourcentMursText.Tag = 1D
                PourcentMursText.Text = "100%"
            End If
            If PourcentPerimetreText.Enabled = True Then
                PourcentPerimetreText.Enabled = False
                PourcentPerimetreText.Tag = 1D
                PourcentPerimetreText.Text = "100%"
            End If
        Else
            If ComboAutreLieu.Enabled = True Then ComboAutreLieu.Enabled = False
            ComboAutreLieu.Text = ""
            If Not TableauActivites.ActiveRow Is Nothing Then
                TableauActivites.ActiveRow.Cells("AutreLieu").Value = ComboAutreLieu.Text
            End If
        End If
        ' The four location flags and the four percentages are written back to the row even when
        ' "other" was unchecked, so the row matches the controls before ajusterQuantite runs.
        If Not TableauActivites.ActiveRow Is Nothing Then

            TableauActivites.ActiveRow.Cells("Perimetre").Value = CheckPerimetre.Checked
            TableauActivites.ActiveRow.Cells("Plafond").Value = CheckPlafond.Checked
            TableauActivites.ActiveRow.Cells("Plancher").Value = CheckPlancher.Checked
            TableauActivites.ActiveRow.Cells("Murs").Value = CheckMurs.Checked

            If CBool(TableauActivites.ActiveRow.Cells("GenererDesc").Value) = True Then
                Me.DescriptionText.Text = genereDescription()
                TableauActivites.ActiveRow.Cells("Description").Value = Me.DescriptionText.Text
            End If

            TableauActivites.ActiveRow.Cells("PourcentPlancher").Value = PourcentPlancherText.Tag
            TableauActivites.ActiveRow.Cells("PourcentPlafond").Value = PourcentPlafondText.Tag
            TableauActivites.ActiveRow.Cells("PourcentMurs").Value = PourcentMursText.Tag
            TableauActivites.ActiveRow.Cells("PourcentPerimetre").Value = PourcentPerimetreText.Tag
            ajusterQuantite()

        End If
        'réajout
        addhandlers()
    End Sub

    ''' <summary>
    ''' Taking focus on mouse-down pulls focus from a percentage editor that may still be editing,
    ''' so it leaves edit mode before the click is processed. Only the ceiling box has this handler.
    ''' </summary>
    Protected Sub CheckPlafond_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckPlafond.MouseDown
        ' dans certains cas, (quand l'utilisateur clique dans une case à cocher puis clique ailleurs sans changer l'état de la case) les valeurs du pourcentage ne sont pas transmises à la liste des activité, donc la quantité n'est pas néessairement mise à jour
        Me.CheckPlafond.Focus()
    End Sub

End Class
