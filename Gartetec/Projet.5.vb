' Reads and writes project data in SQLite databases through Mono.Data.SqliteClient, and feeds the
' results to Infragistics controls and data sources. Each method opens its own connection, runs
' its statements and disposes the reader, command and connection before it returns, so no
' connection outlives a call. Project data (bar items, project notes, verification results, piece
' costs) lives in db\projet.db under currentDirectory, while images and notes use the database at
' pathFichier. Every write goes through the shared helper executeTransaction instead of running
' directly. The cost routine rolls activity totals up through pieces, apartments, levels and
' buildings, and the image and note savers replace an owner's rows wholesale by deleting them and
' then inserting what the caller passes.
Imports System.IO
Imports System.Windows.Forms

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTabbedMdi

Imports Mono.Data.SqliteClient

Partial Public Class Projet

#Region "Barre items"

    ''' <summary>
    ''' Removes the item keyed itemKey from the explorer bar and then deletes its BarreItems row
    ''' whose NoItem equals that key. The on-screen change happens before the database delete.
    ''' </summary>
    Public Sub supprItemBarre(ByVal ListeItemsTabs As UltraTabControl, ByVal ListeItems As UltraExplorerBar, ByVal itemKey As String)

        ' When the item is the last one in its group, the whole group is dropped and the tab keyed
        ' by the group's key is hidden. Otherwise only the item leaves the group. The group key is
        ' read on the line below before the group is removed, because the item can no longer be
        ' found by key once its group is gone.
        If ListeItems.GetItemByKey(itemKey).Group.Items.Count = 1 Then
            ListeItemsTabs.Tabs.Item(ListeItems.GetItemByKey(itemKey).Group.Key).Visible = False
            ListeItems.Groups.Remove(ListeItems.GetItemByKey(itemKey).Group)
        Else
            ListeItems.GetItemByKey(itemKey).Group.Items.Remove(ListeItems.GetItemByKey(itemKey))
        End If

        ' The command is created on this connection and handed to executeTransaction, so the
        ' connection must stay open until that call returns.
        Dim connexion As New SqliteConnection("URI=file:" & currentDirectory & "\db\projet.db" & ",version=3")
        connexion.Open()
        Dim commande As SqliteCommand = connexion.CreateCommand
        commande.CommandText = "DELETE FROM BarreItems WHERE NoItem = @NoItem"
        Dim parameterNoItem As New SqliteParameter("@NoItem", System.Data.DbType.String)
        parameterNoItem.Value = itemKey
        commande.Parameters.Add(parameterNoItem)
        executeTransaction(commande)
        connexion.Close()
        commande.Dispose()
        connexion.Dispose()

    End Sub
#End Region

