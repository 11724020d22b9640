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
    Friend Shared Function Choisir(ByVal ParamArray chemins() As String) As Action(Of Form)
        Return Sub(f)
                   Dim proprio As FileDialog = f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                   Dim champ = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(proprio)
                   CType(champ("fileNameComboBox"), ComboBox).Text = String.Join(" ", chemins.Select(Function(c) """" & c & """"))
                   ' Mono's file dialog draws the pictures' thumbnails from a thread of its own, and closing it
                   ' before they are drawn can lock it: the user, too, sees them before clicking.
                   Dim fin As Date = Date.Now.AddSeconds(1)
                   While Date.Now < fin
                       Application.DoEvents()
                       Threading.Thread.Sleep(20)
                   End While
                   CType(champ("openSaveButton"), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' A photo of the given size as a JPEG file in the user's folder.
    ''' </summary>
    Friend Shared Function Photo(ByVal nom As String, ByVal l As Integer, ByVal h As Integer) As String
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

    <Fact>
    Public Sub J29_la_suppression_annulee_garde_les_photos_et_confirmee_les_enleve()
        Dim fen As MainBase = AvecBatiments("Cuisine")
        Dim img As Images = fen.fenImages
        Dim apresAnnulation As Integer
        Ui.Executer(Sub()
                        fen.Photos_Click(fen.Photos, EventArgs.Empty)
                        ' The camera link: two photos picked in the file dialog.
                        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(img.TransfererPhotos, {New LinkLabelLinkClickedEventArgs(img.TransfererPhotos.Links(0))})
                        img.thumbsImages.Rows(0).Selected = True
                        img.SupprImage.PerformClick()
                        apresAnnulation = img.thumbsImages.Rows.Count
                        img.SupprImage.PerformClick()
                        img.Close()
                    End Sub, Choisir(Photo("a.jpg", 40, 30), Photo("b.jpg", 30, 40)),
                    Sub(f) f.DialogResult = DialogResult.Cancel,
                    Sub(f) CType(f, CustomDialog).Accept.PerformClick())
        Assert.Equal(2, apresAnnulation)
        ' The cancelled question leaves the last photo selected, and that one goes.
        Assert.Equal({"1|Description|512x384"}, ImagesEnregistrees())
    End Sub

    <Fact>
    Public Sub J29_les_photos_suivent_la_piece_active_de_l_arbre()
        Dim fen As MainBase = AvecBatiments("Cuisine", "Salon")
        Dim img As Images = fen.fenImages
        Dim apres As String = Nothing
        Ui.Executer(Sub()
                        fen.Photos_Click(fen.Photos, EventArgs.Empty)
                        img.AjoutImage.PerformClick()
                        ' The user picks Cuisine in the tree while the window shows Salon's photos.
                        fen.Pieces.ActiveNode = fen.Pieces.GetNodeByKey("1")
                        apres = img.Text & " " & img.thumbsImages.Rows.Count
                    End Sub, Choisir(Photo("salon.jpg", 40, 30)))
        Assert.Equal("Visionner les Images (Division: Cuisine) 0", apres)
        Assert.Equal({"2|Salon|512x384"}, ImagesEnregistrees())
    End Sub

    <Fact>
    Public Sub J29_un_fichier_qui_n_est_pas_une_image_est_signale()
        Dim fen As MainBase = AvecBatiments("Cuisine")
        Dim faux As String = Path.Combine(Programme.Racine, "faux.jpg")
        File.WriteAllText(faux, "pas une image")
        Ui.Vus.Clear()
        Ui.Executer(Sub()
                        fen.Photos_Click(fen.Photos, EventArgs.Empty)
                        fen.fenImages.AjoutImage.PerformClick()
                    End Sub, Choisir(faux), Sub(f) f.Close())
        Assert.Equal(": Erreur lors de l'ouverture de l'image. Le format n'est probablement pas supporté.", Ui.Vus(1))
    End Sub

    <Fact>
    Public Sub J29_la_pancarte_montre_le_chemin_de_la_piece_et_se_ferme_par_echap()
        Dim fen As MainBase = AvecBatiments("Bloc A")
        Dim texte As String = Nothing
        Dim fermee As Boolean
        Dim fond As Color
        Ui.Executer(Sub()
                        ' A level "Salon" in the building.
                        fen.ComboType.SelectedRow = fen.ComboType.Rows(1)
                        fen.ComboNom.Text = "Salon"
                        fen.OK_Click(fen.OK, EventArgs.Empty)
                        fen.Pieces.ActiveNode = fen.Pieces.GetNodeByKey("2")
                        fen.DescriptionPhotos_Click(fen.DescriptionPhotos, EventArgs.Empty)
                    End Sub, Sub(f)
                                 Dim etiquette As Control = CType(f, PancartePhotos).Texte
                                 texte = etiquette.Text
                                 Using image As New Bitmap(etiquette.Width, etiquette.Height)
                                     etiquette.DrawToBitmap(image, New Rectangle(Point.Empty, image.Size))
                                     fond = image.GetPixel(1, 1)
                                 End Using
                                 GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.Escape)})
                                 fermee = Not f.Visible
                             End Sub)
        Assert.Equal(" Bloc A " & vbCrLf & "/ SALON", texte)
        ' White letters on the black of the label's appearance.
        Assert.Equal(Color.Black.ToArgb(), fond.ToArgb())
        Assert.True(fermee)
    End Sub
End Class
