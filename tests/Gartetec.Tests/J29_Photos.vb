Imports Gartetec
Imports System.Data.SQLite

''' <summary>
''' J29: room photos (Images "Division", stored in projet.db Images) and the photo placard.
''' </summary>
Public Class J29_Photos

    ''' <summary>
    ''' The program on a new project with buildings added through the division panel (the last one
    ''' active), as the user adds them.
    ''' </summary>
    Private Function AvecBatiments(ByVal ParamArray noms() As String) As MainBase
        Dim fen As MainBase = Programme.Demarrer()
        Ui.Executer(Sub()
                        ' As MainProjet's load handler empties it.
                        fen.ComboGardeRobe.Text = ""
                        For Each nom In noms
                            fen.ComboType.SelectedRow = fen.ComboType.Rows(0)
                            fen.ComboNom.Text = nom
                            fen.OK_Click(fen.OK, EventArgs.Empty)
                        Next
                    End Sub)
        Return fen
    End Function

    ''' <summary>
    ''' An answer to a file dialog: types the paths in its file name box and clicks Open.
    ''' </summary>
    Private Function Choisir(ByVal ParamArray chemins() As String) As Action(Of Form)
        Return Sub(f)
                   Dim proprio As FileDialog = f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                   Dim champ = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(proprio)
                   CType(champ("fileNameComboBox"), ComboBox).Text = String.Join(" ", chemins.Select(Function(c) """" & c & """"))
                   CType(champ("openSaveButton"), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' A photo of the given size as a JPEG file in the user's folder.
    ''' </summary>
    Private Function Photo(ByVal nom As String, ByVal l As Integer, ByVal h As Integer) As String
        Dim chemin As String = Path.Combine(Programme.Racine, nom)
        Using b As New Bitmap(l, h)
            b.Save(chemin, Imaging.ImageFormat.Jpeg)
        End Using
        Return chemin
    End Function

    ''' <summary>
    ''' The rows of the working copy's Images table: owner, description, big picture's size.
    ''' </summary>
    Private Function ImagesEnregistrees() As List(Of String)
        Dim lignes As New List(Of String)
        Using c As New SQLiteConnection("Data Source=" & Path.Combine(VarGlob.currentDirectory, "db", "projet.db"))
            c.Open()
            Using cmd As New SQLiteCommand("SELECT IDProprietaire, Description, ImageBig FROM Images ORDER BY rowid", c), r = cmd.ExecuteReader()
                While r.Read()
                    Using b As New Bitmap(New MemoryStream(CType(r(2), Byte())))
                        lignes.Add(r(0) & "|" & r(1) & "|" & b.Width & "x" & b.Height)
                    End Using
                End While
            End Using
        End Using
        Return lignes
    End Function

    <Fact>
    Public Sub J29_une_photo_ajoutee_et_decrite_est_gardee_dans_le_projet()
        Dim fen As MainBase = AvecBatiments("Cuisine")
        Dim img As Images = fen.fenImages
        Dim description As String = Nothing
        Dim revue As String = Nothing
        Ui.Executer(Sub()
                        fen.Photos_Click(fen.Photos, EventArgs.Empty)
                        img.AjoutImage.PerformClick()
                        description = img.DescriptionText.Text
                        img.DescriptionText.Focus()
                        img.DescriptionText.Text = "Mur nord"
                        img.thumbsImages.Focus()
                        img.Close()
                        fen.Photos_Click(fen.Photos, EventArgs.Empty)
                        revue = img.Text & ": " & CStr(img.thumbsImages.Rows(0).Cells("Description").Value)
                    End Sub, Choisir(Photo("mur.jpg", 800, 200)))
        Assert.Equal("Cuisine", description)
        Assert.Equal({"1|Mur nord|512x128"}, ImagesEnregistrees())
        Assert.Equal("Visionner les Images (Division: Cuisine): Mur nord", revue)
        Assert.True(CType(fen.Pieces.GetNodeByKey("1").Tag, Node).aPhotos)
    End Sub
End Class