#Region "Notes du projet"

    ''' <summary>
    ''' Returns through the ByRef argument the Notes column of the row that AutresProprietes yields
    ''' first.
    ''' </summary>
    Public Sub getNotesProjet(ByRef notes As String)

        'ouverture de la connexion
        Dim connexion As New SqliteConnection("URI=file:" & currentDirectory & "\db\projet.db" & ",version=3")
        connexion.Open()

        'récupération des valeurs enregistrées (s'il y en a)
        Dim commande As SqliteCommand = connexion.CreateCommand
        commande.CommandText = "SELECT Notes FROM AutresProprietes"
        Dim reader As SqliteDataReader = commande.ExecuteReader

        ' The return value of Read is not checked, so AutresProprietes must hold at least one row
        ' before this is called.
        reader.Read()

        'récupération des valeurs
        notes = reader.Item("Notes")

        'fermeture et disposition de la connexion, du commande et du reader
        reader.Close()
        connexion.Close()
        reader.Dispose()
        commande.Dispose()
        connexion.Dispose()

    End Sub

    ''' <summary>
    ''' Writes the project notes into the AutresProprietes table that getNotesProjet reads from.
    ''' </summary>
    Public Sub setNotesProjet(ByRef notes As String)

        Dim connexion As New SqliteConnection("URI=file:" & currentDirectory & "\db\projet.db" & ",version=3")
        connexion.Open()

        Dim commande As SqliteCommand = connexion.CreateCommand
        ' With no WHERE clause, every row of AutresProprietes receives the text. Single quotes are
        ' doubled so the text stays one SQL literal; for example, l'eau is sent as 'l''eau'.
        commande.CommandText = "UPDATE AutresProprietes SET Notes = '" & notes.Replace("'", "''") & "'"

        executeTransaction(commande)

        connexion.Close()
        commande.Dispose()
        connexion.Dispose()

    End Sub

#End Region

#Region "Vérification du projet"
    ''' <summary>
    ''' Fills verificationErreurs with one row per problem. Each row has six columns in this order:
    ''' NoPiece, Nom, NoActivite, activity Description, NoLigne and a message. Two checks append to
    ''' the same list.
    ''' </summary>
    Public Sub ANCIENverifierprojet(ByRef verificationErreurs As UltraDataSource, ByRef nodesList As ArrayList)

        Dim description As String = "Un des coûts engendrés par l'activité = 0 $"

        'erreur 1 : QTE = 0 ou PU = 0 d'une des lignes de cout

        Dim connexion As New SqliteConnection("URI=file:" & currentDirectory & "\db\projet.db" & ",version=3")
        connexion.Open()

        Dim commande As SqliteCommand = connexion.CreateCommand
        ' First check: each cost line whose TotalCout is 0 produces one row, along with its
        ' activity and the piece that holds that activity.
        commande.CommandText = "SELECT p.Nom, p.NoPiece, a.Description, c.NoLigne, a.NoActivite, c.TotalCout FROM Activites a Inner Join CoutsActivite c On a.NoActivite = c.NoActivite Inner Join PiecesEtNiveaux p On p.NoPiece = a.NoPiece WHERE c.TotalCout = 0"

        Dim reader2 As SqliteDataReader = commande.ExecuteReader

        ' The list is cleared once here, before both checks, so the second check adds to the
        ' results of the first.
        verificationErreurs.Rows.Clear()

        While reader2.Read()

            verificationErreurs.Rows.Add(New Object() {Convert.ToString(reader2.Item("NoPiece")), reader2.Item("Nom"), Convert.ToString(reader2.Item("NoActivite")), reader2.Item("Description"), Convert.ToString(reader2.Item("NoLigne")), description})

        End While

        reader2.Close()
        reader2.Dispose()

        'erreur 2 : 2 activités avec le même nom dans la même division
        Dim description2 As String = "Deux activités du même nom dans une même division"
        ' The starting values make the first row compare against an empty name and piece -1, so in
        ' practice the first row is never flagged.
        Dim NomActivite_precedent As String = ""
        Dim NoPiece_precedent As Integer = -1

        commande.Dispose()
        commande = connexion.CreateCommand
        ' Sorting by piece and then by description puts activities with the same name in the same
        ' piece next to each other. The loop only compares each row with the one before it, so it
        ' depends on this order.
        commande.CommandText = "SELECT p.Nom, p.NoPiece, a.Description,  a.NoActivite FROM Activites a Inner Join PiecesEtNiveaux p On p.NoPiece = a.NoPiece ORDER BY a.NoPiece ASC, a.Description ASC"

        reader2.Dispose()
        reader2 = commande.ExecuteReader

        While reader2.Read()

            ' Example: rows (piece 4, Peinture), (piece 4, Peinture), (piece 5, Peinture) flag
            ' only the second one. The third has the same name but a different piece. NoLigne is
            ' set to "-1" because the problem is not tied to a cost line.
            If reader2.Item("Description") = NomActivite_precedent And NoPiece_precedent = reader2.Item("NoPiece") Then
                verificationErreurs.Rows.Add(New Object() {Convert.ToString(reader2.Item("NoPiece")), reader2.Item("Nom"), Convert.ToString(reader2.Item("NoActivite")), reader2.Item("Description"), "-1", description2})

            End If

            NomActivite_precedent = reader2.Item("Description")
            NoPiece_precedent = reader2.Item("NoPiece")

        End While

        ' When neither check finds anything, one placeholder row with -1 identifiers carries the
        ' message, so the grid always shows at least one row.
        If verificationErreurs.Rows.Count = 0 Then
            verificationErreurs.Rows.Add(New Object() {"-1", "", "-1", "", "-1", "Aucune erreur détectée"})
        End If

        reader2.Close()

        connexion.Close()

        reader2.Dispose()
        commande.Dispose()

        connexion.Dispose()

    End Sub
#End Region

