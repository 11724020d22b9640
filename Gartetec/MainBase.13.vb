' Drag-and-drop moves within the Pieces tree, Enter-key navigation between editors, status colours
' of tree nodes, and navigation from verification results back to the faulty node, activity or
' cost row. During a drag, Pieces_DragOver accepts or rejects the target by comparing the DataKey
' of the first selected node with the hovered node's DataKey. The draw filter's
' QueryStateAllowedForNode then narrows the drop to on-node or above/below using the same pairs,
' and DragLeave, Escape and the filter's Invalidate event clear and repaint the highlight.
' EtatBouton_Click and modifierCouleur share one colour scheme stored in each node's BackColor2,
' so a colour written by one is read back by the other. Most handlers act on Pieces.ActiveNode and
' cast its Tag to Node.
Partial Public Class MainBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only SelectedNodes(0) is tested as the dragged node. A "Projet" node can never move, and
    ''' neither can a node over itself, matched by handle. Otherwise only these targets are
    ''' accepted: "Bâtiment" onto "Projet" or "Bâtiment"; "Niveau" onto "Bâtiment" or "Niveau";
    ''' "Appartement" onto "Niveau" or "Appartement"; "Pièce" onto "Niveau", "Appartement" or
    ''' "Pièce". Dragging a "Niveau" over an "Appartement" yields None, and other DataKeys are not
    ''' restricted.
    ''' </summary>
    Friend Sub Pieces_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Pieces.DragOver
        Dim TargetNode As Infragistics.Win.UltraWinTree.UltraTreeNode

        ' Determine what node we are going to copy the grabbed node to
        ' based on the MousePosition at the time of the drop.
        ' Note that e.X and e.Y values provided by the DragEventArgs are 
        ' screen-based coordinates. We need to convert them to client-based 
        ' coordinates so we can use them with the GetNodeFromPoint method.
        Dim p As Point = Me.Pieces.PointToClient(New Point(e.X, e.Y))
        TargetNode = Me.Pieces.GetNodeFromPoint(p)


        ' If the target node is null then we have an invalid drop - 
        ' typically when we are not over the tree control
        ' or over the root node and the root node does not allow
        ' the insertion of other nodes before or after it and in 
        ' this sample it doesn't.
        If TargetNode Is Nothing Then
            e.Effect = DragDropEffects.None

            ' In addition to setting an invalid drop effect, lets 
            ' clear the drophighlight since we won't be using it.
            ' Note: in this sample, we could skip this call because
            ' we never set the drophighlight node if we are not
            ' over a valid target.
            UltraTree_DropHightLight_DrawFilter.ClearDropHighlight()

        Else
            ' With an empty selection the hierarchy test is skipped and the drop falls through to
            ' Move.
            If Pieces.SelectedNodes.Count <> 0 Then
                If Pieces.SelectedNodes(0).DataKey = "Projet" Or Pieces.SelectedNodes(0).Handle.ToInt32 = TargetNode.Handle.ToInt32 Or (Pieces.SelectedNodes(0).DataKey = "Bâtiment" And
                   Not (TargetNode.DataKey = "Projet" Or TargetNode.DataKey = "Bâtiment")) Or (Pieces.SelectedNodes(0).DataKey = "Niveau" And
                   Not (TargetNode.DataKey = "Bâtiment" Or TargetNode.DataKey = "Niveau")) Or (Pieces.SelectedNodes(0).DataKey = "Appartement" And
                   Not (TargetNode.DataKey = "Appartement" Or TargetNode.DataKey = "Niveau")) Or (Pieces.SelectedNodes(0).DataKey = "Pièce" And
                   Not (TargetNode.DataKey = "Appartement" Or TargetNode.DataKey = "Pièce" Or TargetNode.DataKey = "Niveau")) Then e.Effect = DragDropEffects.None : Exit Sub
            End If

            ' Set the DropHighlightNode and the drop effect
            UltraTree_DropHightLight_DrawFilter.SetDropHighlightNode(TargetNode, p)
            ' The highlight is set with the client point first, so the draw filter can pick above,
            ' below or on the node before Move is reported.
            e.Effect = DragDropEffects.Move


        End If
    End Sub
    ''' <summary>
    ''' The grabbed node is one level below the hovered node in these pairs, and "Pièce" may also
    ''' sit under "Niveau". Such pairs may only drop onto the node; every other pair may only drop
    ''' above or below it. This refines the yes/no decision already made in Pieces_DragOver.
    ''' </summary>
    Friend Sub UltraTree_DropHightLight_DrawFilter_QueryStateAllowedForNode(ByVal sender As Object, ByVal e As Gartetec.UltraTree_DropHightLight_DrawFilter_Class.QueryStateAllowedForNodeEventArgs) Handles UltraTree_DropHightLight_DrawFilter.QueryStateAllowedForNode

        ' Determine the DropLinePositions that are allowed when
        ' hovering over the specified node. This event provides a more
        ' dynamic way to hide specific drophightlights since we can
        ' examine the node being hovered over and the the node being 
        ' dropped. In this sample, we don't allow parents to be dragged 
        ' and dropped into their children.
        ' We'll use the Bounds to determine if we allow above/below/onnode
        ' drop locations. If we allow onnode, thenset the edge sensitivity
        ' to 0 so that the tree will check to see if we allow the node to
        ' be dropped onto the target.
        If Pieces.SelectedNodes.Count = 0 Then
            ' With nothing selected there is no grabbed node, so every drop line is refused.
            e.StatesAllowed = DropLinePositionEnum.None
            Exit Sub
        End If

        Dim nodeGrabbed As Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim nodehovered As Infragistics.Win.UltraWinTree.UltraTreeNode


        ' Same convention as Pieces_DragOver: only the first selected node counts, even when
        ' several are selected.
        nodeGrabbed = Pieces.SelectedNodes(0)

        nodehovered = e.Node

        ' Grabbing "Pièce" over "Niveau" matches the last pair, so it goes into the node. Grabbing
        ' "Pièce" over another "Pièce" matches nothing, so it gets only above/below, which places
        ' it as a sibling.
        If (nodeGrabbed.DataKey = "Bâtiment" And nodehovered.DataKey = "Projet") Or (nodeGrabbed.DataKey = "Niveau" And nodehovered.DataKey = "Bâtiment") Or
           (nodeGrabbed.DataKey = "Appartement" And nodehovered.DataKey = "Niveau") Or (nodeGrabbed.DataKey = "Pièce" And nodehovered.DataKey = "Appartement") Or
           (nodeGrabbed.DataKey = "Pièce" And nodehovered.DataKey = "Niveau") Then
            e.StatesAllowed = DropLinePositionEnum.OnNode
            ' Edge sensitivity 0 leaves no edge band on the node, matching the on-node-only state.
            Me.UltraTree_DropHightLight_DrawFilter.EdgeSensitivity = 0

        Else
            e.StatesAllowed = DropLinePositionEnum.AboveNode Or DropLinePositionEnum.BelowNode
            ' The one shared filter is reset on every hover, because the previous node may have
            ' set it to 0. A node 20 pixels tall gives 10.
            Me.UltraTree_DropHightLight_DrawFilter.EdgeSensitivity = e.Node.Bounds.Height / 2
        End If
    End Sub
    Friend Sub Pieces_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles Pieces.QueryContinueDrag
        ' Cancel the drag if the user presses the ESC key.
        If e.EscapePressed Then
            e.Action = DragAction.Cancel

            ' In addition to cancelling the drag, lets 
            ' clear the drophighlight.
            Me.UltraTree_DropHightLight_DrawFilter.ClearDropHighlight()
        End If
    End Sub

    Friend Sub Pieces_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pieces.DragLeave
        ' Clear the drophighlight node when we are not over the control
        ' paricularly since we may be setting it before we get to.
        Me.UltraTree_DropHightLight_DrawFilter.ClearDropHighlight()
    End Sub


    Friend Sub UltraTree_DropHightLight_DrawFilter_Invalidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraTree_DropHightLight_DrawFilter.Invalidate
        ' Force a repaint of the tree when the UltraTree_DropHightLight_DrawFilter
        ' invalidates the control.
        Me.Pieces.Invalidate()
    End Sub


    ''' <summary>
    ''' Enter leaves cell edit mode through the grid action. Marking the key handled stops the grid
    ''' from processing Enter any further.
    ''' </summary>
    Friend Sub DataGridDimensionsPiPo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridDimensionsPiPo.KeyDown
        If e.KeyCode = Keys.Enter Then
            DataGridDimensionsPiPo.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The four adjustment editors form an Enter chain: plancher, then plafond, then murs, then
    ''' perimetre. Each one leaves edit mode with changes applied before focus moves on, so the
    ''' typed value is committed.
    ''' </summary>
    Friend Sub aju_surfacePlancher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles aju_surfacePlancher.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            Me.aju_surfacePlancher.Editor.ExitEditMode(False, True)
            Me.aju_surfacePlafond.Focus()
        End If
    End Sub

    Friend Sub aju_surfacePlafond_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles aju_surfacePlafond.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            Me.aju_surfacePlafond.Editor.ExitEditMode(False, True)
            Me.aju_surfaceMurs.Focus()
        End If
    End Sub

    Friend Sub aju_surfaceMurs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles aju_surfaceMurs.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            Me.aju_surfaceMurs.Editor.ExitEditMode(False, True)
            Me.aju_perimetre.Focus()
        End If
    End Sub

    Friend Sub aju_perimetre_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles aju_perimetre.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            Me.aju_perimetre.Editor.ExitEditMode(False, True)
            ' The last editor in the chain selects the tab keyed "Résultats" instead of focusing
            ' another field.
            Me.UltraTabControl1.Tabs("Résultats").Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Does nothing without an active node. Otherwise a FormePiece window is built for that node
    ''' from this form's four editor Tags and four value fields, with selection and excavation modes
    ''' both off. The handler then stays in the render loop below until that window hides or sets
    ''' fini.
    ''' </summary>
    Friend Sub ScreenShotShape_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ScreenShotShape.MouseDown
        If Not Me.Pieces.ActiveNode Is Nothing Then

            pb.UltraProgressBar1.Value = 0
            pb.Message.Text = "Affichage de la forme"
            pb.Show()
            ' Lets pending messages run so the updates above are painted before the slower window
            ' construction starts.
            Application.DoEvents()

            Dim fenFormePiece As New Gartetec.FormePiece
            ' The Tag is handed over uncast, unlike elsewhere in this class where it is cast to
            ' Node.
            fenFormePiece.nodeActuelle = Pieces.ActiveNode.Tag
            fenFormePiece.fenetrePrin = Me
            fenFormePiece.fenetreProprietesPiece = fenetreProprietesPiece
            fenFormePiece.aju_surfacePlancher.Tag = aju_surfacePlancher.Tag
            fenFormePiece.aju_surfacePlafond.Tag = aju_surfacePlafond.Tag
            fenFormePiece.aju_surfaceMurs.Tag = aju_surfaceMurs.Tag
            fenFormePiece.aju_perimetre.Tag = aju_perimetre.Tag
            fenFormePiece.PlafondVal = Me.PlafondVal
            fenFormePiece.PerimetreVal = Me.PerimetreVal
            fenFormePiece.MursVal = Me.MursVal
            fenFormePiece.PlancherVal = Me.PlancherVal
            fenFormePiece.modeSelection = False
            fenFormePiece.modeExcavation = False

            pb.UltraProgressBar1.Value = 49

            ' Setting Owner keeps the new window above this form and minimizes it together with
            ' this form.
            fenFormePiece.Owner = Me
            pb.UltraProgressBar1.Value = 87
            pb.Hide()
            fenFormePiece.Show()
            ' Each pass renders once and then pumps messages, so the window stays interactive
            ' while this handler has not returned.
            Do While fenFormePiece.Visible = True And fenFormePiece.fini = False
                fenFormePiece.Render(False)
                Application.DoEvents()
            Loop
        End If
    End Sub

    Friend Sub VerificationBouton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VerificationBouton.Click

        ' When a node is active, the cast reads its Tag and its activities are pushed into the
        ' activity table before the whole tree is checked.
        If Not Me.Pieces.ActiveNode Is Nothing Then
            facade.setListeActivites(CType(Me.Pieces.ActiveNode.Tag, Node).Activites, Me.fenetreProprietesPiece.TableauActivites)
        End If
        Dim lesNodes As New ArrayList
        Dim nodeP As Infragistics.Win.UltraWinTree.UltraTreeNode
        ' Each top-level node is added first, then given with the same list to toutesLesNodes, so
        ' the list follows root order.
        For Each nodeP In Me.Pieces.Nodes
            lesNodes.Add(nodeP)
            toutesLesNodes(nodeP, lesNodes)
        Next
        facade.verifierprojet(Me.VerificationErreurs, lesNodes)
    End Sub

    ''' <summary>
    ''' Reacts only when exactly one verification row is selected. It clears the filter unless the
    ''' filter's first row is selected, and it skips the "Aucune erreur détectée" row. It then makes
    ''' the row's "Node" the active node, selects the activity at "IndexActivite", and for zero-cost
    ''' errors also selects the matching cost row before scrolling.
    ''' </summary>
    Friend Sub TableauVerification_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles TableauVerification.AfterSelectChange

        If Me.TableauVerification.Selected.Rows.Count = 1 Then
            If Not Me.FiltreCombo.Rows(0).Selected Then
                resetFiltre()
            End If
            If Not Me.TableauVerification.Selected.Rows(0).Cells("Erreur").Value = "Aucune erreur détectée" Then

                Try
                    Me.Pieces.ActiveNode = Me.TableauVerification.Selected.Rows(0).Cells("Node").Value
                    ' Every activity row is deselected first, so only the target activity ends up
                    ' selected.
                    For i As Integer = 0 To Me.fenetreProprietesPiece.TableauActivites.Selected.Rows.Count - 1
                        Me.fenetreProprietesPiece.TableauActivites.Selected.Rows(i).Selected = False
                    Next
                    Me.fenetreProprietesPiece.TableauActivites.Rows(Me.TableauVerification.Selected.Rows(0).Cells("IndexActivite").Value).Activate()
                    Me.fenetreProprietesPiece.TableauActivites.Rows(Me.TableauVerification.Selected.Rows(0).Cells("IndexActivite").Value).Selected = True
                    If Me.TableauVerification.Selected.Rows(0).Cells("Erreur").Value = "Un des coûts engendrés par l'activité = 0 $" Then
                        ' If the verification row's NoLigne is 3, the cost row with NoLigne 3 is
                        ' activated and selected and every other cost row is deselected.
                        For i As Integer = 0 To Me.fenetreProprietesPiece.TableauCouts.Rows.Count - 1
                            If Me.fenetreProprietesPiece.TableauCouts.Rows(i).Cells("NoLigne").Value = Me.TableauVerification.Selected.Rows(0).Cells("NoLigne").Value Then
                                Me.fenetreProprietesPiece.TableauCouts.Rows(i).Activate()
                                Me.fenetreProprietesPiece.TableauCouts.Rows(i).Selected = True
                            Else
                                Me.fenetreProprietesPiece.TableauCouts.Rows(i).Selected = False
                            End If
                        Next
                    End If

                    ' The scroll action depends on the error text: a duplicate-name error scrolls
                    ' up one step, but only while the scroll bar is visible; a zero-cost error
                    ' jumps to the top.
                    If Me.TableauVerification.Selected.Rows(0).Cells("Erreur").Value = "Deux activités du même nom dans une même division" And Me.fenetreProprietesPiece.UltraScrollBar1.Visible = True Then
                        Me.fenetreProprietesPiece.UltraScrollBar1.PerformAction(Infragistics.Win.UltraWinScrollBar.ScrollBarAction.ScrollUp)
                    ElseIf Me.TableauVerification.Selected.Rows(0).Cells("Erreur").Value = "Un des coûts engendrés par l'activité = 0 $" Then
                        Me.fenetreProprietesPiece.UltraScrollBar1.PerformAction(Infragistics.Win.UltraWinScrollBar.ScrollBarAction.ScrollTop)
                    End If
                Catch Ex As Exception
                    ' Any exception during navigation, such as a row index that no longer
                    ' resolves, deletes the selected verification row without a confirmation
                    ' prompt.
                    If Me.TableauVerification.Selected.Rows.Count = 1 Then
                        Me.TableauVerification.Selected.Rows(0).Delete(False)
                    End If
                End Try
            End If
        End If
    End Sub

    Friend Sub TableauVerification_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableauVerification.AfterRowActivate
    End Sub

    ''' <summary>
    ''' All three state tools are reset and their captions restored first, so no earlier check
    ''' carries over. Then, for an active node, the tool whose colour matches its BackColor2 is
    ''' checked before the "EtatPopup" menu is shown.
    ''' </summary>
    Friend Sub EtatBouton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EtatBouton.Click
        CType(UltraToolbarsManager1.Tools("EtatRouge"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Reset()

        UltraToolbarsManager1.Tools("EtatRouge").SharedProps.Caption = "À réviser"
        CType(UltraToolbarsManager1.Tools("EtatJaune"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Reset()

        UltraToolbarsManager1.Tools("EtatJaune").SharedProps.Caption = "Non spécifié"
        CType(UltraToolbarsManager1.Tools("EtatVert"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Reset()

        UltraToolbarsManager1.Tools("EtatVert").SharedProps.Caption = "Complétée"

        If Not Me.Pieces.ActiveNode Is Nothing Then
            Dim appearance As Infragistics.Win.AppearanceBase = Me.Pieces.ActiveNode.Override.NodeAppearance
            ' Only red and green are compared. Yellow (255, 255, 0) fails the first test on G and
            ' checks "EtatJaune", and a colour matching none of the three leaves every tool
            ' unchecked.
            If appearance.BackColor2.R = 255 And appearance.BackColor2.G = 0 Then
                CType(UltraToolbarsManager1.Tools("EtatRouge"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = True
            ElseIf appearance.BackColor2.R = 255 And appearance.BackColor2.G = 255 Then
                CType(UltraToolbarsManager1.Tools("EtatJaune"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = True
            ElseIf appearance.BackColor2.R = 0 And appearance.BackColor2.G = 255 Then
                CType(UltraToolbarsManager1.Tools("EtatVert"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = True
            End If
            appearance = Nothing
            UltraToolbarsManager1.GetContextMenuUltra(EtatBouton)
            UltraToolbarsManager1.ShowPopup("EtatPopup")
        End If
    End Sub
    ''' <summary>
    ''' Needs an active node. A new Appearance replaces the node's whole override appearance, using
    ''' image index 0, 1 or 2 and the BackColor2 that EtatBouton_Click reads back. Any other string
    ''' still goes into Couleur, but the appearance then has no image or colour set. The node is
    ''' then marked dirty and "Enregistrer" is enabled so the change can be saved.
    ''' </summary>
    Public Sub modifierCouleur(ByVal couleur As String)
        Dim app As New Infragistics.Win.Appearance
        Select Case couleur
            Case "Rouge"
                app.Image = 0
                app.BackColor2 = Color.FromArgb(255, 0, 0)
            Case "Jaune"
                app.Image = 1
                app.BackColor2 = Color.FromArgb(255, 255, 0)
            Case "Vert"
                app.Image = 2
                app.BackColor2 = Color.FromArgb(0, 255, 0)
        End Select
        Me.Pieces.ActiveNode.Override.NodeAppearance = app
        CType(Me.Pieces.ActiveNode.Tag, Node).Couleur = couleur
        CType(Me.Pieces.ActiveNode.Tag, Node).dirty = True
        Me.UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True
    End Sub


    Friend Sub GroupBoxProprietes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxProprietes.Click
        Me.GroupBoxProprietes.Focus()
    End Sub
    ''' <summary>
    ''' Needs an active node. Any open item window is closed first. The node's activities are loaded
    ''' into the activity table, the four editor Tags and eight measurement values are copied onto
    ''' fenetreWiz, and the wizard then runs modally.
    ''' </summary>
    Sub FeuilleCalcul_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If fenetreAjoutItem.Visible = True Then
            Me.fenetreAjoutItem.Close()
        End If
        facade.setListeActivites(CType(Me.Pieces.ActiveNode.Tag, Node).Activites, Me.fenetreProprietesPiece.TableauActivites)
        Me.fenetreWiz.aju_surfacePlancher.Tag = aju_surfacePlancher.Tag
        Me.fenetreWiz.aju_surfacePlafond.Tag = aju_surfacePlafond.Tag
        Me.fenetreWiz.aju_surfaceMurs.Tag = aju_surfaceMurs.Tag
        Me.fenetreWiz.aju_perimetre.Tag = aju_perimetre.Tag
        Me.fenetreWiz.PlafondVal = Me.PlafondVal
        Me.fenetreWiz.PerimetreVal = Me.PerimetreVal
        Me.fenetreWiz.MursVal = Me.MursVal
        Me.fenetreWiz.PlancherVal = Me.PlancherVal
        Me.fenetreWiz.mursIntVal = Me.mursIntVal
        Me.fenetreWiz.hauteurVal = Me.hauteurVal
        Me.fenetreWiz.mursInsonoVal = Me.mursInsonoVal
        Me.fenetreWiz.mursIsolVal = Me.mursIsolVal

        ' ShowDialog blocks here until the wizard closes.
        Me.fenetreWiz.ShowDialog()

    End Sub

    ''' <summary>
    ''' Draws image 10 of IconesOutils unscaled at (2, 3) whenever the image list holds any image.
    ''' </summary>
    Friend Sub UltraCalculatorDropDown1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        If Me.IconesOutils.Images.Count > 0 Then
            Dim clear As Pen
            clear = New Pen(Color.Black, 2)
            e.Graphics.DrawImageUnscaled(Me.IconesOutils.Images(10), New Point(2, 3))
            clear.Dispose()
        End If
    End Sub

    Friend Sub CalcuBouton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalcuBouton.Click
        Me.UltraCalculatorDropDown1.DropDown()
    End Sub

    Private Sub CalcuBoutonW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcuBoutonW.Click
        Me.UltraCalculatorDropDown2.DropDown()
    End Sub

    ''' <summary>
    ''' Enter presses the calculator's "=" key, so the pending result is computed, and the key is
    ''' marked handled.
    ''' </summary>
    Friend Sub UltraCalculatorDropDown1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UltraCalculatorDropDown1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.UltraCalculatorDropDown1.PushButton("=")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The node's Text and Key identify the owner of the images. "Enregistrer" is enabled even when
    ''' no node is active.
    ''' </summary>
    Friend Sub Photos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Photos.Click
        If Not Me.Pieces.ActiveNode Is Nothing Then
            fenImages.nomProprietaireImages = Pieces.ActiveNode.Text
            fenImages.idProprietaireImages = Pieces.ActiveNode.Key
            fenImages.Show()
        End If
        UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True
    End Sub

    ''' <summary>
    ''' Uses the same owner-property names as the photo window, filled from the active node's Text
    ''' and Key; "Enregistrer" is again enabled even when no node is active.
    ''' </summary>
    Friend Sub Notes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Notes.Click
        If Not Me.Pieces.ActiveNode Is Nothing Then
            fenNotes.nomProprietaireImages = Pieces.ActiveNode.Text
            fenNotes.idProprietaireImages = Pieces.ActiveNode.Key
            fenNotes.Show()
        End If
        UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True
    End Sub

    Friend Sub DescriptionPhotos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescriptionPhotos.Click
        If Not Me.Pieces.ActiveNode Is Nothing Then
            Dim pp As New PancartePhotos
            ' Given the FullPath "Projet global /B1/N2/Cuisine", the prefix is dropped, each "/"
            ' starts a new line ("B1", "/N2", "/Cuisine"), and every occurrence of the node text
            ' is upper-cased to "CUISINE". An ancestor with the same text would be upper-cased
            ' too.
            pp.Texte.Text = Me.Pieces.ActiveNode.FullPath.Replace("Projet global /", "").Replace("/", vbCrLf & "/").Replace(Me.Pieces.ActiveNode.Text, Me.Pieces.ActiveNode.Text.ToUpper())
            pp.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The three search buttons are enabled exactly when the field has text. nouvelleRecherche is
    ''' set on every change, including when the field is cleared.
    ''' </summary>
    Friend Sub ValeurRecherchee_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValeurRecherchee.ValueChanged
        If Me.ValeurRecherchee.Text = "" Then
            Me.BoutonSuivant.Enabled = False
            Me.BoutonRemplacer.Enabled = False
            Me.BoutonRemplacerTout.Enabled = False
        Else
            Me.BoutonSuivant.Enabled = True
            Me.BoutonRemplacer.Enabled = True
            Me.BoutonRemplacerTout.Enabled = True
        End If
        Me.nouvelleRecherche = True
    End Sub
End Class
