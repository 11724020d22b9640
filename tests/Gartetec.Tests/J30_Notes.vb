Imports Gartetec
Imports System.Data.SQLite

''' <summary>
''' J30: room notes (Notes, stored in projet.db Notes): ink notes drawn with the mouse and typed notes.
''' </summary>
Public Class J30_Notes

    ''' <summary>
    ''' The program on a new project with one building added through the division panel, active.
    ''' </summary>
    Private Function AvecBatiment(ByVal nom As String) As MainBase
        Dim fen As MainBase = Programme.Demarrer()
        Ui.Executer(Sub()
                        ' As MainProjet's load handler empties it.
                        fen.ComboGardeRobe.Text = ""
                        ' The first row of the type combo, as J29's helper also picks when adding
                        ' a building.
                        fen.ComboType.SelectedRow = fen.ComboType.Rows(0)
                        fen.ComboNom.Text = nom
                        ' OK_Click is called directly with the OK button as sender, standing in
                        ' for the click on the division panel.
                        fen.OK_Click(fen.OK, EventArgs.Empty)
                    End Sub)
        Return fen
    End Function

    ''' <summary>
    ''' Draws a stroke with the mouse's left button through the given points of the control.
    ''' </summary>
    Private Sub Tracer(ByVal c As Control, ByVal ParamArray points() As Point)
        ' OnMouseDown, OnMouseMove and OnMouseUp are protected, so they are found by reflection
        ' and invoked on the control itself; each event carries the left button, one click and no
        ' wheel delta.
        Dim souris = Sub(nom As String, p As Point) GetType(Control).GetMethod(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0)})
        souris("OnMouseDown", points(0))
        ' Every point after the first becomes a move. Three points (10,10), (60,40), (120,30) give
        ' a down at (10,10), moves to the other two and an up at (120,30). A single point gives a
        ' down and an up at the same place with no move.
        For Each p In points.Skip(1)
            souris("OnMouseMove", p)
        Next
        souris("OnMouseUp", points.Last())
    End Sub

    ''' <summary>
    ''' The rows of the working copy's Notes table: owner, description, typed text, ink size in bytes.
    ''' </summary>
    Private Function NotesEnregistrees() As List(Of String)
        Dim lignes As New List(Of String)
        Using c As New SQLiteConnection("Data Source=" & Path.Combine(VarGlob.currentDirectory, "db", "projet.db"))
            c.Open()
            ' length(NoteBig) turns the stored ink into its size in bytes, so a row can be
            ' compared as text without its content.
            Using cmd As New SQLiteCommand("SELECT IDProprietaire, Description, TextNote, length(NoteBig) FROM Notes ORDER BY rowid", c), r = cmd.ExecuteReader()
                While r.Read()
                    lignes.Add(r(0) & "|" & r(1) & "|" & r(2) & "|" & r(3))
                End While
            End Using
        End Using
        Return lignes
    End Function

    ''' <summary>
    ''' The blue pixels that the ink panel shows.
    ''' </summary>
    Private Function EncreBleue(ByVal panneau As Control) As Integer
        ' Drawing the panel into a bitmap checks what the user sees, not the strokes the window
        ' keeps.
        Using b As New Bitmap(panneau.Width, panneau.Height)
            panneau.DrawToBitmap(b, New Rectangle(Point.Empty, b.Size))
            Dim n As Integer
            For x = 0 To b.Width - 1
                For y = 0 To b.Height - 1
                    Dim c = b.GetPixel(x, y)
                    ' A pixel counts only when it is clearly blue. (0,0,255) counts, but a paler
                    ' edge such as (100,100,255) does not, because red is not under 80.
                    If c.B > 200 AndAlso c.R < 80 AndAlso c.G < 80 Then n += 1
                Next
            Next
            Return n
        End Using
    End Function

    <Fact>
    Public Sub J30_une_note_manuscrite_et_une_note_tapee_sont_gardees_et_revues()
        Dim fen As MainBase = AvecBatiment("Cuisine")
        Dim n As Notes = fen.fenNotes
        Dim encre As Integer
        Dim texte As String = Nothing
        Ui.Executer(Sub()
                        fen.Notes_Click(fen.Notes, EventArgs.Empty)
                        ' The button switches the fresh note from typing to ink, so the stroke
                        ' lands on PanelInk.
                        n.TextNoteButton.PerformClick()
                        Tracer(n.PanelInk, New Point(10, 10), New Point(60, 40), New Point(120, 30))
                        ' AjoutImage stores the ink note and starts a new one. The text typed next
                        ' is stored when the window closes, as the second row shows.
                        n.AjoutImage.PerformClick()
                        n.TextNote.Text = "Poser le carrelage"
                        n.Close()
                        fen.Notes_Click(fen.Notes, EventArgs.Empty)
                        ' Activating a row reopens that note; the ink note hides TextNote, so the
                        ' blue pixels are counted only when it is hidden.
                        n.thumbsImages.Rows(0).Activate()
                        encre = If(n.TextNote.Visible, 0, EncreBleue(n.PanelInk))
                        n.thumbsImages.Rows(1).Activate()
                        texte = If(n.TextNote.Visible, n.TextNote.Text, "")
                    End Sub)
        ' The ink note has no text and 38 bytes of ink, while the typed note still has 3 bytes in
        ' NoteBig.
        Assert.Equal({"1|Description||38", "1|Description|Poser le carrelage|3"}, NotesEnregistrees())
        Assert.True(encre > 100, encre & " pixels bleus")
        Assert.Equal("Poser le carrelage", texte)
    End Sub

    <Fact>
    Public Sub J30_les_notes_laissees_vides_ne_sont_pas_gardees()
        Dim fen As MainBase = AvecBatiment("Cuisine")
        Dim n As Notes = fen.fenNotes
        Ui.Executer(Sub()
                        fen.Notes_Click(fen.Notes, EventArgs.Empty)
                        ' Adding or switching notes with nothing drawn or typed leaves no row, and
                        ' the room's node is not marked aNotes.
                        n.AjoutImage.PerformClick()
                        n.TextNoteButton.PerformClick()
                        n.Close()
                    End Sub)
        Assert.Empty(NotesEnregistrees())
        Assert.False(CType(fen.Pieces.GetNodeByKey("1").Tag, Node).aNotes)
    End Sub

    <Fact>
    Public Sub J30_passer_au_manuscrit_demande_avant_de_perdre_le_texte()
        Dim fen As MainBase = AvecBatiment("Cuisine")
        Dim n As Notes = fen.fenNotes
        Dim apresNon As String = Nothing
        Ui.Executer(Sub()
                        fen.Notes_Click(fen.Notes, EventArgs.Empty)
                        n.TextNote.Text = "Mesurer la fenêtre"
                        ' The first switch asks before dropping the text. The No answer keeps the
                        ' text box shown with its text; the second switch is accepted, so nothing
                        ' is stored.
                        n.TextNoteButton.PerformClick()
                        apresNon = n.TextNote.Visible & " " & n.TextNote.Text
                        n.TextNoteButton.PerformClick()
                        n.Close()
                    End Sub, Sub(f) f.DialogResult = DialogResult.No, Sub(f) CType(f, CustomDialog).Accept.PerformClick())
        Assert.Equal("True Mesurer la fenêtre", apresNon)
        Assert.Empty(NotesEnregistrees())
    End Sub

    <Fact>
    Public Sub J30_une_note_supprimee_apres_confirmation_disparait()
        Dim fen As MainBase = AvecBatiment("Cuisine")
        Dim n As Notes = fen.fenNotes
        Ui.Executer(Sub()
                        fen.Notes_Click(fen.Notes, EventArgs.Empty)
                        n.TextNote.Text = "Première"
                        n.AjoutImage.PerformClick()
                        n.TextNote.Text = "Seconde"
                        ' After the CustomDialog is accepted, only the current note, "Seconde",
                        ' goes; "Première", stored by AjoutImage, stays.
                        n.SupprImage.PerformClick()
                        n.Close()
                    End Sub, Sub(f) CType(f, CustomDialog).Accept.PerformClick())
        Assert.Equal({"1|Description|Première|3"}, NotesEnregistrees())
    End Sub
End Class