#Region "Coûts des pièces"
    ''' <summary>
    ''' Recomputes stored costs and floor areas in PiecesEtNiveaux. First each node gets the sum of
    ''' its own activities. Then child totals are rolled up level by level to the parents. Finally,
    ''' the nodes that have an apartment under them are marked. The stages read each other's
    ''' results, so their order must be kept.
    ''' </summary>
    Public Sub calculeCoutPC()

        Dim connexion As New SqliteConnection("URI=file:" & currentDirectory & "\db\projet.db" & ",version=3")
        connexion.Open()

        Dim commande As SqliteCommand = connexion.CreateCommand

        Dim NoPiece As Integer
        Dim listeIntermediaire As New ArrayList
        Dim noParents_coutEnfants As ArrayList
        Dim coutEnfantsMat, coutEnfantsMD, coutEnfantsDiv As Double
        Dim coutMateriel, coutMainDOeuvre, coutDivers As Double
        Dim surfacePlanchersParents As Double
        Dim [structure] As NoParent_coutEnfants


        'on remplie un arraylist avec les numeros de piece
        commande.CommandText = "SELECT NoPiece FROM PiecesEtNiveaux where  deleted is null  "

        Dim reader As SqliteDataReader = commande.ExecuteReader()
        While reader.Read()
            listeIntermediaire.Add(reader.Item("NoPiece"))
        End While
        reader.Close()

        'boucle pour mettre à jour le coût des pièces
        For i = 0 To listeIntermediaire.Count - 1

            coutMateriel = 0
            coutMainDOeuvre = 0
            coutDivers = 0

            'on récupère les coûts de toutes les activités à cet endroit

            commande.Dispose()
            commande = connexion.CreateCommand
            ' Adds up the material, labour and miscellaneous totals of every activity attached to
            ' this piece. A piece with no activities ends with 0 in all three.
            commande.CommandText = "SELECT TotalMateriel, TotalMainDOeuvre, TotalDivers FROM Activites where NoPiece = " & Convert.ToString(listeIntermediaire(i))

            reader.Dispose()
            reader = commande.ExecuteReader

            While reader.Read()
                coutMateriel += reader.Item("TotalMateriel")
                coutMainDOeuvre += reader.Item("TotalMainDOeuvre")
                coutDivers += reader.Item("TotalDivers")
            End While

            reader.Close()
            commande.Dispose()

            'et on les mets à ce noeud
            commande = connexion.CreateCommand
            ' The three sums are formatted with formatBD and written directly into the SQL text as
            ' CoutNoeudMat, CoutNoeudMD and CoutNoeudDiv of the piece.
            commande.CommandText = "UPDATE PiecesEtNiveaux SET CoutNoeudMat = " & coutMateriel.ToString(formatBD) & ", CoutNoeudMD =" & coutMainDOeuvre.ToString(formatBD) & ", CoutNoeudDiv = " & coutDivers.ToString(formatBD) & " WHERE NoPiece = " & Convert.ToString(listeIntermediaire(i))

            executeTransaction(commande)

        Next

        commande.Dispose()


        commande = connexion.CreateCommand
        ' The roll-up further down adds to CoutEnfants* with "column = column + value". These
        ' columns, and the surface, are reset on every row first so that running the routine again
        ' does not add the totals twice.
        commande.CommandText = "UPDATE PiecesEtNiveaux SET CoutEnfantsMat = 0, CoutEnfantsMD = 0, CoutEnfantsDiv = 0, SurfaceCalculeeEnfants = 0"
        executeTransaction(commande)

        commande.Dispose()
        commande = connexion.CreateCommand
        ' Null floor areas are turned into 0 so the reads below always receive a number.
        commande.CommandText = "UPDATE ResultatsEtAjustements SET SurfacePlancher = 0 WHERE SurfacePlancher IS NULL"
        executeTransaction(commande)

        ' Copies each piece's SurfacePlancher from ResultatsEtAjustements into its
        ' SurfaceCalculeeEnfants, which is the starting point for the surface roll-up below.
        For i = 0 To listeIntermediaire.Count - 1

            commande.Dispose()
            commande = connexion.CreateCommand
            ' When no row is found, surfacePlanchersParents stays at 0.
            commande.CommandText = "SELECT SurfacePlancher FROM ResultatsEtAjustements WHERE NoPiece = " & Convert.ToString(listeIntermediaire(i))
            reader.Dispose()
            reader = commande.ExecuteReader

            surfacePlanchersParents = 0
            If reader.Read() Then
                surfacePlanchersParents = reader.Item("SurfacePlancher")
            End If

            reader.Close()


            commande.Dispose()
            commande = connexion.CreateCommand
            commande.CommandText = "UPDATE PiecesEtNiveaux SET SurfaceCalculeeEnfants = " & surfacePlanchersParents.ToString(formatBD) & " WHERE NoPiece = " & Convert.ToString(listeIntermediaire(i))

            executeTransaction(commande)

        Next

        'mets les coutsNoeuds dans les coûts des enfants 

        Dim typeCourant As String = "Pièce"

        ' Makes four passes, one for each type in the order Pièce, Appartement, Niveau, Bâtiment.
        ' In each pass, rows of the current type are grouped by NoParent and their node cost plus
        ' child cost is added to the parent. Lower types go first, so a node's CoutEnfants*
        ' already includes everything beneath it by the time its own type is read.
        For itype = 0 To 3

            noParents_coutEnfants = New ArrayList
            ' -2 means that no parent group has started yet. It keeps the first row from closing
            ' an empty group.
            NoPiece = -2
            coutEnfantsMat = 0
            coutEnfantsMD = 0
            coutEnfantsDiv = 0
            surfacePlanchersParents = 0


            commande.Dispose()
            commande = connexion.CreateCommand

            ' Ordering by NoParent makes rows that share a parent follow each other. The grouping
            ' below closes a group each time NoParent changes, so it depends on this order.
            commande.CommandText = "SELECT NoParent, CoutNoeudMat, CoutNoeudMD, CoutNoeudDiv, CoutEnfantsMat, CoutEnfantsMD, CoutEnfantsDiv, SurfaceCalculeeEnfants FROM PiecesEtNiveaux WHERE deleted is null and  Type = '" & typeCourant & "' ORDER BY NoParent"

            reader.Dispose()
            reader = commande.ExecuteReader

            While reader.Read()
                'on traite si le NoParent change
                If reader.Item("NoParent") <> NoPiece Then
                    If NoPiece <> -2 Then
                        [structure] = New NoParent_coutEnfants
                        [structure].noParent = NoPiece
                        [structure].coutEnfantsMat = coutEnfantsMat
                        [structure].coutEnfantsMD = coutEnfantsMD
                        [structure].coutEnfantsDiv = coutEnfantsDiv
                        [structure].surface = surfacePlanchersParents
                        noParents_coutEnfants.Add([structure])
                    End If

                    coutEnfantsMat = 0
                    coutEnfantsMD = 0
                    coutEnfantsDiv = 0
                    surfacePlanchersParents = 0

                End If

                'on met à jour les noeuds courants
                NoPiece = reader.Item("NoParent")
                ' Example: apartment 10 holds two pieces with CoutNoeudMat 100 and 50 and
                ' CoutEnfantsMat 0. The Pièce pass adds 150 to the CoutEnfantsMat of apartment 10.
                ' If that apartment's own CoutNoeudMat is 20, the Appartement pass then passes 170
                ' up to its parent.
                coutEnfantsMat += reader.Item("CoutNoeudMat") + reader.Item("CoutEnfantsMat")
                coutEnfantsMD += reader.Item("CoutNoeudMD") + reader.Item("CoutEnfantsMD")
                coutEnfantsDiv += reader.Item("CoutNoeudDiv") + reader.Item("CoutEnfantsDiv")
                surfacePlanchersParents += reader.Item("SurfaceCalculeeEnfants")
            End While

            reader.Close()

            'on ajoute le dernier parent traité
            [structure] = New NoParent_coutEnfants
            [structure].noParent = NoPiece
            [structure].coutEnfantsMat = coutEnfantsMat
            [structure].coutEnfantsMD = coutEnfantsMD
            [structure].coutEnfantsDiv = coutEnfantsDiv
            [structure].surface = surfacePlanchersParents
            noParents_coutEnfants.Add([structure])

            For no = 0 To noParents_coutEnfants.Count - 1

                commande.Dispose()
                commande = connexion.CreateCommand

                ' The accumulated sums are added to the parent's current values rather than
                ' replacing them. This lets a parent collect contributions from children of
                ' different types across different passes.
                commande.CommandText = "UPDATE PiecesEtNiveaux SET CoutEnfantsMat = CoutEnfantsMat + " & CType(noParents_coutEnfants.Item(no), NoParent_coutEnfants).coutEnfantsMat.ToString(formatBD) & ", CoutEnfantsMD = CoutEnfantsMD + " & CType(noParents_coutEnfants.Item(no), NoParent_coutEnfants).coutEnfantsMD.ToString(formatBD) & ", CoutEnfantsDiv = CoutEnfantsDiv + " & CType(noParents_coutEnfants.Item(no), NoParent_coutEnfants).coutEnfantsDiv.ToString(formatBD) & " WHERE NoPiece = " & CType(noParents_coutEnfants.Item(no), NoParent_coutEnfants).noParent.ToString

                executeTransaction(commande)

                ' Surfaces are written only in the Niveau and Bâtiment passes, and they overwrite
                ' the parent's value instead of adding to it. Example: two levels of 80 and 120
                ' under one building give that building a SurfaceCalculeeEnfants of 200.
                If typeCourant = "Niveau" Or typeCourant = "Bâtiment" Then
                    commande.Dispose()
                    commande = connexion.CreateCommand
                    commande.CommandText = "UPDATE PiecesEtNiveaux SET SurfaceCalculeeEnfants = " & CType(noParents_coutEnfants.Item(no), NoParent_coutEnfants).surface.ToString(formatBD) & " WHERE NoPiece = " & CType(noParents_coutEnfants.Item(no), NoParent_coutEnfants).noParent.ToString

                    executeTransaction(commande)

                End If

            Next

            ' Moves to the next type. After Bâtiment nothing changes, and the loop ends after its
            ' fourth pass.
            If typeCourant = "Pièce" Then
                typeCourant = "Appartement"
            ElseIf typeCourant = "Appartement" Then
                typeCourant = "Niveau"
            ElseIf typeCourant = "Niveau" Then
                typeCourant = "Bâtiment"
            End If

        Next

        'on met a 0 toutes les pièces
        commande.Dispose()
        commande = connexion.CreateCommand
        ' Every row is first set to 0, including deleted ones, so that only the parents found
        ' below end up at -1.
        commande.CommandText = "UPDATE PiecesEtNiveaux SET ContientAppart = 0"
        executeTransaction(commande)

        'on récupère tous les appartements
        commande.Dispose()
        commande = connexion.CreateCommand
        ' A parent that holds several apartments appears several times in this list. It is updated
        ' to -1 once for each of them, which gives the same result.
        commande.CommandText = "SELECT NoParent FROM PiecesEtNiveaux WHERE deleted is null and  Type = 'Appartement'"

        reader.Dispose()
        reader = commande.ExecuteReader

        'et on met la valeur à -1 pour son parent, qui doit avoir au moins 1 appartement
        listeIntermediaire.Clear()
        While reader.Read()
            listeIntermediaire.Add(reader.Item("NoParent"))

        End While
        reader.Close()

        For i = 0 To listeIntermediaire.Count - 1
            commande.Dispose()
            commande = connexion.CreateCommand
            commande.CommandText = "UPDATE PiecesEtNiveaux SET ContientAppart = -1 WHERE NoPiece = " & Convert.ToString(listeIntermediaire(i))
            executeTransaction(commande)
        Next


        connexion.Close()
        reader.Dispose()
        commande.Dispose()
        connexion.Dispose()

    End Sub
