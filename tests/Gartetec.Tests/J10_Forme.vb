Imports Gartetec
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' J10: a room's shape drawn in FormePiece, its surfaces from the tessellation.
''' </summary>
Public Class J10_Forme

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
    Private Sub Dessiner(ByVal fen As MainBase, ByVal travail As Action(Of FormePiece))
        Ui.Executer(Sub()
                        Dim minuterie As New Windows.Forms.Timer With {.Interval = 100}
                        AddHandler minuterie.Tick, Sub()
                                                       Dim forme As FormePiece = Application.OpenForms.OfType(Of FormePiece).FirstOrDefault(Function(f) f.Visible)
                                                       If forme Is Nothing Then Return
                                                       minuterie.Stop()
                                                       Try
                                                           travail(forme)
                                                       Finally
                                                           forme.Close()
                                                       End Try
                                                   End Sub
                        minuterie.Start()
                        fen.ScreenShotShape_MouseDown(fen.ScreenShotShape, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                        minuterie.Dispose()
                    End Sub)
    End Sub

    ''' <summary>
    ''' Picks a ready-made shape in the shape list, as its drop-down closes.
    ''' </summary>
    Private Sub Choisir(ByVal forme As FormePiece, ByVal nom As String)
        forme.TypeFormeCombo.Rows.Cast(Of UltraGridRow).First(Function(r) CStr(r.Cells("nom").Value) = nom).Activate()
        GetType(ComboBox).GetMethod("OnDropDownClosed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(forme.TypeFormeCombo, {EventArgs.Empty})
    End Sub

    Private Function Lire(ByVal sql As String) As Object
        Using cnt As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" & Path.Combine(VarGlob.currentDirectory, "db", "projet.db") & ",version=3")
            cnt.Open()
            Using cmd = cnt.CreateCommand()
                cmd.CommandText = sql
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub J10_piece_carree_dessinee()
        Dim fen As MainBase = Piece()
        Dim plancher As Double
        Dessiner(fen, Sub(f)
                          Choisir(f, "Carré")
                          plancher = f.PlancherVal
                      End Sub)
        Assert.Equal(64.0, plancher)
        Assert.Equal(64.0, fen.PlancherVal)
        Assert.Equal(32.0, fen.PerimetreVal)
        Assert.Equal(256.0, fen.MursVal)
        Dim salon As Node = J08_Arbre.Noeud(fen, "Salon").Tag
        Assert.Equal(4, salon.listeMurs.Count)
        Assert.NotNull(salon.ScreenShotForme)
        Ui.Executer(Sub() fen.dumpHD())
        Dim no As Object = Lire("SELECT NoPiece FROM PiecesEtNiveaux WHERE Nom = 'Salon'")
        Assert.Equal(4L, CLng(Lire("SELECT COUNT(*) FROM Murs WHERE NoPiece = " & no)))
        Assert.Equal(512.0, CDbl(Lire("SELECT Volume FROM ResultatsEtAjustements WHERE NoPiece = " & no)))
    End Sub
End Class
