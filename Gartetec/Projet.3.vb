' Reads and copies the construction activities of one room (piece) stored in SQLite database files
' through Mono.Data.SqliteClient. getListeActivites joins each activity with its cost lines, folds
' the flat joined rows into one activiteSimple per activity carrying an ArrayList of StructCouts,
' and pushes the caller's next free activity number past any number it sees in the working files.
' importerActivite copies one activity and its cost lines from any source file into the working
' projet.db. It works in phases: it inserts the activity, reads back the number the database gave
' it, reads the source costs, then writes them renumbered. Every phase opens and closes its own
' connection, so at most one database file is held open at a time.
Imports Mono.Data.SqliteClient
Imports System.Globalization

Partial Public Class Projet

    ''' <summary>
    ''' Returns the activities of piece noPiece in display order, or an empty list when the piece
    ''' has none; nextNoActivite is only raised, never lowered.
    ''' </summary>
    Public Function getListeActivites(ByVal noPiece As Integer, ByVal filepath As String, ByRef nextNoActivite As Integer) As ArrayList
        Dim dataCouts As New ArrayList
        Dim activite As New activiteSimple
        Dim noActiviteAvant As Integer = -1
        Dim listeActivite As New ArrayList

        ' The connection string uses the Mono SQLite provider's URI form; the file is opened as a
        ' version 3 database.
        Dim databaseConnection As New SqliteConnection("URI=file:" & filepath & ",version=3")
        databaseConnection.Open()
        Dim requete As SqliteCommand = databaseConnection.CreateCommand
        Try
        ' The left outer join yields one row per cost line, or a single row with NULL cost columns
        ' for an activity that has none. Because Ordre is an Activites column, all rows of one
        ' activity share it, and the NoActivite tiebreak keeps them contiguous even when two
        ' activities share an Ordre, which the grouping loop below relies on.
        requete.CommandText = "SELECT * FROM Activites a LEFT OUTER JOIN CoutsActivite c on a.NoActivite = c.NoActivite WHERE a.NoPiece = " & noPiece.ToString(formatBD) & " ORDER BY a.Ordre ASC, a.Noactivite ASC, c.NoLigne ASC"

        Dim adapter As New SqliteDataAdapter
        Dim ds As New DatasetActivites
        ' The rows go into the first table of the typed DatasetActivites, so the column names read
        ' below must exist in that table's schema.
        Dim tabl As DataTable = ds.Tables(0)

        adapter.SelectCommand = requete

        adapter.Fill(tabl)
        adapter.Dispose()

        'Lecture du resultset
        For Each ligne As DataRow In tabl.Rows
            ' When the activity number changes, and this is not the first row, the activity built
            ' so far is complete. It is stored with its costs and fresh objects are started. For
            ' example, rows with NoActivite 4, 4, 9 close activity 4 when the third row is
            ' reached.
            If Not noActiviteAvant = -1 And noActiviteAvant <> ligne("NoActivite") Then
                activite.dataCouts = dataCouts
                listeActivite.Add(activite)
                dataCouts = New ArrayList
                activite = New activiteSimple
            End If
            If noActiviteAvant <> ligne("NoActivite") Then
                activite.noActivite = ligne("NoActivite")
                ' Numbering is tracked only for the two working files under
                ' VarGlob.currentDirectory. For example, with nextNoActivite = 5 and activities 3
                ' and 7, the value becomes 8, while 3 leaves it at 5. Files at any other path
                ' never change it.
                If (filepath = VarGlob.currentDirectory & "\db\projet.db" Or filepath = VarGlob.currentDirectory & "\db\fcalcul.bdf") AndAlso activite.noActivite >= nextNoActivite Then
                    nextNoActivite = activite.noActivite + 1
                End If
                activite.description = ligne("Description")

                ' These columns are assigned without a NULL check, so every stored activity must
                ' have them filled. The columns from the transferer test onward are checked for
                ' NULL and given a default instead.
                activite.totalMateriel = ligne("TotalMateriel")
                activite.totalMainDOeuvre = ligne("TotalMainDOeuvre")
                activite.totalDivers = ligne("TotalDivers")
                activite.totalTotal = ligne("TotalTotal")

                activite.typeActivite = ligne("TypeActivite")
                activite.noItem = ligne("NoItem")
                activite.nomItem = ligne("NomItem")
                activite.plafond = ligne("Plafond")
                activite.plancher = ligne("Plancher")
                activite.murs = ligne("Murs")
                activite.perimetre = ligne("Perimetre")
                activite.autre = ligne("AutreLieu")
                activite.qteMat = ligne("qteMat")
                activite.unitesMat = ligne("unitesMat")
                activite.coutUniMat = ligne("coutUniMat")
                activite.qteMD = ligne("qteMD")
                activite.unitesMD = ligne("unitesMD")
                activite.coutUniMD = ligne("coutUniMD")
                activite.genererDesc = ligne("GenererDesc")

                ' An activity with no stored flag is treated as transferable.
                If ligne("transferer") Is System.DBNull.Value Then
                    activite.transferer = True
                Else
                    activite.transferer = ligne("transferer")
                End If

                If ligne("IndexMursSelectionnes") Is System.DBNull.Value Then
                    activite.indexMursSelectionnes = ""
                Else
                    activite.indexMursSelectionnes = ligne("IndexMursSelectionnes")
                End If

                If ligne("SurfaceSelectionneeBool") Is System.DBNull.Value Then
                    activite.surfaceSelectionneeBool = False
                Else
                    activite.surfaceSelectionneeBool = ligne("SurfaceSelectionneeBool")
                End If

                ' A missing percentage means the whole surface counts, so 1.0 is used. The same
                ' default applies to the ceiling, walls and perimeter below.
                If ligne("PourcentPlancher") Is System.DBNull.Value Then
                    activite.pourcentPlancher = 1.0
                Else
                    activite.pourcentPlancher = ligne("PourcentPlancher")
                End If

                If ligne("PourcentPlafond") Is System.DBNull.Value Then
                    activite.pourcentPlafond = 1.0
                Else
                    activite.pourcentPlafond = ligne("PourcentPlafond")
                End If

                If ligne("PourcentMurs") Is System.DBNull.Value Then
                    activite.pourcentMurs = 1.0
                Else
                    activite.pourcentMurs = ligne("PourcentMurs")
                End If

                If ligne("PourcentPerimetre") Is System.DBNull.Value Then
                    activite.pourcentPerimetre = 1.0
                Else
                    activite.pourcentPerimetre = ligne("PourcentPerimetre")
                End If

                If Not ligne("SousCategItem") Is System.DBNull.Value Then
                    activite.sousCategItem = ligne("SousCategItem")
                Else
                    activite.sousCategItem = ""
                End If

                If Not ligne("ST") Is System.DBNull.Value Then
                    activite.ST = ligne("ST")
                Else
                    activite.ST = False
                End If

                If Not ligne("CategItem") Is System.DBNull.Value Then
                    activite.categItem = ligne("CategItem")
                Else
                    activite.categItem = ""
                End If

                ' Without a stored order, the activity number serves as the order, so an activity
                ' 12 with no Ordre sorts as order 12.
                If Not ligne("Ordre") Is System.DBNull.Value Then
                    activite.ordre = ligne("Ordre")
                Else
                    'Si Ordre = NULL
                    activite.ordre = ligne("NoActivite")
                End If
                If Not ligne("Separateur") Is System.DBNull.Value Then
                    activite.separateur = ligne("Separateur")
                Else
                    activite.separateur = False
                End If

                If Not ligne("TempsNbHeuresParUni") Is System.DBNull.Value Then
                    activite.tempsNbHeuresParUni = ligne("TempsNbHeuresParUni")
                Else
                    activite.tempsNbHeuresParUni = 0
                End If

                ' Unit defaults for time and formula fall back to the UNITESSURFACETXT constant
                ' rather than to an empty string.
                If Not ligne("TempsUnites") Is System.DBNull.Value Then
                    activite.tempsUnites = ligne("TempsUnites")
                Else
                    activite.tempsUnites = UNITESSURFACETXT
                End If

                If Not ligne("TempsQuantite") Is System.DBNull.Value Then
                    activite.tempsQuantite = ligne("TempsQuantite")
                Else
                    activite.tempsQuantite = 0
                End If

                If Not ligne("TempsNbHeures") Is System.DBNull.Value Then
                    activite.tempsNbHeures = ligne("TempsNbHeures")
                Else
                    activite.tempsNbHeures = 0
                End If

                If Not ligne("TempsQuantiteAuto") Is System.DBNull.Value Then
                    activite.tempsQuantiteAuto = ligne("TempsQuantiteAuto")
                Else
                    activite.tempsQuantiteAuto = True
                End If

                If Not ligne("TempsCoutHoraire") Is System.DBNull.Value Then
                    activite.tempsCoutHoraire = ligne("TempsCoutHoraire")
                Else
                    activite.tempsCoutHoraire = 0
                End If

                If Not ligne("Formule") Is System.DBNull.Value Then
                    activite.formule = ligne("Formule")
                Else
                    activite.formule = ""
                End If

                If Not ligne("FormuleResultat") Is System.DBNull.Value Then
                    activite.formuleResultat = ligne("FormuleResultat")
                Else
                    activite.formuleResultat = 0
                End If

                If Not ligne("FormuleUnites") Is System.DBNull.Value Then
                    activite.formuleUnites = ligne("FormuleUnites")
                Else
                    activite.formuleUnites = UNITESSURFACETXT
                End If

                If ligne("InsertCommeUnites") Is System.DBNull.Value Then
                    activite.insertCommeUnites = False
                Else
                    activite.insertCommeUnites = ligne("InsertCommeUnites")
                End If

                If ligne("UnitesAlloc") Is System.DBNull.Value Then
                    activite.unitesAlloc = "Unité(s)"
                Else
                    activite.unitesAlloc = ligne("UnitesAlloc")
                End If

                If ligne("FournitQte") Is System.DBNull.Value Then
                    activite.fournitQte = 0
                Else
                    activite.fournitQte = ligne("FournitQte")
                End If

                If ligne("FournitUnites") Is System.DBNull.Value Then
                    activite.fournitUnites = ""
                Else
                    activite.fournitUnites = ligne("FournitUnites")
                End If

                ' The first row of an activity may also carry its first cost line. The NULL test
                ' skips the single placeholder row that the outer join produces for an activity
                ' without costs, leaving its dataCouts empty.
                If Not ligne("NoLigne") Is System.DBNull.Value Then
                    Dim cout As New StructCouts
                    cout.noLigne = ligne("NoLigne")
                    cout.typeCout = ligne("TypeCout")
                    cout.quantite = ligne("Quantite")
                    cout.unites = ligne("Unites")
                    cout.coutUnitaire = ligne("CoutUnitaire")
                    cout.totalCout = ligne("TotalCout")
                    cout.quantiteAuto = ligne("QuantiteAuto")

                    dataCouts.Add(cout)
                End If
            Else
                ' Further rows of the same activity carry only cost data. They come from real join
                ' matches, so NoLigne is not NULL here. They arrive in NoLigne order thanks to the
                ' ORDER BY.
                Dim cout As New StructCouts
                cout.noLigne = ligne("NoLigne")
                cout.typeCout = ligne("TypeCout")
                cout.quantite = ligne("Quantite")
                cout.unites = ligne("Unites")
                cout.coutUnitaire = ligne("CoutUnitaire")
                cout.totalCout = ligne("TotalCout")
                cout.quantiteAuto = ligne("QuantiteAuto")

                dataCouts.Add(cout)
            End If
            ' The number is remembered so that the next row can tell whether it continues this
            ' activity or starts a new one.
            noActiviteAvant = ligne("NoActivite")
        Next

        ' The last activity is never closed inside the loop, so it is added here. If no rows were
        ' read, the value is still -1 and nothing is added.
        If Not noActiviteAvant = -1 Then
            activite.dataCouts = dataCouts
            listeActivite.Add(activite)
        End If

        requete.CommandText = "SELECT max(NoActivite) as maxNoActivite from Activites"
        requete.Prepare()
        Dim maxNoActivite As Object = requete.ExecuteScalar()


        Finally
        ' The connection is closed in Finally, so a failed query or a type conversion error still
        ' releases the file.
        databaseConnection.Close()
        requete.Dispose()
        databaseConnection.Dispose()
        End Try

        Return listeActivite
    End Function

    ''' <summary>
    ''' Copies activity noActiviteSrc of file pathFichier into projet.db under pieceKey. The
    ''' activity fields come from the parameters and the cost lines are read from the source file.
    ''' </summary>
    Public Sub importerActivite(ByVal pieceKey As String, ByVal noActiviteSrc As Integer, ByVal description As String, ByVal itemKey As String, ByVal itemText As String, _
                                ByVal typeActivite As String, ByVal plancher As Boolean, ByVal plafond As Boolean, ByVal murs As Boolean, ByVal perimetre As Boolean, ByVal autreLieu As String, _
                                ByVal genererDesc As Boolean, ByVal categItem As String, ByVal ordre As Integer, ByVal sousCategItem As String, ByVal ST As Boolean, ByVal pathFichier As String, _
                                ByVal PourcentPlancher As Double, ByVal PourcentPlafond As Double, ByVal PourcentMurs As Double, ByVal PourcentPerimetre As Double, ByVal separateur As Boolean, _
                                ByVal tempsNbHeuresParUni As Double, ByVal tempsUnites As String, ByVal tempsQuantite As Double, ByVal tempsNbHeures As Double, ByVal tempsQuantiteAuto As Boolean, ByVal tempsCoutHoraire As Double)
        ' The source connection is created here but only opened after the destination insert and
        ' lookups are done.
        Dim dbConnectionSrc As New SqliteConnection("URI=file:" & pathFichier & ",version=3")

        Dim dbConnectionDst As New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")
        Dim reader As SqliteDataReader = Nothing
        Dim readerRead As SqliteDataReader = Nothing
        Try
        dbConnectionDst.Open()

        Dim requete As SqliteCommand
        requete = dbConnectionDst.CreateCommand()
        ' Totals and the material and labour quantity fields start at zero or empty, because only
        ' the cost lines are carried over. Booleans are stored as 0 or -1 through 0 -
        ' Abs(ToInt32(b)): True gives 1, then -1, and False gives 0. Doubles go through formatBD
        ' so that the decimal separator matches SQL syntax.
        requete.CommandText = "INSERT INTO Activites(NoPiece, NoItem, NomItem, TypeActivite, Description, Plafond, Plancher, Murs, Perimetre, AutreLieu, TotalDivers, TotalMainDOeuvre, TotalMateriel, TotalTotal, QteMat, UnitesMat, CoutUniMat, QteMD, UnitesMD, CoutUniMD, GenererDesc, CategItem, Ordre, SousCategItem, ST, PourcentPlancher, PourcentPlafond, PourcentMurs, PourcentPerimetre, Separateur, TempsNbHeuresParUni, TempsUnites, TempsQuantite, TempsNbHeures, TempsQuantiteAuto, TempsCoutHoraire) VALUES ('" & pieceKey.Replace("'", "''") & "' ,'" & itemKey.Replace("'", "''") & "' ,'" & itemText.Replace("'", "''") & "' ,'" & typeActivite.Replace("'", "''") & "' ,'" & description.Replace("'", "''") & "', " & _
        (0 - Math.Abs(Convert.ToInt32(plafond))).ToString & ", " & (0 - Math.Abs(Convert.ToInt32(plancher))).ToString & ", " & (0 - Math.Abs(Convert.ToInt32(murs))).ToString & ", " & (0 - Math.Abs(Convert.ToInt32(perimetre))).ToString & ", '" & autreLieu.Replace("'", "''") & "',  0, 0, 0, 0, 0, '', 0, 0, '', 0," & (0 - Math.Abs(Convert.ToInt32(genererDesc))).ToString & ", '" & categItem.Replace("'", "''") & "', " & ordre.ToString & ", '" & sousCategItem.Replace("'", "''") & "', " & _
        (0 - Math.Abs(Convert.ToInt32(ST))).ToString & ", " & PourcentPlancher.ToString(formatBD) & ", " & PourcentPlafond.ToString(formatBD) & ", " & PourcentMurs.ToString(formatBD) & ", " & PourcentPerimetre.ToString(formatBD) & ", " & (0 - Math.Abs(Convert.ToInt32(separateur))).ToString(formatBD) & ", " & tempsNbHeuresParUni.ToString(formatBD) & ", '" & tempsUnites.Replace("'", "''") & "', " & tempsQuantite.ToString(formatBD) & ", " & tempsNbHeures.ToString(formatBD) & ", " & (0 - Math.Abs(Convert.ToInt32(tempsQuantiteAuto))).ToString(formatBD) & ", " & tempsCoutHoraire.ToString(formatBD) & ")"
        Me.executeTransaction(requete)
        requete.Dispose()

        'Récuperer le no de la derniere activite inseree dans la BD dst
        'spour avoir le no de la pour nos foreign key
        requete = dbConnectionDst.CreateCommand()
        ' The new row is found by piece and description, and the highest NoActivite among the
        ' matches is kept. An earlier activity with the same description in this piece is
        ' therefore passed over, as long as the new row got the larger number.
        requete.CommandText = "SELECT NoPiece, Description, NoActivite FROM Activites WHERE NoPiece = '" & pieceKey.Replace("'", "''") & "' AND Description = '" & description.Replace("'", "''") & "'"
        requete.Prepare()
        reader = requete.ExecuteReader()
        Dim noActiviteDst As Integer = 0
        While reader.Read()
            If Convert.ToInt32(reader.Item("NoActivite")) > noActiviteDst Then
                noActiviteDst = Convert.ToInt32(reader.Item("NoActivite"))
            End If
        End While
        reader.Close()
        reader.Dispose()

        ' Cost line numbers for the destination start one past the highest NoLigne already
        ' attached to that activity, or at 0 when it has none.
        Dim prochainNoLigne As Integer = 0
        requete.Dispose()

        requete = dbConnectionDst.CreateCommand()
        requete.CommandText = "SELECT * FROM CoutsActivite WHERE NoActivite = " & noActiviteDst.ToString
        reader = requete.ExecuteReader()

        While reader.Read()
            If prochainNoLigne <= Convert.ToInt32(reader.Item("NoLigne")) Then
                prochainNoLigne = Convert.ToInt32(reader.Item("NoLigne")) + 1
            End If
        End While

        reader.Close()
        dbConnectionDst.Close()
        reader.Dispose()
        requete.Dispose()
        dbConnectionDst.Dispose()


        'On a le bon databaseConnection pour copier les couts. Maintenant on ouvre la source et on lit toutes les infos
        dbConnectionSrc.Open()
        ' The INSERT statements are collected in memory so that the source file is fully read and
        ' closed before projet.db is opened again.
        Dim dataCoutsDst As New ArrayList
        Dim requeteRead As SqliteCommand = dbConnectionSrc.CreateCommand()
        requeteRead.CommandText = "SELECT * FROM CoutsActivite WHERE NoActivite = " & noActiviteSrc.ToString
        readerRead = requeteRead.ExecuteReader()
        While readerRead.Read()
            ' Each source line is renumbered from prochainNoLigne, and TotalCout is recomputed as
            ' CoutUnitaire times Quantite instead of being copied. For example, Quantite 2.5 and
            ' CoutUnitaire 4 give 10. Both values are read with VarGlob.frLocaleGlob as the format
            ' provider and written with formatBD. Text fields get their single quotes doubled.
            dataCoutsDst.Add("INSERT INTO CoutsActivite(NoActivite, NoLigne, TypeCout, Quantite, CoutUnitaire, Unites, TotalCout, QuantiteAuto) VALUES (" & noActiviteDst.ToString & ", " & prochainNoLigne.ToString & ", '" & Convert.ToString(readerRead.Item("TypeCout")).Replace("'", "''") & "'," & Convert.ToString(readerRead.Item("Quantite"), formatBD) & ", " & Convert.ToString(readerRead.Item("CoutUnitaire"), formatBD) & ", '" & Convert.ToString(readerRead.Item("Unites")).Replace("'", "''") & "'," & (Convert.ToDouble(readerRead.Item("CoutUnitaire"), VarGlob.frLocaleGlob) * Convert.ToDouble(readerRead.Item("Quantite"), VarGlob.frLocaleGlob)).ToString(formatBD) & "," & Convert.ToString(readerRead.Item("QuantiteAuto")) & ")")
            prochainNoLigne += 1
        End While

        readerRead.Close()
        dbConnectionSrc.Close()
        readerRead.Dispose()
        requeteRead.Dispose()
        dbConnectionSrc.Dispose()

        'Maintenant on a tout ce qu'il faut. On peut inserer les couts dans la BD dst
        dbConnectionDst = New SqliteConnection("URI=file:" & VarGlob.currentDirectory & "\db\projet.db,version=3")
        dbConnectionDst.Open()

        ' Each cost line is sent in its own executeTransaction call, in source order, so the
        ' NoLigne values stay increasing.
        For i As Integer = 0 To dataCoutsDst.Count - 1
            requete = dbConnectionDst.CreateCommand()
            requete.CommandText = dataCoutsDst(i)
            Me.executeTransaction(requete)
            requete.Dispose()
        Next

        dbConnectionDst.Close()
        dbConnectionDst.Dispose()
        Finally
            ' This Finally closes any reader an exception left open. It closes the connections
            ' again, whichever connection object dbConnectionDst holds at that moment.
            If reader IsNot Nothing AndAlso Not reader.IsClosed Then reader.Close()
            If readerRead IsNot Nothing AndAlso Not readerRead.IsClosed Then readerRead.Close()
            dbConnectionSrc.Close()
            dbConnectionDst.Close()
        End Try
    End Sub

End Class