#End Region

#Region "Gestion des images et des notes"

#Region "Gestion avec images et notes dans une liste"
    ''' <summary>
    ''' Loads up to three images of one owner into fixed slots, together with each slot's checkbox
    ''' state and whether the slot holds an image. Rows are taken in the order the query returns
    ''' them, and slots with no row come back as Nothing, unchecked and disabled.
    ''' </summary>
    Public Sub getImagesW(ByVal idProprietaire As String, ByRef image1 As System.Drawing.Image, ByRef image2 As System.Drawing.Image, ByRef image3 As System.Drawing.Image, ByRef image1check As Boolean, ByRef image2check As Boolean, ByRef image3check As Boolean, ByRef image1enabled As Boolean, ByRef image2enabled As Boolean, ByRef image3enabled As Boolean)


        ' Each array has four slots, 0 to 3, but only the first three are read or returned.
        Dim listeImages(3) As System.Drawing.Image
        Dim listeImageschecks(3) As Boolean
        Dim listeImagesEnabled(3) As Boolean
        listeImagesEnabled(0) = False
        listeImagesEnabled(1) = False
        listeImagesEnabled(2) = False
        listeImageschecks(0) = False
        listeImageschecks(1) = False
        listeImageschecks(2) = False

        Dim connexion As New SqliteConnection("URI=file:" & pathFichier & ",version=3")
        connexion.Open()

        Dim commande As SqliteCommand = connexion.CreateCommand
        commande.CommandText = "SELECT * FROM Images WHERE IDProprietaire = @IDProprietaire"
        Dim parameterIDproprietaire As New SqliteParameter("@IDProprietaire", System.Data.DbType.String)
        parameterIDproprietaire.Value = idProprietaire
        commande.Parameters.Add(parameterIDproprietaire)
        commande.Prepare()

        Dim reader As SqliteDataReader = commande.ExecuteReader
        Dim count As Integer = 0

        Dim stream1 As MemoryStream

        While reader.Read()

            ' Rows after the third are ignored.
            If count > 2 Then
                Exit While
            End If

            stream1 = New MemoryStream(CType(reader.Item("ImageBig"), Byte()))
            ' The Description column holds the check state as text. modifierImagesW writes "-1" or
            ' "0", which CBool turns into True or False.
            listeImageschecks(count) = CBool(reader.Item("Description"))
            listeImages(count) = New Bitmap(stream1)
            listeImagesEnabled(count) = True

            count += 1

        End While

        image1check = listeImageschecks(0)
        image2check = listeImageschecks(1)
        image3check = listeImageschecks(2)

        image1enabled = listeImagesEnabled(0)
        image2enabled = listeImagesEnabled(1)
        image3enabled = listeImagesEnabled(2)

        ' A slot's position depends only on row order, not on the slot it was saved from. An image
        ' saved in slot 2 while slot 1 was empty comes back in slot 1.
        image1 = listeImages(0)
        image2 = listeImages(1)
        image3 = listeImages(2)

        reader.Close()
        connexion.Close()

        reader.Dispose()
        commande.Dispose()
        connexion.Dispose()

    End Sub


    ''' <summary>
    ''' Refills the data source with one row per image of the owner: small bitmap, large bitmap and
    ''' description, in the data source's column order.
    ''' </summary>
    Public Sub getImages(ByVal idProprietaireImages As String, ByRef listeImages As UltraDataSource)

        Dim connexion As New SqliteConnection("URI=file:" & pathFichier & ",version=3")
        connexion.Open()

        Dim commande As SqliteCommand = connexion.CreateCommand
        commande.CommandText = "SELECT * FROM Images WHERE IDProprietaire = @IDProprietaire"
        Dim parameterIDproprietaire As New SqliteParameter("@IDProprietaire", System.Data.DbType.String)
        parameterIDproprietaire.Value = idProprietaireImages
        commande.Parameters.Add(parameterIDproprietaire)
        commande.Prepare()

        Dim reader As SqliteDataReader = commande.ExecuteReader

        listeImages.Rows.Clear()

        Dim stream1, stream2 As MemoryStream

        While reader.Read()

            stream1 = New MemoryStream(CType(reader.Item("ImageSmall"), Byte()))
            stream2 = New MemoryStream(CType(reader.Item("ImageBig"), Byte()))

            listeImages.Rows.Add(New Object() {New Bitmap(stream1), New Bitmap(stream2), reader.Item("Description")})

        End While

        reader.Close()
        connexion.Close()

        reader.Dispose()
        commande.Dispose()
        connexion.Dispose()

    End Sub


    ''' <summary>
    ''' Refills the data source with the owner's notes. Each row holds the small image decoded as a
    ''' bitmap, the large note still as raw bytes, the description and the note text. modifierNotes
    ''' writes the bytes back unchanged.
    ''' </summary>
    Public Sub getNotes(ByVal idProprietaireNotes As String, ByRef listeNotes As UltraDataSource)

        Dim connexion As New SqliteConnection("URI=file:" & pathFichier & ",version=3")
        connexion.Open()

        Dim commande As SqliteCommand = connexion.CreateCommand
        commande.CommandText = "SELECT * FROM Notes WHERE IDProprietaire = @IDProprietaire"
        Dim parameterIDproprietaire As New SqliteParameter("@IDProprietaire", System.Data.DbType.String)
        parameterIDproprietaire.Value = idProprietaireNotes
        commande.Parameters.Add(parameterIDproprietaire)

        Dim reader As SqliteDataReader = commande.ExecuteReader

        listeNotes.Rows.Clear()

        Dim streamSmall As MemoryStream
        Dim imageSmall As Bitmap

        While reader.Read()
            streamSmall = New MemoryStream(CType(reader.Item("NoteSmall"), Byte()))
            imageSmall = New Bitmap(streamSmall)

            listeNotes.Rows.Add(New Object() {imageSmall, CType(reader.Item("NoteBig"), Byte()), reader.Item("Description"), reader.Item("TextNote")})

        End While

        reader.Close()
        connexion.Close()

        reader.Dispose()
        commande.Dispose()
        connexion.Dispose()

    End Sub

    ''' <summary>
    ''' Saves up to three images for the owner in place of every image already stored for it. Each
    ''' non-null image is stored as PNG in ImageBig together with its check state. ImageSmall is not
    ''' filled by this method.
    ''' </summary>
    Public Sub modifierImagesW(ByVal idProprietaire As String, ByRef image1 As System.Drawing.Image, ByRef image2 As System.Drawing.Image, ByRef image3 As System.Drawing.Image, ByVal image1check As Boolean, ByVal image2check As Boolean, ByVal image3check As Boolean)

        Dim listeImages(3) As System.Drawing.Image
        listeImages(0) = image1
        listeImages(1) = image2
        listeImages(2) = image3

        Dim listeImageschecks(3) As Boolean
        listeImageschecks(0) = image1check
        listeImageschecks(1) = image2check
        listeImageschecks(2) = image3check

        Dim connexion As New SqliteConnection("URI=file:" & pathFichier & ",version=3")
        connexion.Open()

        Dim commande As SqliteCommand = connexion.CreateCommand
        commande.CommandText = "DELETE FROM Images WHERE IDProprietaire = @IDProprietaire"
        Dim parameterIDsuppression As New SqliteParameter("@IDProprietaire", System.Data.DbType.String)
        parameterIDsuppression.Value = idProprietaire
        commande.Parameters.Add(parameterIDsuppression)
        executeTransaction(commande)

        Dim parameterImageBig As SqliteParameter
        Dim parameterIDproprietaire As SqliteParameter
        Dim parameterDescription As SqliteParameter
        Dim streamBig As MemoryStream

        For i = 0 To 2

            ' Empty slots are skipped, so they produce no row, and they come back as disabled
            ' slots from getImagesW.
            If Not (listeImages(i) Is Nothing) Then

                streamBig = New MemoryStream()
                listeImages(i).Save(streamBig, System.Drawing.Imaging.ImageFormat.Png)
                streamBig.Position = 0

                ' The buffer is exactly as long as the stream. The position is rewound to 0 first,
                ' so Read copies the encoded image from its first byte.
                Dim imageByteBig(CInt(streamBig.Length) - 1) As Byte
                streamBig.Read(imageByteBig, 0, CInt(streamBig.Length))

                commande.Dispose()
                commande = connexion.CreateCommand
                commande.CommandText = "INSERT INTO Images(IDProprietaire,  Description, ImageBig) VALUES (@IDProprietaire, @Description, @ImageBig)"
                commande.Parameters.Clear()

                parameterIDproprietaire = New SqliteParameter("@IDProprietaire", System.Data.DbType.String)
                parameterIDproprietaire.Value = idProprietaire
                commande.Parameters.Add(parameterIDproprietaire)

                parameterDescription = New SqliteParameter("@Description", System.Data.DbType.String)
                ' Convert.ToInt32 gives 1 for True and 0 for False. After Abs and negation, the
                ' stored text is "-1" or "0", the form CBool reads back in getImagesW.
                parameterDescription.Value = (-System.Math.Abs(System.Convert.ToInt32(listeImageschecks(i)))).ToString
                commande.Parameters.Add(parameterDescription)

                parameterImageBig = New SqliteParameter("@ImageBig", System.Data.DbType.Binary)
                parameterImageBig.Value = imageByteBig
                commande.Parameters.Add(parameterImageBig)

                executeTransaction(commande)

            End If

        Next

        connexion.Close()

        commande.Dispose()
        connexion.Dispose()

    End Sub
#End Region

#Region "Gestion avec images et notes dans une liste"

    ''' <summary>
    ''' Replaces every image of the owner with the rows of the data source. The ImageSmall and
    ''' ImageBig cells of each row are encoded as JPEG and inserted with the row's description, in
    ''' row order.
    ''' </summary>
    Public Sub modifierImages(ByVal idProprietaireImages As String, ByRef listeImages As UltraDataSource)

        Dim connexion As New SqliteConnection("URI=file:" & pathFichier & ",version=3")
        connexion.Open()

        Dim commande As SqliteCommand = connexion.CreateCommand
        commande.CommandText = "DELETE FROM Images WHERE IDProprietaire = @IDProprietaire"
        Dim parameterIDsuppression As New SqliteParameter("@IDProprietaire", System.Data.DbType.String)
        parameterIDsuppression.Value = idProprietaireImages
        commande.Parameters.Add(parameterIDsuppression)
        executeTransaction(commande)

        Dim parameterImageBig As SqliteParameter
        Dim parameterImageSmall As SqliteParameter
        Dim parameterIDproprietaire As SqliteParameter
        Dim parameterDescription As SqliteParameter
        Dim streamSmall As MemoryStream
        Dim streamBig As MemoryStream

        For i = 0 To listeImages.Rows.Count - 1

            streamSmall = New MemoryStream()
            ' The cell must hold a Bitmap for this CType to succeed. The stream is then rewound so
            ' the byte copy starts at the beginning.
            CType(listeImages.Rows(i).GetCellValue("ImageSmall"), Bitmap).Save(streamSmall, System.Drawing.Imaging.ImageFormat.Jpeg)
            streamSmall.Position = 0
            Dim imageByteSmall(CInt(streamSmall.Length) - 1) As Byte
            streamSmall.Read(imageByteSmall, 0, CInt(streamSmall.Length))

            streamBig = New MemoryStream()
            CType(listeImages.Rows(i).GetCellValue("ImageBig"), Bitmap).Save(streamBig, System.Drawing.Imaging.ImageFormat.Jpeg)
            streamBig.Position = 0
            Dim imageByteBig(CInt(streamBig.Length) - 1) As Byte
            streamBig.Read(imageByteBig, 0, CInt(streamBig.Length))

            commande.Dispose()
            commande = connexion.CreateCommand
            commande.CommandText = "INSERT INTO Images(IDProprietaire,  Description, ImageSmall, ImageBig) VALUES (@IDProprietaire, @Description, @ImageSmall, @ImageBig)"
            commande.Parameters.Clear()

            parameterIDproprietaire = New SqliteParameter("@IDProprietaire", System.Data.DbType.String)
            parameterIDproprietaire.Value = idProprietaireImages
            commande.Parameters.Add(parameterIDproprietaire)

            parameterDescription = New SqliteParameter("@Description", System.Data.DbType.String)
            parameterDescription.Value = listeImages.Rows(i).GetCellValue("Description")
            commande.Parameters.Add(parameterDescription)

            parameterImageSmall = New SqliteParameter("@ImageSmall", System.Data.DbType.Binary)
            parameterImageSmall.Value = imageByteSmall
            commande.Parameters.Add(parameterImageSmall)

            parameterImageBig = New SqliteParameter("@ImageBig", System.Data.DbType.Binary)
            parameterImageBig.Value = imageByteBig
            commande.Parameters.Add(parameterImageBig)

            executeTransaction(commande)
        Next

        connexion.Close()

        commande.Dispose()
        connexion.Dispose()

    End Sub


    ''' <summary>
    ''' Replaces every note of the owner with the rows of the data source. Only NoteSmall is encoded
    ''' again, as JPEG, while NoteBig is passed on as the bytes the cell holds. This matches
    ''' getNotes, which keeps NoteBig undecoded.
    ''' </summary>
    Public Sub modifierNotes(ByVal idProprietaireNotes As String, ByRef listeNotes As UltraDataSource)

        Dim connexion As New SqliteConnection("URI=file:" & pathFichier & ",version=3")
        connexion.Open()

        Dim commande As SqliteCommand = connexion.CreateCommand
        commande.CommandText = "DELETE FROM Notes WHERE IDProprietaire = @IDProprietaire"
        Dim parameterIDsuppression As New SqliteParameter("@IDProprietaire", System.Data.DbType.String)
        parameterIDsuppression.Value = idProprietaireNotes
        commande.Parameters.Add(parameterIDsuppression)
        executeTransaction(commande)

        Dim parameterNoteBig As SqliteParameter
        Dim parameterNoteSmall As SqliteParameter
        Dim parameterIDproprietaire As SqliteParameter
        Dim parameterDescription As SqliteParameter
        Dim parameterTextNote As SqliteParameter
        Dim streamSmall As MemoryStream

        For i = 0 To listeNotes.Rows.Count - 1

            streamSmall = New MemoryStream()
            CType(listeNotes.Rows(i).GetCellValue("NoteSmall"), Bitmap).Save(streamSmall, System.Drawing.Imaging.ImageFormat.Jpeg)
            streamSmall.Position = 0
            Dim imageByteSmall(CInt(streamSmall.Length) - 1) As Byte
            streamSmall.Read(imageByteSmall, 0, CInt(streamSmall.Length))

            commande.Dispose()
            commande = connexion.CreateCommand
            commande.CommandText = "INSERT INTO Notes(IDProprietaire, Description, NoteSmall, NoteBig, TextNote) VALUES (@IDProprietaire, @Description, @NoteSmall, @NoteBig, @TextNote)"
            commande.Parameters.Clear()

            parameterIDproprietaire = New SqliteParameter("@IDProprietaire", System.Data.DbType.String)
            parameterIDproprietaire.Value = idProprietaireNotes
            commande.Parameters.Add(parameterIDproprietaire)

            parameterDescription = New SqliteParameter("@Description", System.Data.DbType.String)
            parameterDescription.Value = listeNotes.Rows(i).GetCellValue("Description")
            commande.Parameters.Add(parameterDescription)

            parameterNoteSmall = New SqliteParameter("@NoteSmall", System.Data.DbType.Binary)
            parameterNoteSmall.Value = imageByteSmall
            commande.Parameters.Add(parameterNoteSmall)

            parameterNoteBig = New SqliteParameter("@NoteBig", System.Data.DbType.Binary)
            ' NoteBig is bound as Binary, so the cell must hold the byte array that getNotes put
            ' there.
            parameterNoteBig.Value = listeNotes.Rows(i).GetCellValue("NoteBig")
            commande.Parameters.Add(parameterNoteBig)

            parameterTextNote = New SqliteParameter("@TextNote", System.Data.DbType.String)
            parameterTextNote.Value = listeNotes.Rows(i).GetCellValue("TextNote")
            commande.Parameters.Add(parameterTextNote)

            executeTransaction(commande)

        Next

        connexion.Close()

        commande.Dispose()
        connexion.Dispose()

    End Sub
#End Region

#End Region


End Class
