' Reads and writes a project tree of rooms and levels kept in SQLite databases, using the Mono
' SQLite client. Apart from the constructor, each public method opens its own connection and
' closes it before returning. getAutresProprietes and the three node-editing methods use
' db\projet.db under VarGlob.currentDirectory, while getArbreExterne opens whatever file path it
' is given. All writes go through executeTransaction, which wraps each statement in begin/commit.
' ajouterNoeud, modifierNoeud and supprNoeud change single nodes, and getArbreExterne rebuilds the
' whole tree as Node objects with dimensions, activities, walls and photo/note flags.
Option Strict Off
Partial Public Class Projet
    Public Const UNITESLONGTXT As String = "P.L."
    Public Const UNITESSURFACETXT As String = "P.C."

    ''' <summary>
    ''' File path given to the constructor; within this class only getArbreExterne reads it, to
    ''' decide whether per-node Variables are loaded.
    ''' </summary>
    Private pathFichier As String
    ''' <summary>
    ''' Built with the parameterless constructor, so its settings are culture-independent and
    ''' doubles are written with a period: 12.5 becomes "12.5" and not "12,5" under a French
    ''' culture, where the comma would split the SQL value list.
    ''' </summary>
    Private formatBD As Globalization.NumberFormatInfo

    ''' <summary>
    ''' Used by every write in this class; reads go straight through ExecuteReader instead.
    ''' </summary>
    Private Sub executeTransaction(ByRef command As Mono.Data.SqliteClient.SqliteCommand)
        'Démarre une transaction et l'exécute. Ceci est plus sécuritaire et permet généralement d'avoir de meilleures
        'performances si on est amenés à manipuler plusieurs données de suite (de manière générale, créer une transaction
        'pour contenir plusieurs insertions, etc. est intéressant)

        If command.CommandText = "" Then 'Erreur au chargement... ne rien exécuter.
            Exit Sub
        End If

        ' Only the first ten characters are lowercased and tested, so text that already begins
        ' with begin in any letter case runs unchanged with its own transaction statements;
        ' otherwise "DELETE FROM X" becomes "begin; DELETE FROM X; commit;".
        If Not command.CommandText.Substring(0, 10).ToLower.StartsWith("begin") Then
            'Insérer les statements pour débuter et terminer une transaction
            command.CommandText = "begin; " & command.CommandText & "; commit;"
        End If

        command.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' The parameter has no declared type, which Option Strict Off allows; the value is kept for
    ''' the Variables check in getArbreExterne.
    ''' </summary>
    Public Sub New(ByVal nomFichierVal)
        pathFichier = nomFichierVal
        formatBD = New Globalization.NumberFormatInfo
    End Sub

    ''' <summary>
    ''' Fills the seven ByRef settings from the AutresProprietes table. Each row read overwrites all
    ''' of them, so with several rows the last one wins, and with no rows the caller's values are
    ''' left as they were; reader values are converted implicitly under Option Strict Off.
    ''' </summary>
    Public Sub getAutresProprietes(ByRef pourcentProfit As Double, ByRef pourcentAdmin As Double, ByRef pourcentTaxes As Double, _
                                   ByRef pourcentDepr As Double, ByRef pourcentFrais As Double, ByRef taxesMd As Boolean, _
                                   ByRef includeFeesInUnitCost As Boolean)
        Dim Cn As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")
        Cn.Open()
        Dim CMD = Cn.CreateCommand

        CMD.CommandText = "SELECT * FROM AutresProprietes"

        Dim Resultats As Mono.Data.SqliteClient.SqliteDataReader = CMD.ExecuteReader

        While Resultats.Read
            pourcentProfit = Resultats("PourcentProfit")
            pourcentAdmin = Resultats("PourcentAdmin")
            pourcentTaxes = Resultats("PourcentTaxes")
            pourcentDepr = Resultats("PourcentDepr")
            pourcentFrais = Resultats("PourcentFrais")
            taxesMd = Resultats("TaxesMD")
            includeFeesInUnitCost = Resultats("includeFeesInUnitCost")
        End While
        Resultats.Close()
        Cn.Close()
        Resultats.Dispose()
        CMD.Dispose()
        Cn.Dispose()
    End Sub

    ''' <summary>
    ''' Inserts a new node under parent with zero costs, returns its NoPiece through key, then
    ''' creates the node's zeroed ResultatsEtAjustements row.
    ''' </summary>
    Public Sub ajouterNoeud(ByVal nom As String, ByVal parent As Integer, ByRef key As Integer, ByVal type As String)
        Dim parentStr As String = parent
        Dim Cn As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")
        Cn.Open()

        Dim CMD = Cn.CreateCommand

        ' Single quotes in text values are doubled so they stay inside the SQL literal, e.g.
        ' L'entrée is written as 'L''entrée'.
        CMD.CommandText = "INSERT INTO PiecesEtNiveaux (Nom, NoParent, Type, CoutNoeud, CoutEnfants ) VALUES ('" & _
           nom.Replace("'", "''") & "', " & parentStr.Replace("'", "''") & ", '" & type.Replace("'", "''") & "', 0,0)"

        executeTransaction(CMD)

        CMD.Dispose()

        CMD = Cn.CreateCommand

        ' NoParent = NULL never matches anything in SQL, so the root case needs IS NULL and its
        ' own query text.
        If parentStr = "NULL" Then
            CMD.CommandText = "SELECT NoPiece, Nom, NoParent FROM PiecesEtNiveaux WHERE " & _
                " deleted is null and Nom = '" & nom.Replace("'", "''") & "' and NoParent is NULL ORDER BY NoPiece DESC"
        Else
            CMD.CommandText = "SELECT NoPiece, Nom, NoParent FROM PiecesEtNiveaux WHERE deleted is null and " & _
                " Nom = '" & nom.Replace("'", "''") & "' and NoParent = " & parentStr & " ORDER BY NoPiece DESC"
        End If

        Dim Resultats As Mono.Data.SqliteClient.SqliteDataReader
        Resultats = CMD.ExecuteReader

        If Resultats.Read = True Then
            ' The new key is found again by name and parent, not by row id. The highest NoPiece
            ' is taken, so a same-named older sibling is not returned.
            key = Resultats("NoPiece")
        Else
            ' When no row is found, key keeps whatever the caller passed in, and the results row
            ' below is still inserted under that value.
            MessageBox.Show("Erreur ajouterNoeud")
        End If

        Resultats.Close()
        CMD.Dispose()

        CMD = Cn.CreateCommand

        ' Every node needs this row, because getArbreExterne joins PiecesEtNiveaux to
        ' ResultatsEtAjustements with an INNER JOIN and would skip a node without it.
        CMD.CommandText = "INSERT INTO ResultatsEtAjustements (NoPiece, SurfacePlancher, SurfacePlafond, " & _
            "SurfaceMurs, Perimetre, Volume, AjustementPlancher, AjustementPlafond, AjustementMurs, " & _
            "AjustementPerimetre) VALUES(" & key.ToString & ",0,0,0,0,0,0,0,0,0)"

        executeTransaction(CMD)

        Cn.Close()
        Resultats.Dispose()
        CMD.Dispose()
        Cn.Dispose()
    End Sub

    ''' <summary>
    ''' Rewrites the name and both costs of one node. A Nothing nouveauParent leaves NoParent
    ''' untouched; any other text moves the node, so "12" gives NoParent 12 and text that does not
    ''' parse as a whole number, such as "", gives NULL, making the node a root.
    ''' </summary>
    Public Sub modifierNoeud(ByVal key As Integer, ByVal nouveauParent As String, ByVal nouveauNom As String, ByVal nouveauCoutNoeud As Double, ByVal nouveauCoutEnfants As Double)
        Dim Cn As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")
        Cn.Open()

        Dim CMD = Cn.CreateCommand

        If nouveauParent Is Nothing Then
            CMD.CommandText = "UPDATE PiecesEtNiveaux SET Nom = '" & nouveauNom.Replace("'", "''") & "', CoutNoeud = " & _
                nouveauCoutNoeud.ToString(formatBD) & ", CoutEnfants = " & nouveauCoutEnfants.ToString(formatBD) & _
                " WHERE NoPiece = " & key.ToString & ";"
        Else
            Dim parentSql As String = "NULL"
            Dim parentNum As Long
            If Long.TryParse(nouveauParent, parentNum) Then
                parentSql = parentNum.ToString
            End If
            CMD.CommandText = "UPDATE PiecesEtNiveaux SET NoParent = " & parentSql & ",  Nom = '" & nouveauNom.Replace("'", "''") & "', CoutNoeud = " & _
                nouveauCoutNoeud.ToString(formatBD) & ", CoutEnfants = " & nouveauCoutEnfants.ToString(formatBD) & _
                " WHERE NoPiece = " & key.ToString & ";"
        End If

        executeTransaction(CMD)

        Cn.Close()

        CMD.Dispose()
        Cn.Dispose()
    End Sub

    ''' <summary>
    ''' Removes only the PiecesEtNiveaux row; rows with the same NoPiece in ResultatsEtAjustements,
    ''' Dimensions and other tables are left, and the INNER JOIN in getArbreExterne keeps such
    ''' leftover results rows out of the tree.
    ''' </summary>
    Public Sub supprNoeud(ByVal key As Integer)
        Dim Cn As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")
        Cn.Open()

        Dim CMD = Cn.CreateCommand


        CMD.CommandText = "DELETE FROM PiecesEtNiveaux WHERE NoPiece = " & key.ToString & ";"
        executeTransaction(CMD)

        Cn.Close()

        CMD.Dispose()
        Cn.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the tree from the database at filePath and returns it as an ArrayList of Node in
    ''' OrdreHierarch order. nextNoPiece ends one past the highest NoPiece seen, nextNoActivite is
    ''' handed on to getListeActivites, and the two deleted-item lists are cleared only when
    ''' filePath is the main project file or fcalcul.bdf.
    ''' </summary>
    Public Function getArbreExterne(ByVal filePath As String, ByRef nextNoPiece As Integer, ByRef _
                                    nodesDeletees As ArrayList, ByRef activitesDeletees As ArrayList, ByRef nextNoActivite As Integer) As ArrayList
        'Retourne une arrayList du nouvel arbre.

        'Validation... on s'assure que l'on est pas en train de charger le fichier principal...
        If filePath = VarGlob.currentDirectory & "\db\projet.db" Or filePath = VarGlob.currentDirectory & "\db\fcalcul.bdf" Then
            nodesDeletees.Clear()
            activitesDeletees.Clear()
            nextNoActivite = 0
        End If
        ' The counter restarts at 1 on every load, so an empty table leaves it at 1.
        nextNoPiece = 1
        Dim estUnNouveauFichier As Boolean = False
        If filePath <> VarGlob.currentDirectory & "\db\projet.db" Then
            estUnNouveauFichier = True
            ' Any file other than projet.db is marked as new and passed to
            ' Compatibility.ensureCompat before it is opened; for such files the stored
            ' screenshots are not loaded below.
            Compatibility.ensureCompat("Projet", filePath)
        End If

        Dim arbreTmp As New ArrayList
        Dim Cn As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" & filePath & ",version=3")
        Cn.Open()

        Dim CMD As Mono.Data.SqliteClient.SqliteCommand
        CMD = Cn.CreateCommand

        CMD = Cn.CreateCommand
        CMD.CommandText = "SELECT * FROM PiecesEtNiveaux p INNER JOIN ResultatsEtAjustements r on p.NoPiece = r.NoPiece ORDER BY p.OrdreHierarch ASC"

        Dim Resultats As Mono.Data.SqliteClient.SqliteDataReader = CMD.ExecuteReader

        While Resultats.Read
            'On a accès à ces champs : "Nom", "Volume", "AjustementPlancher", "AjustementPlafond", 
            '"AjustementMurs", "AjustementPerimetre", "NoPiece", "NoParent", "SurfacePlancher", 
            '"SurfacePlafond", "SurfaceMurs", "Perimetre"
            Dim nodeTemp As New Node
            ' NoPiece is read before the deleted check, so deleted rows also raise nextNoPiece:
            ' rows 3 and 7 with 7 deleted give 8, keeping new numbers clear of deleted ones.
            nodeTemp.NoPiece = Resultats("NoPiece")

            'Le nextNoPiece doit toujours être plus grand que celui présent dans l'arbre courant elle doit donc être 
            'toujours plus grande ou égale au dernier NoPiece présent dans l'arbre à importer
            If nodeTemp.NoPiece >= nextNoPiece Then
                nextNoPiece = nodeTemp.NoPiece + 1
            End If

            ' Rows whose deleted column holds -1 are skipped and do not appear in the returned
            ' tree.
            If Not Resultats("deleted") = -1 Then
                nodeTemp.Nom = Resultats("Nom")
                nodeTemp.Type = Resultats("Type")

                ' Missing optional columns fall back to defaults: empty parent text, Jaune colour,
                ' graphic mode on, height 8.0 and zero for the wall values.
                If Resultats("NoParent") Is Nothing Then
                    nodeTemp.NoParent = ""
                Else
                    nodeTemp.NoParent = Resultats("NoParent")
                End If

                If Resultats("Couleur") Is Nothing Then
                    nodeTemp.Couleur = "Jaune"
                Else
                    nodeTemp.Couleur = Resultats("Couleur")
                End If

                'Charger les variables anciennes...
                If Not Resultats("ScreenShotForme") Is Nothing And estUnNouveauFichier = False Then
                    ' Screenshots are stored as image bytes and rebuilt into Bitmaps only when the
                    ' main project file is loaded.
                    Dim Ms As New IO.MemoryStream(CType(Resultats("ScreenShotForme"), Byte()))
                    nodeTemp.ScreenShotForme = New Bitmap(Ms)
                Else
                    nodeTemp.ScreenShotForme = Nothing
                End If
                If Not Resultats("ScreenShotFormeBW") Is Nothing And estUnNouveauFichier = False Then
                    Dim Ms As New IO.MemoryStream(CType(Resultats("ScreenShotFormeBW"), Byte()))
                    nodeTemp.ScreenShotFormeBW = New Bitmap(Ms)
                Else
                    nodeTemp.ScreenShotFormeBW = Nothing
                End If

                If Resultats("ModeGraphique") Is Nothing Then
                    nodeTemp.ModeGraphique = True
                Else
                    nodeTemp.ModeGraphique = Resultats("ModeGraphique")
                End If


                If Resultats("HauteurGraphique") Is Nothing Then
                    nodeTemp.HauteurGraphique = 8.0
                Else
                    nodeTemp.HauteurGraphique = Resultats("HauteurGraphique")
                End If

                If Resultats("MursIntGraphique") Is Nothing Then
                    nodeTemp.MursIntGraphique = 0.0
                Else
                    nodeTemp.MursIntGraphique = Resultats("MursIntGraphique")
                End If


                If Resultats("MursIsol") Is Nothing Then
                    nodeTemp.MursIsol = 0.0
                Else
                    nodeTemp.MursIsol = Resultats("MursIsol")
                End If

                If Resultats("MursInsono") Is Nothing Then
                    nodeTemp.MursInsono = 0.0
                Else
                    nodeTemp.MursInsono = Resultats("MursInsono")
                End If

                nodeTemp.Volume = Resultats("Volume")
                nodeTemp.AjustementMurs = Resultats("AjustementMurs")
                nodeTemp.AjustementPerimetre = Resultats("AjustementPerimetre")
                nodeTemp.AjustementPlancher = Resultats("AjustementPlancher")
                nodeTemp.AjustementPlafond = Resultats("AjustementPlafond")
                nodeTemp.Perimetre = Resultats("Perimetre")
                nodeTemp.SurfaceMurs = Resultats("SurfaceMurs")
                nodeTemp.SurfacePlafond = Resultats("SurfacePlafond")
                nodeTemp.SurfacePlancher = Resultats("SurfacePlancher")
                arbreTmp.Add(nodeTemp)
            End If
        End While

        ' Runs once the main reader has been read to the end. Each pass closes the previous reader
        ' and reuses the same command with new text, collecting one longLargHaut per Dimensions
        ' row in NoAnnexe order.
        For indexLigne As Integer = 0 To arbreTmp.Count - 1
            Dim tmpDims As New ArrayList()

            Resultats.Close()
            Resultats.Dispose()
            CMD.CommandText = "SELECT * FROM Dimensions WHERE NoPiece = " & _
                CInt(arbreTmp(indexLigne).NoPiece).ToString(formatBD) & " ORDER BY NoAnnexe ASC"
            Resultats = CMD.ExecuteReader

            While Resultats.Read
                Dim tmpLongLargHaut As New longLargHaut
                tmpLongLargHaut.hauteur = Resultats("Hauteur")
                tmpLongLargHaut.largeur = Resultats("Largeur")
                tmpLongLargHaut.longueur = Resultats("Longueur")
                tmpLongLargHaut.mursInt = Resultats("MursInt")
                tmpLongLargHaut.decalage = Resultats("Decalage")
                tmpDims.Add(tmpLongLargHaut)
            End While

            Dim tmpActivites As New ArrayList()
            ' filePath is passed along so activities are read from the same file as the nodes, and
            ' nextNoActivite goes with it.
            tmpActivites = getListeActivites(CInt(arbreTmp(indexLigne).NoPiece), filePath, nextNoActivite)

            CType(arbreTmp(indexLigne), Node).Dimensions = tmpDims
            CType(arbreTmp(indexLigne), Node).Activites = tmpActivites
        Next

        ' A second pass sets per-node flags and lists; LIMIT 1 is enough because only whether a
        ' photo or a note exists matters.
        For index As Integer = 0 To arbreTmp.Count - 1
            Resultats.Close()
            Resultats.Dispose()
            CMD.CommandText = "SELECT * FROM Images WHERE IdProprietaire = " & CInt(arbreTmp(index).NoPiece).ToString(formatBD) & " LIMIT 1"
            Resultats = CMD.ExecuteReader

            If Resultats.Read Then
                arbreTmp(index).aPhotos = True
            Else
                arbreTmp(index).aPhotos = False
            End If
            Resultats.Close()
            Resultats.Dispose()
            CMD.CommandText = "SELECT * FROM Notes WHERE IdProprietaire = " & CInt(arbreTmp(index).NoPiece).ToString(formatBD) & " LIMIT 1"
            Resultats = CMD.ExecuteReader

            If Resultats.Read Then
                CType(arbreTmp(index), Node).aNotes = True
            Else
                CType(arbreTmp(index), Node).aNotes = False
            End If
            Resultats.Close()
            Resultats.Dispose()
            'Charger les murs
            Dim murs As New ArrayList
            CMD.CommandText = "SELECT * FROM Murs WHERE NoPiece = " & CInt(arbreTmp(index).NoPiece).ToString(formatBD)
            Resultats = CMD.ExecuteReader
            While Resultats.Read
                Dim d3dDevice As Microsoft.DirectX.Direct3D.Device = Nothing
                ' Each wall is built from its start and end points, its name and its four flags,
                ' with no Direct3D device and the fixed value 0.2F.
                murs.Add(New Mur(New Vector2double(CDbl(Resultats("DebutX")), CDbl(Resultats("DebutY"))), New Vector2double(CDbl(Resultats("FinX")), CDbl(Resultats("FinY"))), CStr(Resultats("Nom")), _
                                 CBool(Resultats("MurExterieur")), CBool(Resultats("Supprime")), CBool(Resultats("MurInsono")), CBool(Resultats("MurIntNC")), d3dDevice, 0.2F))

            End While
            CType(arbreTmp(index), Node).listeMurs = murs

            ' Compares the constructor's path, not filePath, so Variables are loaded only when
            ' this instance was created for fcalcul.bdf; each entry is a two-element array of
            ' description and value.
            If pathFichier = VarGlob.currentDirectory & "\db\fcalcul.bdf" Then
                'Charger les variables
                Dim variables As New ArrayList
                Resultats.Close()
                Resultats.Dispose()
                CMD.CommandText = "SELECT * FROM Variables WHERE NoPiece = " & CInt(arbreTmp(index).NoPiece).ToString(formatBD)
                Resultats = CMD.ExecuteReader
                While Resultats.Read
                    variables.Add(New Object() {Resultats("Description"), Resultats("Valeur")})
                End While
                CType(arbreTmp(index), Node).Variables = variables
            End If
        Next


        ' Closes the last reader opened in the loops, or the main one when the tree is empty and
        ' no loop ran.
        Resultats.Close()
        Resultats.Dispose()

        Cn.Close()
        CMD.Dispose()
        Cn.Dispose()

        Return arbreTmp
    End Function

End Class
