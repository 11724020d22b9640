' Runs the pane for adding a division to the Pieces tree. The user picks a type in ComboType, a
' parent in ComboParent and a name in ComboNom. Selecting a type rebuilds the parent list by
' flattening the tree and filtering each node's DataKey. It also copies that type's name list into
' AjoutDiv_Copy and calls ajusteComboNom, which renames proposals already taken. OK_Click
' validates the name and adds a tree node tagged with a new Node numbered from nextNoPiece; for a
' level it copies the parent's walls and adds their lengths to the parent and grandparent totals.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTree
Imports Infragistics
Imports Infragistics.Win


Partial Public Class MainBase
   Inherits System.Windows.Forms.Form

   Friend Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK.Click

      ' The checked name joins ComboNom and ComboGardeRobe; the same joined text is used for the
      ' duplicate check and for the new node's label.
      Dim NomSaisi As String = ComboNom.Text & ComboGardeRobe.Text

      'validation du nom
      ValideEntree.ValideNomSalle(NomSaisi)

      ' Despite its name, CheckOK set to True means a check failed, and it blocks the insert. An
      ' empty ComboNom fails even when ComboGardeRobe holds text.
      Dim CheckOK As Boolean = False
      If ComboNom.Text = "" Then
         CheckOK = True
         MessageBox.Show("Ce nom est invalide", "Nom invalide", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End If

      ' When no parent fits, the placeholder row carries no node (its cell reads back as DBNull). In
      ' that case nothing is added, but the refresh steps at the end still run.
      Dim NodeParent As UltraTreeNode = TryCast(ComboParent.ActiveRow.Cells(0).Value, UltraTreeNode)

      Dim cpt As Integer
      If Not NodeParent Is Nothing Then
         ' Only the chosen parent's direct children are compared, so the same name is accepted
         ' under another parent.
         For cpt = 0 To NodeParent.Nodes.Count - 1
            If NodeParent.Nodes(cpt).Text = ComboNom.Text & ComboGardeRobe.Text Then
               MessageBox.Show("Ce nom est déjà utilisé par une salle située au même endroit", "Nom déjà utilisé", MessageBoxButtons.OK, MessageBoxIcon.Error)
               CheckOK = True
            End If
         Next
      End If

      If Not CheckOK And Not NodeParent Is Nothing Then

         ' Adding a second basement or floor renames the unnumbered sibling so both read as a
         ' series. For example, a parent holding "Étage" gets "Étage 1" when "Étage 2" is added.
         If ComboNom.Text = "Sous-sol 2" Or ComboNom.Text = "Étage 2" Then
            If ComboNom.Text = "Sous-sol 2" Then
               For p = 0 To NodeParent.Nodes.Count - 1
                  If NodeParent.Nodes(p).Text = "Sous-sol" Then
                     NodeParent.Nodes(p).Text = "Sous-sol 1"
                  End If
               Next
            Else
               For p = 0 To NodeParent.Nodes.Count - 1
                  If NodeParent.Nodes(p).Text = "Étage" Then
                     NodeParent.Nodes(p).Text = "Étage 1"
                  End If
               Next
            End If
         End If

         Dim TypeData As String
         ' This type is stored as "Pièce" in the new node's DataKey, so later DataKey filtering
         ' treats these entries as rooms.
         If ComboType.Text = "Sous-traitants et divers" Then
            TypeData = "Pièce"
         Else
            TypeData = ComboType.Text
         End If

         ' NoPiece takes the same counter value that becomes the tree key below, which ties the
         ' Node to its tree node.
         Dim NewNode As New Node
         NewNode.dirty = 1
         NewNode.Dimensions = New ArrayList
         NewNode.listeMurs = New ArrayList
         NewNode.Activites = New ArrayList
         NewNode.ModeGraphique = True
         NewNode.HauteurGraphique = 8
         NewNode.Couleur = "Jaune"
         NewNode.NoPiece = nextNoPiece
         NewNode.Variables = New ArrayList

         ' A new level starts as a copy of its parent's plan. Each wall is rebuilt with new
         ' endpoint vectors, so moving a wall on the level does not move the parent's wall. The
         ' constructor's last two arguments are passed as Nothing and 0.1F, not copied.
         If TypeData = "Niveau" Then
            Dim oldNode As Node = NodeParent.Tag
            NewNode.listeMurs = New ArrayList
            For Each unMur As Mur In oldNode.listeMurs
               NewNode.listeMurs.Add(New Mur(New Vector2double(unMur.debut.x, unMur.debut.y), New Vector2double(unMur.fin.x, unMur.fin.y), unMur.nom, unMur.murExterieur, unMur.supprime, unMur.murInsono, unMur.murIntNC, Nothing, 0.1F))
            Next

            NewNode.Dimensions = oldNode.Dimensions.Clone
            NewNode.ScreenShotForme = oldNode.ScreenShotForme
            NewNode.ScreenShotFormeBW = oldNode.ScreenShotFormeBW
            NewNode.HauteurGraphique = oldNode.HauteurGraphique
            NewNode.Perimetre = oldNode.Perimetre
            NewNode.AjustementPlancher = oldNode.AjustementPlancher
            NewNode.AjustementPlafond = oldNode.AjustementPlafond
            NewNode.AjustementPerimetre = oldNode.AjustementPerimetre
            NewNode.AjustementMurs = oldNode.AjustementMurs
            NewNode.Volume = oldNode.Volume
            NewNode.SurfaceMurs = oldNode.SurfaceMurs
            NewNode.SurfacePlafond = oldNode.SurfacePlafond
            NewNode.SurfacePlancher = oldNode.SurfacePlancher

            Dim AliasListeMurs As ArrayList = NewNode.listeMurs
            ' The three totals are reset before summing, because copying the walls leaves them as
            ' set at creation.
            NewNode.MursInsono = 0
            NewNode.MursIntGraphique = 0
            NewNode.MursIsol = 0

            ' Each non-deleted wall adds its longueur to every total whose flag it carries, so one
            ' wall can count in several totals. For example, exterior walls of 3 and 4 give
            ' MursIsol = 7.
            For cpt3 As Integer = 0 To AliasListeMurs.Count - 1
               If Not CType(AliasListeMurs(cpt3), Mur).supprime And CType(AliasListeMurs(cpt3), Mur).murIntNC Then
                  NewNode.MursIntGraphique += CType(AliasListeMurs(cpt3), Mur).longueur
               End If
               If Not CType(AliasListeMurs(cpt3), Mur).supprime And CType(AliasListeMurs(cpt3), Mur).murExterieur Then
                  NewNode.MursIsol += CType(AliasListeMurs(cpt3), Mur).longueur
               End If
               If Not CType(AliasListeMurs(cpt3), Mur).supprime And CType(AliasListeMurs(cpt3), Mur).murInsono Then
                  NewNode.MursInsono += CType(AliasListeMurs(cpt3), Mur).longueur
               End If
            Next

            ' The level's totals are added to the parent Node and to the Node of the parent's own
            ' tree parent. This needs the building node to have a tree parent; the "Bâtiment" case
            ' below offers only Pieces.Nodes(0) as a building's parent.
            Dim MursIntGraphique As Double
            Dim MursIsol As Double
            Dim MursInsono As Double
            MursIntGraphique = NewNode.mursIntGraphique
            MursIsol = NewNode.MursIsol
            MursInsono = NewNode.MursInsono
            oldNode.mursIntGraphique += MursIntGraphique
            oldNode.MursIsol += MursIsol
            oldNode.MursInsono += MursInsono
            CType(NodeParent.Parent.Tag, Node).mursIntGraphique += MursIntGraphique
            CType(NodeParent.Parent.Tag, Node).MursIsol += MursIsol
            CType(NodeParent.Parent.Tag, Node).MursInsono += MursInsono
         End If

         ' The key is the counter before it is incremented. For example, nextNoPiece 12 gives key
         ' "12" and NoPiece 12, and the counter becomes 13 for the next insert.
         Dim NewDiv As UltraTreeNode = NodeParent.Nodes.Add(nextNoPiece.ToString, ComboNom.Text & ComboGardeRobe.Text)
         nextNoPiece += 1
         ' DataKey holds the type that ComboType_RowSelected reads to decide which nodes can serve
         ' as parents.
         NewDiv.DataKey = TypeData
         NewDiv.Tag = NewNode

         Dim NewAppearance As New Infragistics.Win.Appearance
         NewAppearance.BackColor2 = System.Drawing.Color.FromArgb(255, 255, 0)
         NewAppearance.Image = 1
         NewDiv.Override.NodeAppearance = NewAppearance

         ' Only a new building becomes the active tree node; other types just scroll into view.
         If NewDiv.DataKey = "Bâtiment" Then
            Pieces.ActiveNode = NewDiv
         End If


         NewDiv.BringIntoView()

      End If

      ' These steps run even when validation failed or no parent existed, so the proposed names
      ' are always recomputed and the search flags always set.
      Pieces.Refresh()
      ajusteComboNom()
      nouvelleRecherche = True
      nouvelleRechercheQte = True
      rafraichitVerif()


      ' Save is enabled after every OK, including when nothing was added.
      UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True


   End Sub


   ''' <summary>
   ''' Rebuilds the parent and name lists for the selected type. With an empty tree or no row
   ''' selected, it only refreshes the tree.
   ''' </summary>
   Friend Sub ComboType_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles ComboType.RowSelected

      If Pieces.Nodes.Count > 0 And Not e.Row Is Nothing Then
         Dim DS As UltraWinDataSource.UltraDataSource
         Dim AliasAjoutDiv_Parents = AjoutDiv_Parents
         AliasAjoutDiv_Parents.Rows.Clear()

         ' MyArray gets each top-level node, then toutesLesNodes is given the same list to fill
         ' from that node.
         Dim MyArray As New ArrayList
         For Each UltraNode As UltraTreeNode In Pieces.Nodes
            MyArray.Add(UltraNode)
            toutesLesNodes(UltraNode, MyArray)
         Next

         ' Each case fills AjoutDiv_Parents with the node object in column 0 and a display path in
         ' column 1. It also sets DS, the source of that type's proposed names.
         Select Case e.Row.Cells(0).Value
            Case "Bâtiment"
               ' A building can only go under the first top-level node; its label is read through
               ' key "0".
               AliasAjoutDiv_Parents.Rows.Add(Pieces.Nodes(0), Pieces.GetNodeByKey("0").Text)
               DS = AjoutDiv_Batiments
               ComboParent.Enabled = True

            Case "Niveau"
               For cpt = 0 To MyArray.Count - 1
                  If Convert.ToString(CType(MyArray(cpt), UltraTreeNode).DataKey) = "Bâtiment" Then
                     AliasAjoutDiv_Parents.Rows.Add(MyArray(cpt), CType(MyArray(cpt), UltraTreeNode).Text)
                  End If
               Next
               DS = AjoutDiv_Niveaux
               ComboParent.Enabled = True

            ' Apartments and levels both qualify here. The building name is prefixed only when
            ' Pieces has more than one top-level node, so an apartment "A" on "Étage 1" reads
            ' "B/Étage 1/A" instead of "Étage 1/A".
            Case "Sous-traitants et divers"
               For cpt = 0 To MyArray.Count - 1
                  Dim Prenom As String = ""
                  If Convert.ToString(CType(MyArray(cpt), UltraTreeNode).DataKey) = "Appartement" Then
                     If Pieces.Nodes.Count > 1 Then
                        Prenom = CType(MyArray(cpt), UltraTreeNode).Parent.Parent.Text & "/"
                     End If
                     AliasAjoutDiv_Parents.Rows.Add(MyArray(cpt), Prenom & CType(MyArray(cpt), UltraTreeNode).Parent.Text & "/" & CType(MyArray(cpt), UltraTreeNode).Text)
                  End If
                  If Convert.ToString(CType(MyArray(cpt), UltraTreeNode).DataKey) = "Niveau" Then
                     If Pieces.Nodes.Count > 1 Then
                        Prenom = CType(MyArray(cpt), UltraTreeNode).Parent.Text & "/"
                     End If
                     AliasAjoutDiv_Parents.Rows.Add(MyArray(cpt), Prenom & CType(MyArray(cpt), UltraTreeNode).Text)
                  End If
               Next
               DS = AjoutDiv_StDiv
               ComboParent.Enabled = True

            Case "Appartement"
               For cpt = 0 To MyArray.Count - 1
                  If Convert.ToString(CType(MyArray(cpt), UltraTreeNode).DataKey) = "Niveau" Then
                     If Pieces.Nodes.Count > 1 Then
                        AliasAjoutDiv_Parents.Rows.Add(MyArray(cpt), CType(MyArray(cpt), UltraTreeNode).Parent.Text & "/" & CType(MyArray(cpt), UltraTreeNode).Text)
                     Else
                        AliasAjoutDiv_Parents.Rows.Add(MyArray(cpt), CType(MyArray(cpt), UltraTreeNode).Text)
                     End If
                  End If
               Next
               DS = AjoutDiv_Appart
               ComboParent.Enabled = True

            Case "Pièce"
               For cpt = 0 To MyArray.Count - 1
                  Dim Prenom As String = ""
                  If Convert.ToString(CType(MyArray(cpt), UltraTreeNode).DataKey) = "Appartement" Then
                     If Pieces.Nodes.Count > 1 Then
                        Prenom = CType(MyArray(cpt), UltraTreeNode).Parent.Parent.Text & "/"
                     End If
                     AliasAjoutDiv_Parents.Rows.Add(MyArray(cpt), Prenom & CType(MyArray(cpt), UltraTreeNode).Parent.Text & "/" & CType(MyArray(cpt), UltraTreeNode).Text)
                  End If
                  If Convert.ToString(CType(MyArray(cpt), UltraTreeNode).DataKey) = "Niveau" Then
                     If Pieces.Nodes.Count > 1 Then
                        Prenom = CType(MyArray(cpt), UltraTreeNode).Parent.Text & "/"
                     End If
                     AliasAjoutDiv_Parents.Rows.Add(MyArray(cpt), Prenom & CType(MyArray(cpt), UltraTreeNode).Text)
                  End If
               Next
               DS = AjoutDiv_Pieces
               ComboParent.Enabled = True

         End Select

         ComboParent.DataBind()

         ' With no qualifying parent, OK and ComboParent are disabled and one placeholder row with
         ' an empty node is added. OK_Click then finds no node and inserts nothing.
         If AliasAjoutDiv_Parents.Rows.Count = 0 Then
            OK.Enabled = False
            ComboParent.Enabled = False
            AliasAjoutDiv_Parents.Rows.Add(Nothing, "Aucun endroit approprié")
         Else
            OK.Enabled = True
         End If

         ' Preselects the parent row whose node is the active tree node or, below the top level,
         ' that node's parent. Nodes are matched by Handle; row 0 is the fallback.
         Dim ok2 As Boolean = False
         If Not Pieces.ActiveNode Is Nothing Then
            If Not Pieces.ActiveNode.Parent Is Nothing Then
               For cpt = 0 To ComboParent.Rows.Count - 1
                  ' The DBNull check skips the placeholder row, whose cell holds no node.
                  If Not ComboParent.Rows(cpt).Cells(0).Value Is DBNull.Value Then
                     If Pieces.ActiveNode.Handle.ToInt32 = ComboParent.Rows(cpt).Cells(0).Value.Handle.ToInt32 _
                     Or Pieces.ActiveNode.Parent.Handle.ToInt32 = CType(ComboParent.Rows(cpt).Cells(0).Value, UltraTreeNode).Handle.ToInt32 Then
                        ComboParent.Rows(cpt).Activated = True
                        ok2 = True
                     End If
                  End If
               Next
            Else
               For cpt = 0 To ComboParent.Rows.Count - 1
                  If Not ComboParent.Rows(cpt).Cells(0).Value Is DBNull.Value Then
                     If Pieces.ActiveNode.Handle.ToInt32 = ComboParent.Rows(cpt).Cells(0).Value.Handle.ToInt32 Then
                        ComboParent.Rows(cpt).Activated = True
                        ok2 = True
                     End If
                  End If
               Next
            End If
            If Not ok2 AndAlso ComboParent.Rows.Count > 0 Then
               ComboParent.Rows(0).Activated = True
            End If
         Else
            ' With no active tree node, row 0 is activated only if no row is active yet.
            If ComboParent.ActiveRow Is Nothing Then
               ComboParent.Rows(0).Activated = True
            End If
         End If


         ' The names are copied because ajusteComboNom rewrites cells of ComboNom's data source.
         ' Editing the copy leaves the per-type list DS unchanged for the next selection.
         AjoutDiv_Copy.Rows.Clear()
         For cpt = 0 To DS.Rows.Count - 1
            AjoutDiv_Copy.Rows.Add()
            AjoutDiv_Copy.Rows(cpt).SetCellValue(0, DS.Rows(cpt).GetCellValue(0))
         Next

         ComboNom.DataSource = AjoutDiv_Copy
         ComboNom.Rows(0).Activated = True

         ajusteComboNom()

      Else
         Pieces.Refresh()
      End If

   End Sub

   ''' <summary>
   ''' Renames proposed names that clash with existing nodes, hides some fixed rows, then reselects
   ''' the row that matches the typed name with its digits ignored.
   ''' </summary>
   Public Sub ajusteComboNom()

      If ComboType.Text = "Bâtiment" Then
         Dim check As Boolean
         Dim AliasComboNom = ComboNom
         For Each DR As UltraWinDataSource.UltraDataRow In CType(AliasComboNom.DataSource, UltraWinDataSource.UltraDataSource).Rows
            check = True

            ' After each clash, the candidate becomes incremente of the clashing node's text and
            ' all nodes are scanned again. The loop ends only once no node text equals the
            ' candidate.
            While check
               check = False
               For Each unode As UltraTreeNode In Pieces.Nodes
                  If CType(DR.GetCellValue(0), String) = unode.Text Then
                     check = True
                     DR.SetCellValue(0, incremente(unode.Text))
                  End If
               Next
            End While
         Next

         ' If a top-level node is labelled "Bâtiment principal", row 0 is hidden and row 1
         ' activated, so the list must hold at least two rows.
         ComboNom.Rows(0).Activated = True
         For Each unode As UltraTreeNode In Pieces.Nodes
            If unode.Text = "Bâtiment principal" Then
               ComboNom.Rows(0).Hidden = True
               ComboNom.Rows(1).Activated = True

            End If
         Next

      ElseIf ComboType.Text = "Niveau" And ComboParent.Enabled Then
         Dim check As Boolean
         Dim AliasComboNom = ComboNom
         For Each DR As UltraWinDataSource.UltraDataRow In CType(AliasComboNom.DataSource, UltraWinDataSource.UltraDataSource).Rows
            check = True

            While check
               check = False
               For Each unode As UltraTreeNode In ComboParent.ActiveRow.Cells(0).Value.Nodes
                  ' For levels, a candidate also clashes when a child reads the candidate plus "
                  ' 1". For example, "Étage" is taken once "Étage 1" exists, which matches the
                  ' renaming in OK_Click.
                  If CType(DR.GetCellValue(0), String) = unode.Text Or CType(DR.GetCellValue(0), String) & " 1" = unode.Text Then
                     check = True
                     DR.SetCellValue(0, incremente(unode.Text))
                  End If
               Next
            End While
         Next

         ' Rows 1 and 3 are hidden by fixed position when those names already exist under the
         ' parent, so this depends on the row order of the level name list.
         For Each unode As UltraTreeNode In ComboParent.ActiveRow.Cells(0).Value.Nodes
            If unode.Text = "Rez-de-chaussée" Then
               ComboNom.Rows(1).Activated = False
               ComboNom.Rows(1).Hidden = True
            End If
            If unode.Text = "Sous-traitants et divers" Then
               ComboNom.Rows(3).Activated = False
               ComboNom.Rows(3).Hidden = True
            End If
         Next

      ElseIf ComboType.Text = "Appartement" And ComboParent.Enabled Then

         ' For apartments, only exact matches among the chosen parent's children count as clashes.
         Dim check As Boolean
         Dim AliasComboNom = ComboNom
         For Each DR As UltraWinDataSource.UltraDataRow In CType(AliasComboNom.DataSource, UltraWinDataSource.UltraDataSource).Rows
            check = True

            While check
               check = False
               For Each unode As UltraTreeNode In ComboParent.ActiveRow.Cells(0).Value.Nodes
                  If CType(DR.GetCellValue(0), String) = unode.Text Then
                     check = True
                     DR.SetCellValue(0, incremente(unode.Text))
                  End If
               Next
            End While
         Next

      End If

      ComboNom.DataBind()

      ' The first row whose text equals the current text, once all digit runs are removed,
      ' replaces it. For example, typed "Étage 1" and row "Étage 3" both reduce to "Étage ", so
      ' the text becomes "Étage 3".
      For cpt = 0 To ComboNom.Rows.Count - 1
         If System.Text.RegularExpressions.Regex.Replace(ComboNom.Rows(cpt).Cells(0).Value, _
         "[0-9]+", "") = System.Text.RegularExpressions.Regex.Replace(ComboNom.Text, "[0-9]+", "") Then
            ComboNom.Text = ComboNom.Rows(cpt).Cells(0).Value
            Exit For
         End If
      Next

   End Sub

   Friend Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel.Click
      UltraDockManager1.ControlPanes.Item("FloatingAjoutDivision").Close()
   End Sub

   Friend Sub FloatingAjoutDivision_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles FloatingAjoutDivision.Resize
   End Sub

   ''' <summary>
   ''' The tooltip shows the full parent path only when its estimated width, at 6 pixels per
   ''' character, exceeds the combo. For example, 40 characters give 240, which exceeds a 200-pixel
   ''' combo.
   ''' </summary>
   Friend Sub ComboParent_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboParent.ValueChanged
      If Not ComboParent.ActiveRow Is Nothing Then
         Dim TempToolTipInfo As New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
         TempToolTipInfo.ToolTipText = ComboParent.ActiveRow.Cells(1).Text
         If ComboParent.ActiveRow.Cells(1).Text.Length * 6 > ComboParent.Size.Width Then
            TempToolTipInfo.Enabled = Infragistics.Win.DefaultableBoolean.True
         Else
            TempToolTipInfo.Enabled = Infragistics.Win.DefaultableBoolean.False
         End If
         UltraToolTipManager1.SetUltraToolTip(ComboParent, TempToolTipInfo)
      End If
   End Sub

   ''' <summary>
   ''' Enter runs the same path as OK, but only while OK is enabled, so not when the placeholder
   ''' parent is shown. OK_Click ignores both arguments.
   ''' </summary>
   Friend Sub ComboNom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboNom.KeyDown
      If e.KeyCode = Keys.Enter AndAlso OK.Enabled Then
         OK_Click(Nothing, Nothing)
      End If
   End Sub

End Class
