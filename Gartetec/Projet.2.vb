' Writes the in-memory project tree to the SQLite file at pathFichier. It first drops the
' deletecascade trigger if it exists. It then flags deleted nodes, removes deleted activities, and
' rewrites every table row of each dirty node as one batch per node. A second pass over the same
' nodes stores their PNG screenshots through binary parameters and only then clears the dirty
' flag. One SqliteCommand is reused throughout, so its CommandText is reset or appended to before
' each executeTransaction call. The getListeActivites overload forwards to another overload with
' the fixed projet.db path.
Imports Infragistics.Win.UltraWinTree
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports Mono.Data.SqliteClient

Partial Public Class Projet

    ''' <summary>
    ''' nodesList holds UltraTreeNode objects whose Tag is a Node, and the two ID lists hold the
    ''' integers removed since the last save; both ID lists are emptied at the end.
    ''' </summary>
    Public Sub dumpHD(ByRef nodesList As ArrayList, ByRef nodesDeletees As ArrayList, ByRef activitesDeletees As ArrayList)

        Dim nodeSauve As Node
        Dim mur As Mur
        Dim i As Integer
        Dim dimensions As longLargHaut
        Dim showPB As Boolean
        Dim activite As activiteSimple
        Dim couts As StructCouts

        ' The progress form and Application.DoEvents are used only on managed thread 1; calls from
        ' any other thread skip all pb access.
        showPB = (Thread.CurrentThread.ManagedThreadId = 1)
        If showPB Then
            pb.UltraProgressBar1.Value = 0
            pb.Message.Text = "Veuillez patienter..."
            pb.Show()
            Application.DoEvents()
        End If

        ' Effacer les entrees des nodes deletees
        Dim connection As New SqliteConnection("URI=file:" + pathFichier + ",version=3")
        connection.Open()
        Dim command As SqliteCommand = connection.CreateCommand
        ' The loop only rewrites CommandText when the trigger is found; the DROP runs after the
        ' reader is closed, because the test below looks for that exact text.
        command.CommandText = "SELECT name FROM sqlite_master WHERE type='trigger'"
        Dim dtr As SqliteDataReader = command.ExecuteReader
        While dtr.Read()
            If dtr("name") = "deletecascade" Then
                command.CommandText = "DROP TRIGGER deletecascade"
            End If
        End While
        dtr.Close()

        ' Lors de la creation des bases de donnees, le trigger 'deletecascade'
        ' n'existe pas encore dans les bases crées avec des version anterieure a 1.2.5310
        ' Le but essentiel etant d'effacer les node dans la base de donnees.
        If (command.CommandText = "DROP TRIGGER deletecascade") Then
            executeTransaction(command)
        End If
        ' Resets the text so the deletion statements below are appended to an empty batch, not to
        ' the DROP already executed.
        command.CommandText = ""

        ' Builds one OR chain for all IDs, e.g. {4, 7} gives " WHERE NoPiece = 4 OR NoPiece = 7";
        ' an empty list leaves " WHERE " unchanged, so no statement is added.
        Dim WHERE As String = " WHERE "
        For i = 0 To nodesDeletees.Count - 1
            If i > 0 Then
                WHERE &= " OR "
            End If
            WHERE &= "NoPiece = " & CInt(nodesDeletees.Item(i)).ToString
        Next

        If WHERE <> " WHERE " Then
            ' Deleted nodes stay in the table and are only flagged with -1, the same value the
            ' code uses elsewhere for True.
            command.CommandText &= "UPDATE PiecesEtNiveaux SET deleted = -1 " & WHERE & ";"
        End If

        Dim WHERE_ As String = " WHERE "
        For i = 0 To activitesDeletees.Count - 1
            If i > 0 Then
                WHERE_ &= " OR "
            End If
            WHERE_ &= "NoActivite = " & CInt(activitesDeletees.Item(i)).ToString
        Next
        If WHERE_ <> " WHERE " Then
            ' Activities, unlike nodes, are removed outright; both statements go through a single
            ' executeTransaction call if either list was non-empty.
            command.CommandText &= "DELETE FROM Activites" & WHERE_ & ";"
        End If

        If command.CommandText <> "" Then
            executeTransaction(command)
        End If

        Dim progress As Integer = 0
        For Each node As Infragistics.Win.UltraWinTree.UltraTreeNode In nodesList

            ' On s'assure que rien n'est contenu dans command.CommandText au debut de l'
            ' iteration. C'est le cas pour les projets anterieurs qui contiennent des
            ' activites orphelines et n'effectue pas la transaction lorsque ce n'est pas 
            ' le cas de crainte que des insertions precedentes soient ecrasees
            ' si plusieurs jobsite simples contiennent des activites orphelines
            command.CommandText = ""

            ' 100 / Count is a Double and the sum is rounded back to Integer, e.g. 7 nodes give
            ' 14, 28, … 98; a single node gives 100, which is capped to 95 so the bar stays below
            ' full. The loop body never runs on an empty list, so there is no division by zero.
            progress += 100 / nodesList.Count
            If progress > 99 Then progress = 95
            If showPB Then
                pb.UltraProgressBar1.Value = progress
                Application.DoEvents()
            End If
            ' Key, Text, DataKey and the parent's Key are copied from the tree into the Node each
            ' time, so the tree is what gets saved; root nodes keep whatever NoParent they already
            ' held.
            nodeSauve = node.Tag
            If Not (node.Parent Is Nothing) Then
                nodeSauve.NoParent = node.Parent.Key
            End If

            nodeSauve.Nom = node.Text
            nodeSauve.NoPiece = node.Key
            nodeSauve.Type = node.DataKey

            'ATTENTION
            'Important de garder cette initialisation a chaque tour de boucle pour sauver le noeud dans le cas ou il a deja été initialisé
            'Autrement les dimensions n'etant pas changees par l'utilisateur ne seraient pas sauvees

            ' On ecrit seulement lorsque cela est necessaire
            If nodeSauve.dirty Then
                ' Text values are quoted by doubling apostrophes, and numbers use formatBD.
                ' Booleans become -Math.Abs(CInt), so True is stored as -1 and False as 0.
                ' CoutNoeud and CoutEnfants are always written as 0.
                command.CommandText &= "INSERT OR REPLACE INTO PiecesEtNiveaux(Nom, NoParent, NoPiece, Type, CoutNoeud, CoutEnfants, Couleur, ModeGraphique, HauteurGraphique, MursIntGraphique, MursIsol, MursInsono) VALUES ('" & nodeSauve.Nom.Replace("'", "''") & "', " & nodeSauve.NoParent.ToString & ", " & nodeSauve.NoPiece.ToString & ", '" & nodeSauve.Type.Replace("'", "''") & "', 0, 0, '" & nodeSauve.Couleur.Replace("'", "''") & "', " & (-Math.Abs(Convert.ToInt32(nodeSauve.ModeGraphique))).ToString(formatBD) & ", " & nodeSauve.HauteurGraphique.ToString(formatBD) & ", " & nodeSauve.MursIntGraphique.ToString(formatBD) & "," & nodeSauve.MursIsol.ToString(formatBD) & "," & nodeSauve.MursInsono.ToString(formatBD) & ");"

                Dim index As Integer = 0

                ' Child tables are rewritten by deleting all rows of the piece and reinserting
                ' them; NoAnnexe is the position in the list, so the third dimension gets 2.
                command.CommandText &= "DELETE FROM Dimensions WHERE NoPiece = " & nodeSauve.NoPiece.ToString & ";"
                For Each dimensions In nodeSauve.Dimensions
                    command.CommandText &= "INSERT INTO Dimensions(MursInt, Hauteur, Largeur, Longueur, NoPiece, NoAnnexe, Decalage) VALUES (" & dimensions.mursInt.ToString(formatBD) & ", " & dimensions.hauteur.ToString(formatBD) & ", " & dimensions.largeur.ToString(formatBD) & ", " & dimensions.longueur.ToString(formatBD) & ", " & nodeSauve.NoPiece.ToString(formatBD) & ", " & index.ToString(formatBD) & ", " & dimensions.decalage.ToString(formatBD) & ");"
                    index += 1
                Next

                ' Exactly one row of computed surfaces, perimeter, volume and adjustments per
                ' piece, replaced on every save of a dirty node.
                command.CommandText &= "DELETE FROM ResultatsEtAjustements WHERE NoPiece = " & nodeSauve.NoPiece.ToString & ";" & _
                                       "INSERT INTO ResultatsEtAjustements(Volume, AjustementMurs, AjustementPerimetre, AjustementPlafond, AjustementPlancher, NoPiece, Perimetre, SurfaceMurs, SurfacePlafond, SurfacePlancher) VALUES (" & nodeSauve.Volume.ToString(formatBD) & ", " & nodeSauve.AjustementMurs.ToString(formatBD) & ", " & nodeSauve.AjustementPerimetre.ToString(formatBD) & ", " & nodeSauve.AjustementPlafond.ToString(formatBD) & ", " & nodeSauve.AjustementPlancher.ToString(formatBD) & ", " & nodeSauve.NoPiece.ToString(formatBD) & ", " & nodeSauve.Perimetre.ToString(formatBD) & ", " & nodeSauve.SurfaceMurs.ToString(formatBD) & ", " & nodeSauve.SurfacePlafond.ToString(formatBD) & ", " & nodeSauve.SurfacePlancher.ToString(formatBD) & ");"

                ' i is reused as the wall index and must restart at 0 here, since it still holds
                ' its value from the deletion loops above; IndexMur therefore follows list order.
                i = 0
                command.CommandText &= "DELETE FROM Murs WHERE NoPiece = " & nodeSauve.NoPiece.ToString & ";"

                For Each mur In nodeSauve.listeMurs
                    ' Wall flags use the same -1/0 boolean encoding as the piece row.
                    command.CommandText &= "INSERT INTO Murs(IndexMur, NoPiece, DebutX, DebutY, FinX, FinY, Supprime, MurExterieur, Nom, MurInsono, MurIntNC) VALUES (" & i.ToString & ", " & nodeSauve.NoPiece.ToString(formatBD) & ", " & mur.debut.x.ToString(formatBD) & ", " & mur.debut.y.ToString(formatBD) & ", " & mur.fin.x.ToString(formatBD) & ", " & mur.fin.y.ToString(formatBD) & ", " & (-Math.Abs(Convert.ToInt32(mur.supprime))).ToString & ", " & (-Math.Abs(Convert.ToInt32(mur.murExterieur))).ToString & ", '" & mur.nom.Replace("'", "''") & "', " & (-Math.Abs(Convert.ToInt32(mur.murInsono))).ToString & ", " & (-Math.Abs(Convert.ToInt32(mur.murIntNC))).ToString & ");"
                    i += 1
                Next

                ' Insertion des formules, puisque dans fcalcul, ces variables
                ' sont simples et ne representent pas une activite
                If pathFichier = currentDirectory & "\db\fcalcul.bdf" Then
                    Dim k As Integer = 0
                    command.CommandText &= "DELETE FROM Variables WHERE NoPiece = " & nodeSauve.NoPiece.ToString & ";"
                    For j As Integer = 0 To nodeSauve.Variables.Count - 1
                        command.CommandText &= "INSERT INTO Variables(NoPiece, Description, Valeur) VALUES (" & nodeSauve.NoPiece.ToString & ", '" & Convert.ToString(CType(nodeSauve.Variables.Item(j), Object())(0)).Replace("'", "''") & "','" & Convert.ToString(CType(nodeSauve.Variables.Item(j), Object())(1)).Replace("'", "''") & "');"
                        k += 1
                    Next
                End If

                ' Activities are upserted by INSERT OR REPLACE instead of delete-then-insert;
                ' activities removed by the user disappear only through the activitesDeletees
                ' statement above.
                For Each activite In nodeSauve.Activites
                    command.CommandText &= "INSERT OR REPLACE INTO Activites(NoActivite, NoPiece, NoItem, NomItem, TypeActivite, Description, Plafond, Plancher, Murs, Perimetre, AutreLieu, TotalDivers, TotalMainDOeuvre, TotalMateriel, TotalTotal, QteMat, UnitesMat, CoutUniMat, QteMD, UnitesMD, CoutUniMD, GenererDesc, CategItem, Ordre, SousCategItem, ST, PourcentPlancher, PourcentPlafond, PourcentMurs, PourcentPerimetre, Separateur, TempsNbHeuresParUni, TempsUnites, TempsQuantite, TempsNbHeures, TempsQuantiteAuto, TempsCoutHoraire, IndexMursSelectionnes, SurfaceSelectionneeBool, Formule, FormuleResultat, FormuleUnites, FournitQte, FournitUnites, InsertCommeUnites, UnitesAlloc, Transferer) VALUES (" & activite.noActivite.ToString & ", " & nodeSauve.NoPiece.ToString & " ,'" & activite.noItem.Replace("'", "''") & "' ,'" & activite.nomItem.Replace("'", "''") & "' ,'" & activite.typeActivite.Replace("'", "''") & "' ,'" & activite.description.Replace("'", "''") & "', " & (-Math.Abs(Convert.ToInt32(activite.plafond))).ToString & ", " & (-Math.Abs(Convert.ToInt32(activite.plancher))).ToString & ", " & (-Math.Abs(Convert.ToInt32(activite.murs))).ToString & ", " & (-Math.Abs(Convert.ToInt32(activite.perimetre))).ToString & ", '" & activite.autre.Replace("'", "''") & "', " & activite.totalDivers.ToString(formatBD) & ", " & activite.totalMainDOeuvre.ToString(formatBD) & ", " & activite.totalMateriel.ToString(formatBD) & ", " & activite.totalTotal.ToString(formatBD) & ", " & activite.qteMat.ToString(formatBD) & ", '" & activite.unitesMat.Replace("'", "''") & "'," & activite.coutUniMat.ToString(formatBD) & ", " & activite.qteMD.ToString(formatBD) & ", '" & activite.unitesMD.Replace("'", "''") & "'," & activite.coutUniMD.ToString(formatBD) & ", " & (-Math.Abs(Convert.ToInt32(activite.genererDesc))).ToString(formatBD) & ",'" & activite.categItem.Replace("'", "''") & "', " & activite.ordre.ToString() & ", '" & activite.sousCategItem.Replace("'", "''") & "', " & (-Math.Abs(Convert.ToInt32(activite.ST))).ToString(formatBD) & ", " & activite.pourcentPlancher.ToString(formatBD) & ", " & activite.pourcentPlafond.ToString(formatBD) & ", " & activite.pourcentMurs.ToString(formatBD) & ", " & activite.pourcentPerimetre.ToString(formatBD) & ", " & (-Math.Abs(Convert.ToInt32(activite.separateur))).ToString(formatBD) & ", " & activite.tempsNbHeuresParUni.ToString(formatBD) & ", '" & activite.tempsUnites.Replace("'", "''") & "', " & activite.tempsQuantite.ToString(formatBD) & ", " & activite.tempsNbHeures.ToString(formatBD) & ", " & (-Math.Abs(Convert.ToInt32(activite.tempsQuantiteAuto))).ToString(formatBD) & ", " & activite.tempsCoutHoraire.ToString(formatBD) & ", '" & activite.indexMursSelectionnes.Replace("'", "''") & "'," & (-Math.Abs(Convert.ToInt32(activite.surfaceSelectionneeBool))).ToString() & ", '" & activite.formule.Replace("'", "''") & "', " & activite.formuleResultat.ToString(formatBD) & ", '" & activite.formuleUnites.Replace("'", "''") & "', " & activite.fournitQte.ToString(formatBD) & ", '" & activite.fournitUnites.Replace("'", "''") & "', " & (-Math.Abs(Convert.ToInt32(activite.insertCommeUnites))).ToString(formatBD) & ", '" & activite.unitesAlloc.Replace("'", "''") & "', " & (-Math.Abs(Convert.ToInt32(activite.transferer))).ToString(formatBD) & ");"

                    For Each couts In activite.dataCouts
                        ' Nothing strings are replaced by "" before .Replace is called on them in
                        ' the statement below.
                        If (couts.unites Is Nothing) Then couts.unites = ""
                        If (couts.typeCout Is Nothing) Then couts.typeCout = ""
                        ' Cost lines are also upserted, one per entry in dataCouts, keyed with the
                        ' parent activity's NoActivite.
                        command.CommandText &= "INSERT OR REPLACE INTO CoutsActivite (NoActivite, QuantiteAuto, NoLigne, TotalCout, TypeCout, CoutUnitaire, Quantite, Unites) VALUES (" & activite.noActivite.ToString & ", " & (-Math.Abs(Convert.ToInt32(couts.quantiteAuto))).ToString(formatBD) & ", " & couts.noLigne.ToString() & ", " & couts.totalCout.ToString(formatBD) & ", '" & couts.typeCout.Replace("'", "''") & "', " & couts.coutUnitaire.ToString(formatBD) & ", " & couts.quantite.ToString(formatBD) & ", '" & couts.unites.Replace("'", "''") & "');"
                    Next
                Next

                ' One transaction per dirty node holds every statement built above; nodes that are
                ' not dirty are skipped and cost no database work.
                executeTransaction(command)
            End If
        Next

        ' The second pass handles images, which cannot be concatenated into SQL text and go in as
        ' a binary parameter instead; dirty is still true here because the first pass never clears
        ' it.
        For Each node As UltraTreeNode In nodesList
            Dim nodeSauvee As Node = node.Tag
            If nodeSauvee.dirty Then
                Dim ms As MemoryStream
                Dim scForme As Image = nodeSauvee.ScreenShotForme
                Dim scBWForme As Image = nodeSauvee.ScreenShotFormeBW
                If (Not (scForme Is Nothing)) Then
                    ms = New MemoryStream
                    ' The image is encoded as PNG and the stream rewound to 0 so Read copies all
                    ' ms.Length bytes into an array of exactly that size.
                    scForme.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                    'Remets a l'origine
                    ms.Position = 0
                    Dim binaryData(ms.Length - 1) As Byte
                    ms.Read(binaryData, 0, ms.Length)

                    ' ecrit dans la database 
                    command.CommandText = "UPDATE PiecesEtNiveaux SET ScreenShotForme = @ScreenShotForme " & " WHERE NoPiece = " & nodeSauvee.NoPiece.ToString
                    ' Clearing is required because the same command may still carry a parameter
                    ' from a previous image update.
                    command.Parameters.Clear()
                    Dim param As New SqliteParameter("@ScreenShotForme", DbType.Binary)
                    param.Value = binaryData
                    command.Parameters.Add(param)
                    executeTransaction(command)
                End If

                ' The black-and-white screenshot follows the same encode, rewind and parameter
                ' steps, stored in its own column.
                If Not scBWForme Is Nothing Then
                    ms = New MemoryStream
                    scBWForme.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                    'Remets a l'origine
                    ms.Position = 0
                    Dim binaryData(ms.Length - 1) As Byte
                    ms.Read(binaryData, 0, ms.Length)

                    ' ecrit dans la database 
                    command.CommandText = "UPDATE PiecesEtNiveaux SET ScreenShotFormeBW = @ScreenShotFormeBW " & " WHERE NoPiece = " & nodeSauvee.NoPiece.ToString
                    command.Parameters.Clear()
                    Dim param As New SqliteParameter("@ScreenShotFormeBW", DbType.Binary)
                    param.Value = binaryData
                    command.Parameters.Add(param)
                    executeTransaction(command)
                End If
                ' Reset only after both image updates, so the next dumpHD skips this node until it
                ' is changed again.
                nodeSauvee.dirty = False
            End If


        Next
        ' Si l'ajout ou la suppression de noeud est annulee, le hash reste identique
        ' On peut donc vider cette liste
        nodesDeletees.Clear()
        activitesDeletees.Clear()
        ' The progress form is hidden only if this call showed it.
        connection.Close()
        command.Dispose()
        connection.Dispose()

        If showPB Then pb.Hide()
    End Sub

    ''' <summary>
    ''' Reads from projet.db under currentDirectory\db, not from pathFichier; nextNoActivite is
    ''' passed ByRef so the value set by the called overload reaches this caller.
    ''' </summary>
    Public Function getListeActivites(ByVal noPiece As Integer, ByRef nextNoActivite As Integer) As ArrayList
        Return getListeActivites(noPiece, currentDirectory & "\db\projet.db", nextNoActivite)
    End Function

End Class
