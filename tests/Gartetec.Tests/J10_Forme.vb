Imports Gartetec
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' J10: a room's shape drawn in FormePiece, its surfaces from the tessellation.
''' </summary>
Public Class J10_Forme

    ''' <summary>
    ''' Builds the tree building, level, room, each added under the previous one's name and starting
    ''' from the first root node's text, then makes "Salon" the active node; Dessiner opens the
    ''' shape window of whichever room is active, so the room must be active first.
    ''' </summary>
    Private Function Piece() As MainBase
        Dim fen As MainBase = Programme.Demarrer()
        J08_Arbre.Ajouter(fen, "Bâtiment", fen.Pieces.Nodes(0).Text, "Maison")
        J08_Arbre.Ajouter(fen, "Niveau", "Maison", "Rez-de-chaussée")
        J08_Arbre.Ajouter(fen, "Pièce", "Rez-de-chaussée", "Salon")
        Ui.Executer(Sub() fen.Pieces.ActiveNode = J08_Arbre.Noeud(fen, "Salon"))
        Return fen
    End Function

    ''' <summary>
    ''' Clicks the room's shape picture (the shape window stays open while the click handler runs),
    ''' does the work in the shape window, then closes it, which writes the shape back.
    ''' </summary>
    Friend Shared Sub Dessiner(ByVal fen As MainBase, ByVal travail As Action(Of FormePiece), ByVal ParamArray reponses() As Action(Of Form))
        ' The click handler at the end returns only once the shape window has closed. The work
        ' therefore cannot run after the click and is handed to a timer instead. A Windows Forms
        ' timer ticks on the UI thread through the message loop, so it keeps firing while the
        ' shape window is open. The answers in reponses go to Ui.Executer for any other dialog
        ' that comes up on the way.
        Ui.Executer(Sub()
                        Dim minuterie As New Windows.Forms.Timer With {.Interval = 100}
                        AddHandler minuterie.Tick, Sub()
                                                       ' Ticks that come before the window is shown find
                                                       ' nothing and wait for the next 100 ms.
                                                       Dim forme As FormePiece = Application.OpenForms.OfType(Of FormePiece).FirstOrDefault(Function(f) f.Visible)
                                                       If forme Is Nothing Then Return
                                                       ' The timer is stopped before the work, because the
                                                       ' work calls Application.DoEvents, which would
                                                       ' otherwise let another Tick start the work a second
                                                       ' time on the same window.
                                                       minuterie.Stop()
                                                       Try
                                                           travail(forme)
                                                       Finally
                                                           ' The window closes even when the work throws, so
                                                           ' the click handler returns and the test fails on
                                                           ' the exception instead of waiting on an open
                                                           ' window.
                                                           forme.Close()
                                                       End Try
                                                   End Sub
                        minuterie.Start()
                        fen.ScreenShotShape_MouseDown(fen.ScreenShotShape, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                        ' By now the timer has stopped itself, or the window never showed, in
                        ' which case the work never ran.
                        minuterie.Dispose()
                    End Sub, reponses)
    End Sub

    ''' <summary>
    ''' Picks a ready-made shape in the shape list, as its drop-down closes.
    ''' </summary>
    Friend Shared Sub Choisir(ByVal forme As FormePiece, ByVal nom As String)
        ' First throws if no row's "nom" cell equals nom, so a misspelt shape name stops the test
        ' at this point.
        forme.TypeFormeCombo.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("nom").Value) = nom).Activate()
        ' The protected method is looked up on ComboBox, so the call needs TypeFormeCombo to be a
        ' ComboBox instance; invoking it raises DropDownClosed, as closing the list by hand does.
        GetType(ComboBox).GetMethod("OnDropDownClosed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(forme.TypeFormeCombo, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The square gives 64 of floor. A perimeter of 32 means 8 ft sides, and 256 of walls is 32 ×
    ''' 8, so the walls are 8 high; the volume of 512 is then 64 × 8.
    ''' </summary>
    <Fact>
    Public Sub J10_piece_carree_dessinee()
        Dim fen As MainBase = Piece()
        Dim plancher As Double
        Dessiner(fen, Sub(f)
                          Choisir(f, "Carré")
                          ' This value is read inside the window, before it closes, so the
                          ' window's own total can be compared with the main window's total after
                          ' the write-back.
                          plancher = f.PlancherVal
                      End Sub)
        Assert.Equal(64.0, plancher)
        Assert.Equal(64.0, fen.PlancherVal)
        Assert.Equal(32.0, fen.PerimetreVal)
        Assert.Equal(256.0, fen.MursVal)
        Dim salon As Node = J08_Arbre.Noeud(fen, "Salon").Tag
        Assert.Equal(4, salon.listeMurs.Count)
        Assert.NotNull(salon.ScreenShotForme)
        ' The room is written out before the queries, so they see its four walls and its volume.
        Ui.Executer(Sub() fen.dumpHD())
        Dim no As Object = Programme.Lire("SELECT NoPiece FROM PiecesEtNiveaux WHERE Nom = 'Salon'")
        Assert.Equal(4L, CLng(Programme.Lire("SELECT COUNT(*) FROM Murs WHERE NoPiece = " & no)))
        Assert.Equal(512.0, CDbl(Programme.Lire("SELECT Volume FROM ResultatsEtAjustements WHERE NoPiece = " & no)))
    End Sub

    ''' <summary>
    ''' The chosen shape is an L: its rectangles, 8x4 and 4x4, add up to 48 of floor and ceiling,
    ''' and its perimeter of 32 equals that of its 8 by 8 bounding square, so the walls are again 32
    ''' × 8 = 256.
    ''' </summary>
    <Fact>
    Public Sub J10_piece_en_L_donne_deux_rectangles()
        Dim fen As MainBase = Piece()
        Dessiner(fen, Sub(f) Choisir(f, "ExtHaut"))
        Assert.Equal(48.0, fen.PlancherVal)
        Assert.Equal(48.0, fen.PlafondVal)
        Assert.Equal(32.0, fen.PerimetreVal)
        Assert.Equal(256.0, fen.MursVal)
        Dim dimensions = CType(J08_Arbre.Noeud(fen, "Salon").Tag, Node).Dimensions.Cast(Of longLargHaut)
        ' Both the order of the rectangles and their sizes are checked: the 8x4 comes before the
        ' 4x4.
        Assert.Equal({"8x4", "4x4"}, dimensions.Select(Function(d) d.longueur & "x" & d.largeur))
    End Sub

    ''' <summary>
    ''' A wall's length typed in feet in the walls' table: the next walls follow, the room stays
    ''' square-cornered.
    ''' </summary>
    <Fact>
    Public Sub J10_allonger_un_mur_dans_le_tableau_allonge_la_piece()
        Dim fen As MainBase = Piece()
        Dessiner(fen, Sub(f)
                          Choisir(f, "Carré")
                          ' Pending messages are handled after the shape choice, before the
                          ' table's first cell is edited.
                          Application.DoEvents()
                          f.MursTableau.ActiveCell = f.MursTableau.Rows(0).Cells("LongueurPi")
                          f.MursTableau.PerformAction(UltraGridAction.EnterEditMode)
                          CType(f.MursTableau, DataGridView).EditingControl.Text = "12"
                          f.MursTableau.PerformAction(UltraGridAction.ExitEditMode)
                      End Sub)
        ' The 8 by 8 square becomes 12 by 8: 12 × 8 = 96 of floor and 2 × (12 + 8) = 40 of
        ' perimeter, still one rectangle.
        Assert.Equal(96.0, fen.PlancherVal)
        Assert.Equal(40.0, fen.PerimetreVal)
        Dim dimensions = CType(J08_Arbre.Noeud(fen, "Salon").Tag, Node).Dimensions.Cast(Of longLargHaut)
        Assert.Equal("12x8", dimensions.Single().longueur & "x" & dimensions.Single().largeur)
    End Sub
<Fact>
    Public Sub J10_importer_la_forme_d_une_autre_piece()
        Dim fen As MainBase = Piece()
        ' Salon is drawn first, so that there is a shape to import into the kitchen.
        Dessiner(fen, Sub(f) Choisir(f, "ExtHaut"))
        J08_Arbre.Ajouter(fen, "Pièce", "Rez-de-chaussée", "Cuisine")
        Ui.Executer(Sub() fen.Pieces.ActiveNode = J08_Arbre.Noeud(fen, "Cuisine"))
        Dessiner(fen, Sub(f)
                          Dim barre = f.UltraToolbarsManager1
                          ' The toolbar's protected click method is invoked with the import tool,
                          ' as Outil does below.
                          barre.GetType().GetMethod("OnToolClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(barre, {barre.Tools("ImporterShape"), Nothing})
                      End Sub,
                      Sub(f)
                          ' This answer receives the dialog that the import tool opens while the
                          ' shape window is still up; the cast fails if another form comes first.
                          Dim i As ImporterShape = CType(f, ImporterShape)
                          Dim liste As New ArrayList
                          ' toutesLesNodes gathers every node from the first root into liste, and
                          ' Salon is then picked from them by its text.
                          fen.toutesLesNodes(i.Pieces.Nodes(0), liste)
                          i.Pieces.ActiveNode = liste.Cast(Of Infragistics.Win.UltraWinTree.UltraTreeNode).First(Function(n) n.Text = "Salon")
                          i.GoButton.PerformClick()
                      End Sub)
        Assert.Equal(48.0, fen.PlancherVal)
        ' The L has six walls, and the kitchen gets all of them.
        Assert.Equal(6, CType(J08_Arbre.Noeud(fen, "Cuisine").Tag, Node).listeMurs.Count)
        ' The kitchen's first wall is a distinct object from Salon's, so a later change to one
        ' room's walls does not reach the other room.
        Assert.NotSame(CType(J08_Arbre.Noeud(fen, "Salon").Tag, Node).listeMurs(0), CType(J08_Arbre.Noeud(fen, "Cuisine").Tag, Node).listeMurs(0))
    End Sub

    ''' <summary>
    ''' A tool of the shape window's toolbar, clicked.
    ''' </summary>
    Private Sub Outil(ByVal forme As FormePiece, ByVal cle As String)
        ' Tools(cle) looks the tool up by its key, so cle must be a key of the shape window's
        ' toolbar.
        Dim barre = forme.UltraToolbarsManager1
        barre.GetType().GetMethod("OnToolClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(barre, {barre.Tools(cle), Nothing})
    End Sub

    ''' <summary>
    ''' A click in the drawing at the plan's point (x, y) in feet: the mouse is moved there, then
    ''' released.
    ''' </summary>
    Private Sub Clic(ByVal forme As FormePiece, ByVal x As Double, ByVal y As Double)
        ' champ reads a private Single field of the window by name. These fields hold the plan's
        ' visible range and the panel's pixel range, both of which change with zoom and pan.
        Dim champ = Function(nom As String) CSng(GetType(FormePiece).GetField(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(forme))
        ' x is scaled from the plan range to the pixel range. The y axis is flipped from YmaxScr
        ' because plan y grows upward while screen y grows downward. For example, with Xmin 0,
        ' Xmax 16 and 400 pixels across, x = 4 gives 4 / 16 × 400 = 100.
        Dim client As New Point(CInt((x - champ("Xmin")) / (champ("Xmax") - champ("Xmin")) * (champ("XmaxScr") - champ("XminScr"))),
                                CInt(champ("YmaxScr") - (y - champ("Ymin")) / (champ("Ymax") - champ("Ymin")) * (champ("YmaxScr") - champ("YminScr"))))
        ' The real cursor is put at the same point that the event arguments carry.
        Cursor.Position = forme.PanelD3D.PointToScreen(client)
        ' MouseMove with no button is sent first, then MouseUp with the left button at the same
        ' client point.
        GetType(FormePiece).GetMethod("PanelD3D_MouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(forme, {forme.PanelD3D, New MouseEventArgs(MouseButtons.None, 0, client.X, client.Y, 0)})
        GetType(FormePiece).GetMethod("PanelD3D_MouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(forme, {forme.PanelD3D, New MouseEventArgs(MouseButtons.Left, 1, client.X, client.Y, 0)})
    End Sub

    ''' <summary>
    ''' The clicks go through Clic, which reads the view's range after the zoom and pan, so plan
    ''' points still land on the walls. Point (4, 0) is the middle of the bottom wall, and point (8,
    ''' 4) is the middle of the right-hand wall of the 8 by 8 square.
    ''' </summary>
    <Fact>
    Public Sub J10_apres_zoom_et_deplacement_les_murs_supprime_et_exterieur_choisis_a_la_souris()
        Dim fen As MainBase = Piece()
        Dim perimetre, murs, exterieurs As Double
        Dessiner(fen, Sub(f)
                          Choisir(f, "Carré")
                          Application.DoEvents()
                          ' OnClick is invoked directly on the zoom and pan buttons, as a mouse
                          ' click raises it.
                          GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ZoomInBouton, {EventArgs.Empty})
                          GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.PanRightBouton, {EventArgs.Empty})
                          Outil(f, "SupprimerMur")
                          Clic(f, 4, 0)
                          ' These values are read before the window closes: one 8 ft wall is
                          ' deleted, so 32 − 8 = 24 of perimeter and 24 × 8 = 192 of walls.
                          perimetre = f.PerimetreVal
                          murs = f.MursVal
                          Outil(f, "MursExt")
                          Clic(f, 8, 4)
                          ' MursIsol.Tag holds the length chosen as exterior, here the one 8 ft
                          ' wall.
                          exterieurs = CDbl(f.MursIsol.Tag)
                      End Sub)
        Assert.Equal(24.0, perimetre)
        Assert.Equal(192.0, murs)
        Assert.Equal(8.0, exterieurs)
        Dim salon As Node = J08_Arbre.Noeud(fen, "Salon").Tag
        ' The wall through (4, 0) is the first one in the room's wall list.
        Assert.True(CType(salon.listeMurs(0), Mur).supprime)
        Assert.Equal(8.0, salon.MursIsol)
        ' The level, which holds this one room, shows the same 8.
        Assert.Equal(8.0, CType(J08_Arbre.Noeud(fen, "Rez-de-chaussée").Tag, Node).MursIsol)
        ' Deleting a wall leaves the floor at 64.
        Assert.Equal(64.0, fen.PlancherVal)
    End Sub

    ''' <summary>
    ''' A wall's length (and angle after "&lt;") typed in the length box, then Enter.
    ''' </summary>
    Private Sub Taper(ByVal forme As FormePiece, ByVal texte As String)
        ' The text can hold a length alone or a length followed by "<" and an angle. Enter is sent
        ' straight to the box's KeyDown handler.
        forme.LongueurConstruction.Text = texte
        GetType(FormePiece).GetMethod("LongueurConstruction_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(forme, {forme.LongueurConstruction, New KeyEventArgs(Keys.Enter)})
    End Sub

    ''' <summary>
    ''' The angles are degrees from the x axis, with 90 pointing up. From (0, 0) the walls run to
    ''' (12, 0), then (12, 4), then (9, 4), which is cancelled, then (6, 4), (6, 10) and (0, 10);
    ''' the click near the start closes the room. That makes six walls and 12 + 4 + 6 + 6 + 6 + 10 =
    ''' 44 of perimeter. The floor is 12 × 4 + 6 × 6 = 84, split into 10x6 and 6x4, and the walls
    ''' are 44 × 8 = 352.
    ''' </summary>
    <Fact>
    Public Sub J10_piece_en_L_tracee_avec_les_longueurs_tapees_et_une_annulation()
        Dim fen As MainBase = Piece()
        Dim mursAvantFermeture As Integer
        Dessiner(fen, Sub(f)
                          Application.DoEvents()
                          Outil(f, "FormePiece")
                          Clic(f, 0, 0)
                          Taper(f, "12<0")
                          Taper(f, "4<90")
                          Taper(f, "3<180")
                          ' CancelDernierMur drops the 3 ft wall, so the next length starts again
                          ' from (12, 4).
                          GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.CancelDernierMur, {EventArgs.Empty})
                          Taper(f, "6<180")
                          Taper(f, "6<90")
                          Taper(f, "6<180")
                          ' Point (0.3, 0.2) lies near the starting corner and closes the outline.
                          Clic(f, 0.3, 0.2)
                          mursAvantFermeture = f.MursTableau.Rows.Count
                      End Sub)
        Assert.Equal(6, mursAvantFermeture)
        ' Values are compared rounded to three decimals, so tiny floating differences in the
        ' traced corners do not fail the test.
        Assert.Equal(84.0, Math.Round(fen.PlancherVal, 3))
        Assert.Equal(44.0, Math.Round(fen.PerimetreVal, 3))
        Assert.Equal(352.0, Math.Round(fen.MursVal, 3))
        Dim dimensions = CType(J08_Arbre.Noeud(fen, "Salon").Tag, Node).Dimensions.Cast(Of longLargHaut)
        Assert.Equal({"10x6", "6x4"}, dimensions.Select(Function(d) Math.Round(d.longueur, 3) & "x" & Math.Round(d.largeur, 3)))
    End Sub

    ''' <summary>
    ''' An activity's place picked on the drawn plan: one wall of the square room clicked, then
    ''' "surface"; the activity's quantity becomes that wall's surface (8 ft by 8 ft).
    ''' </summary>
    <Fact>
    Public Sub J10_le_mur_choisi_sur_le_plan_donne_la_quantite_de_l_activite()
        ' This room comes from J11_Activites.AvecPiece, which builds it with the add-division
        ' pane.
        Dim piece As Infragistics.Win.UltraWinTree.UltraTreeNode = Nothing
        Dim fen As MainBase = J11_Activites.AvecPiece(piece)
        Dessiner(fen, Sub(f) Choisir(f, "Carré"))
        J11_Activites.CreerItem(fen, "Peinture", "2")
        J11_Activites.Accepter(fen, "Peinture")
        Dim pp As ProprietesPiece = fen.fenetreProprietesPiece
        J11_Activites.Executer(Sub()
                                   ' This uses the same timer pattern as Dessiner, run through
                                   ' J11_Activites.Executer. Here the shape window is opened by
                                   ' the room properties' button, and the timer does not close it.
                                   Dim minuterie As New Windows.Forms.Timer With {.Interval = 100}
                                   AddHandler minuterie.Tick, Sub()
                                                                  Dim forme As FormePiece = Application.OpenForms.OfType(Of FormePiece).FirstOrDefault(Function(f) f.Visible)
                                                                  If forme Is Nothing Then Return
                                                                  minuterie.Stop()
                                                                  ' Pending messages are handled before the click, as
                                                                  ' in the drawing tests after a shape choice.
                                                                  Application.DoEvents()
                                                                  ' The click lands on the middle of the bottom wall.
                                                                  Clic(forme, 4, 0)
                                                                  J11_Activites.Clic(forme.SetLieuSurface)
                                                              End Sub
                                   minuterie.Start()
                                   pp.TableauActivites.Rows(0).Activate()
                                   J11_Activites.Clic(pp.LieuGraphique)
                                   minuterie.Dispose()
                               End Sub)
        Dim activite As UltraGridRow = pp.TableauActivites.Rows(0)
        Assert.False(CBool(activite.Cells("Murs").Value))
        Assert.Equal("Mur Façade", CStr(activite.Cells("AutreLieu").Value))
        ' 64 is the one wall's 8 × 8 surface, and 128 is 64 at the labour unit cost of 2 given to
        ' CreerItem.
        Assert.Equal({64.0, 128.0}, {CDbl(activite.Cells("qteMD").Value), CDbl(activite.Cells("Total").Value)})
    End Sub
End Class
