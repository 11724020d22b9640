' Stores and reloads the data of one room or level, identified by noPiece, in the SQLite project
' database at currentDirectory\db\projet.db. Each database method opens its own connection, runs
' one or a few statements on tables such as PiecesEtNiveaux, Dimensions, ResultatsEtAjustements,
' Murs and MursVisibles, and then closes and disposes it, so only the fields survive between
' calls. Writers use one of two patterns: UPDATE and then INSERT when no row was touched, or
' DELETE all rows of the piece and then INSERT the current list. The wall and dimension readers
' sort on the index column their writers store. Booleans are written as -1 or 0, and decimals are
' formatted with formatBD so the SQL text always uses a period.
Imports Mono.Data.SqliteClient
''' <summary>
''' No connection is kept open between calls, so the methods can be called in any order, with one
''' exception: setAjustements needs the ResultatsEtAjustements row that setSurfacesEtPerim creates.
''' </summary>
Public Class Piece
    ''' <summary>
    ''' Key of the piece's rows in every table this class touches, and the IdProprietaire value for
    ''' images and notes. It is public, so changing it sends every later call to another piece.
    ''' </summary>
    Public noPiece As Integer
    ''' <summary>
    ''' Filled and returned by getDimensions, which assigns a new list on each call, so lists it
    ''' returned earlier are not modified by later calls.
    ''' </summary>
    Private dimensions As ArrayList
    Private listeActivites As ArrayList
    ''' <summary>
    ''' A newly constructed NumberFormatInfo has culture-independent settings, so 2.5 formats as
    ''' "2.5" even where the user's culture writes "2,5". The comma form would split one value into
    ''' two inside the SQL value lists.
    ''' </summary>
    Private formatBD As System.Globalization.NumberFormatInfo
    Private dataCouts As ArrayList

    ''' <summary>
    ''' Stores the piece number and builds the formatter; no database access happens here.
    ''' </summary>
    Public Sub New(ByVal nomFichierVal As String, ByVal noPieceVal As Integer)
        noPiece = noPieceVal
        formatBD = New System.Globalization.NumberFormatInfo
        dataCouts = New ArrayList
    End Sub

    Public Function getTypeFormeSeulement() As String
        ' The path comes from the global currentDirectory, and every method in this class opens
        ' this same file; version=3 selects the SQLite 3 format.
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand
        Dim sqlitedatareaderProjet As SqliteDataReader
        Dim typeForme As String

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        ' Reads a single row, so this piece is expected to exist in PiecesEtNiveaux.
        sqlitecommandprojet.CommandText = "SELECT Forme FROM PiecesEtNiveaux WHERE NoPiece = " + noPiece.ToString(formatBD)
        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader
        sqlitedatareaderProjet.Read()
        ' When the Forme value comes back as Nothing, the caller receives an empty string instead.
        If (sqlitedatareaderProjet("Forme") Is Nothing) Then
            typeForme = ""
        Else
            typeForme = sqlitedatareaderProjet("Forme")
        End If
        sqlitedatareaderProjet.Close()
        SqliteconnectionProjet.Close()
        sqlitedatareaderProjet.Dispose()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()

        Return typeForme
    End Function

    ''' <summary>
    ''' Inserts or updates the computed surfaces. If the UPDATE matches no row, a new row is
    ''' inserted with all four adjustment columns at 0. This call is what creates the row that
    ''' setAjustements later updates.
    ''' </summary>
    Public Sub setSurfacesEtPerim(ByVal plancher As Double, ByVal plafond As Double, ByVal murs As Double, ByVal perimetre As Double, ByVal volume As Double)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "UPDATE ResultatsEtAjustements SET SurfacePlancher = " + plancher.ToString(formatBD) _
        + ", SurfacePlafond = " + plafond.ToString(formatBD) _
        + ", SurfaceMurs = " + murs.ToString(formatBD) _
        + ", Perimetre = " + perimetre.ToString(formatBD) _
        + ", Volume = " + volume.ToString(formatBD) _
        + " WHERE NoPiece = " + noPiece.ToString(formatBD)

        ' ExecuteNonQuery returns the number of rows changed; 0 means this piece has no results
        ' row yet.
        If (sqlitecommandprojet.ExecuteNonQuery = 0) Then
            sqlitecommandprojet.Dispose()
            sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
            ' Volume is stored here but not returned by getResultatsEtAju. The adjustments start
            ' at 0, so a new piece carries no correction.
            sqlitecommandprojet.CommandText = "INSERT INTO ResultatsEtAjustements (NoPiece, SurfacePlancher, SurfacePlafond, SurfaceMurs, Perimetre, Volume, AjustementPlancher, AjustementPlafond, AjustementMurs, AjustementPerimetre) VALUES (" _
            + noPiece.ToString(formatBD) + ", " + plancher.ToString(formatBD) + ", " + plafond.ToString(formatBD) + ", " + murs.ToString(formatBD) + ", " + perimetre.ToString(formatBD) + ", " + volume.ToString(formatBD) + ",0,0,0,0)"
            sqlitecommandprojet.ExecuteNonQuery()
        End If

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the same update-or-insert pattern, keyed by NoPiece and NoAnnexe. indexRangee chooses
    ''' which dimension row of the piece is written, and getDimensions returns these rows sorted by
    ''' that index.
    ''' </summary>
    Public Sub setDimensions(ByVal indexRangee As Integer, ByVal dimensions As longLargHaut)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "UPDATE Dimensions SET Longueur = " + dimensions.longueur.ToString(formatBD) + ", Largeur = " + dimensions.largeur.ToString(formatBD) + ", Hauteur = " + dimensions.hauteur.ToString(formatBD) + ", MursInt = " + dimensions.mursInt.ToString(formatBD) + ", Decalage = " + dimensions.decalage.ToString(formatBD) + " WHERE NoPiece = " & noPiece.ToString(formatBD) + " And NoAnnexe = " & indexRangee.ToString(formatBD)

        If (sqlitecommandprojet.ExecuteNonQuery = 0) Then
            sqlitecommandprojet.Dispose()
            sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
            sqlitecommandprojet.CommandText = "INSERT INTO Dimensions (NoPiece, NoAnnexe, Longueur, Largeur, Hauteur, MursInt, Decalage) VALUES (" + noPiece.ToString(formatBD) + ", " + indexRangee.ToString(formatBD) + ", " + dimensions.longueur.ToString(formatBD) + ", " + dimensions.largeur.ToString(formatBD) + ", " + dimensions.hauteur.ToString(formatBD) + ", " + dimensions.mursInt.ToString(formatBD) + ", " + dimensions.decalage.ToString(formatBD) + ")"
            sqlitecommandprojet.ExecuteNonQuery()
        End If

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Writes one adjustment into the existing results row. endroit is used verbatim as the column
    ''' name, for example "AjustementMurs". No row is inserted, so the update changes nothing if
    ''' setSurfacesEtPerim has not yet run for this piece.
    ''' </summary>
    Public Sub setAjustements(ByVal endroit As String, ByVal ajustement As Double)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "UPDATE ResultatsEtAjustements SET " + endroit + " = " + ajustement.ToString(formatBD) + " WHERE NoPiece = " + noPiece.ToString
        sqlitecommandprojet.ExecuteNonQuery()

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the four results and their four adjustments through ByRef arguments.
    ''' </summary>
    Public Sub getResultatsEtAju(ByRef PlancherVal As Double, ByRef PlafondVal As Double, ByRef MursVal As Double, ByRef PerimetreVal As Double, ByRef ajuPlancherVal As Double, ByRef ajuPlafondVal As Double, ByRef ajuMursVal As Double, ByRef ajuPerimetreVal As Double)
        ' The outputs are zeroed first, so a piece with no row gives all zeros.
        PlancherVal = 0
        PlafondVal = 0
        MursVal = 0
        PerimetreVal = 0
        ajuPlancherVal = 0
        ajuPlafondVal = 0
        ajuMursVal = 0
        ajuPerimetreVal = 0

        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand
        Dim sqlitedatareaderProjet As SqliteDataReader

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "SELECT * FROM ResultatsEtAjustements WHERE NoPiece = " + noPiece.ToString(formatBD)
        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader

        ' If several rows matched, each pass overwrites the outputs and the last row read wins.
        While sqlitedatareaderProjet.Read
            PlancherVal = sqlitedatareaderProjet("SurfacePlancher")
            PlafondVal = sqlitedatareaderProjet("SurfacePlafond")
            MursVal = sqlitedatareaderProjet("SurfaceMurs")
            PerimetreVal = sqlitedatareaderProjet("Perimetre")
            ajuPlancherVal = sqlitedatareaderProjet("AjustementPlancher")
            ajuPlafondVal = sqlitedatareaderProjet("AjustementPlafond")
            ajuMursVal = sqlitedatareaderProjet("AjustementMurs")
            ajuPerimetreVal = sqlitedatareaderProjet("AjustementPerimetre")
        End While

        sqlitedatareaderProjet.Close()
        SqliteconnectionProjet.Close()
        sqlitedatareaderProjet.Dispose()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the dimensions list from the Dimensions table in ascending NoAnnexe order. For
    ''' example, rows with NoAnnexe 0, 1 and 2 land at positions 0, 1 and 2, and a gap in NoAnnexe
    ''' shifts later rows down. An empty list means no dimensions are saved. The declared return
    ''' type is Object, and it holds that ArrayList.
    ''' </summary>
    Public Function getDimensions()
        Dim dimension As New longLargHaut
        dimensions = New ArrayList

        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand
        Dim sqlitedatareaderProjet As SqliteDataReader

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "SELECT * FROM Dimensions WHERE NoPiece = " + noPiece.ToString(formatBD) + " ORDER BY NoAnnexe ASC"
        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader

        While sqlitedatareaderProjet.Read
            dimension.hauteur = sqlitedatareaderProjet("Hauteur")
            dimension.largeur = sqlitedatareaderProjet("Largeur")
            dimension.longueur = sqlitedatareaderProjet("Longueur")
            dimension.mursInt = sqlitedatareaderProjet("MursInt")
            dimension.decalage = sqlitedatareaderProjet("Decalage")
            dimensions.Add(dimension)
        End While

        sqlitedatareaderProjet.Close()
        SqliteconnectionProjet.Close()
        sqlitedatareaderProjet.Dispose()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()

        Return dimensions
    End Function

    ''' <summary>
    ''' Sets the Couleur text of the piece. Single quotes are doubled so that a value containing an
    ''' apostrophe stays inside the SQL string literal.
    ''' </summary>
    Public Sub modifierCouleur(ByVal couleur As String)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "UPDATE PiecesEtNiveaux SET Couleur = '" + Replace(couleur, "'", "''") + "' WHERE NoPiece = " + noPiece.ToString
        sqlitecommandprojet.ExecuteNonQuery()

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the shape choice, the two panel flags and the set of visible walls. mursVisibles is
    ''' read but never reassigned here.
    ''' </summary>
    Public Sub modifierForme(ByVal typeForme As String, ByRef mursVisibles As ArrayList, ByVal panelSurfPrin As Boolean, ByVal panelSurfExt As Boolean)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        ' Each flag becomes -1 or 0. Convert.ToInt32(True) is 1, Math.Abs keeps 1 and the minus
        ' turns it into -1; False gives 0, which stays 0.
        sqlitecommandprojet.CommandText = "UPDATE PiecesEtNiveaux SET Forme = '" + Replace(typeForme, "'", "''") + "', PanelSurfPrin = " + Convert.ToString(-Math.Abs(Convert.ToInt32(panelSurfPrin))) + ", PanelSurfExt = " + Convert.ToString(-Math.Abs(Convert.ToInt32(panelSurfExt))) + " WHERE NoPiece = " + noPiece.ToString
        sqlitecommandprojet.ExecuteNonQuery()
        sqlitecommandprojet.Dispose()

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        ' The old visible-wall rows are deleted before the loop, so afterwards the table holds
        ' exactly the names passed in this call.
        sqlitecommandprojet.CommandText = "DELETE FROM MursVisibles WHERE NoPiece = " + noPiece.ToString
        sqlitecommandprojet.ExecuteNonQuery()

        ' For Each casts each element to a WPF Panel, so the list must contain panels. Only each
        ' panel's Name is stored, and getForme hands these names back as strings.
        For Each mv As System.Windows.Controls.Panel In mursVisibles
            sqlitecommandprojet.Dispose()
            sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
            sqlitecommandprojet.CommandText = "INSERT INTO MursVisibles(NoPiece, NomMurVisible) VALUES(" + noPiece.ToString + ",'" + Replace(mv.Name, "'", "''") + "')"
            sqlitecommandprojet.ExecuteNonQuery()
        Next

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()

    End Sub

    ''' <summary>
    ''' Reverses modifierForme. mursVisibles is replaced by a new list of names.
    ''' </summary>
    Public Sub getForme(ByRef typeForme As String, ByRef mursVisibles As ArrayList, ByRef panelSurfPrin As Boolean, ByRef panelSurfExt As Boolean)
        mursVisibles = New ArrayList
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand
        Dim sqlitedatareaderProjet As SqliteDataReader

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "SELECT Forme, PanelSurfPrin, PanelSurfExt FROM PiecesEtNiveaux WHERE NoPiece = " + noPiece.ToString

        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader
        sqlitedatareaderProjet.Read()
        ' A shape value that comes back as Nothing becomes an empty string, and a flag that comes
        ' back as Nothing defaults to True.
        If (sqlitedatareaderProjet("Forme") Is Nothing = False) Then
            typeForme = sqlitedatareaderProjet("Forme")
        Else
            typeForme = ""
        End If
        If (sqlitedatareaderProjet("PanelSurfPrin") Is Nothing = False) Then
            ' A stored -1 or 0 becomes True or False when it is assigned to the Boolean.
            panelSurfPrin = sqlitedatareaderProjet("PanelSurfPrin")
        Else
            panelSurfPrin = True
        End If
        If (sqlitedatareaderProjet("panelSurfExt") Is Nothing = False) Then
            panelSurfExt = sqlitedatareaderProjet("panelSurfExt")
        Else
            panelSurfExt = True
        End If

        sqlitedatareaderProjet.Close()
        sqlitecommandprojet.Dispose()

        ' The first reader is closed and its command disposed before the MursVisibles query is
        ' built on the same connection.
        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "SELECT NomMurVisible FROM MursVisibles WHERE NoPiece = " + noPiece.ToString

        sqlitedatareaderProjet.Dispose()
        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader
        ' The query has no ORDER BY, so names come back in whatever order SQLite returns them.
        While sqlitedatareaderProjet.Read()
            mursVisibles.Add(sqlitedatareaderProjet("NomMurVisible"))
        End While

        sqlitedatareaderProjet.Close()
        SqliteconnectionProjet.Close()
        sqlitedatareaderProjet.Dispose()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' After this call, getDimensions returns an empty list until setDimensions writes rows again.
    ''' </summary>
    Public Sub clearDimensions()
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "DELETE FROM Dimensions WHERE NoPiece = " + noPiece.ToString
        sqlitecommandprojet.ExecuteNonQuery()

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the shape and both flags to NULL and removes the visible-wall rows, undoing what
    ''' modifierForme stored. Surfaces, dimensions and walls are left as they are.
    ''' </summary>
    Public Sub clearForme()
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "UPDATE PiecesEtNiveaux SET Forme = NULL, PanelSurfPrin = NULL, PanelSurfExt = NULL WHERE NoPiece = " + noPiece.ToString
        sqlitecommandprojet.ExecuteNonQuery()
        sqlitecommandprojet.Dispose()

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "DELETE FROM MursVisibles WHERE NoPiece = " + noPiece.ToString
        sqlitecommandprojet.ExecuteNonQuery()

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Matches Activites by NoActivite alone and does not filter on noPiece, so any activity number
    ''' can be reordered from any Piece instance.
    ''' </summary>
    Public Sub setOrdreActivite(ByVal noActivite As Integer, ByVal Ordre As Integer)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "UPDATE Activites SET Ordre = " + Ordre.ToString + " WHERE NoActivite = " + noActivite.ToString
        sqlitecommandprojet.ExecuteNonQuery()

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Sets SousCategItem to an empty string, not NULL, for the given activity.
    ''' </summary>
    Public Sub resetSousCategItem(ByVal noActivite As Integer)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "UPDATE Activites SET SousCategItem = '' WHERE NoActivite = " + noActivite.ToString
        sqlitecommandprojet.ExecuteNonQuery()

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Replaces the piece's walls. All its Murs rows are deleted, then each wall is inserted with
    ''' IndexMur counting up from 0 in list order. getListeMurs sorts on IndexMur to rebuild that
    ''' same order. An empty list leaves the piece with no walls.
    ''' </summary>
    Public Sub saveListeMurs(ByRef listeMurs As ArrayList)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "DELETE FROM Murs WHERE NoPiece = " & noPiece.ToString
        sqlitecommandprojet.ExecuteNonQuery()

        Dim index As Integer = 0
        For Each Mur As Mur In listeMurs
            sqlitecommandprojet.Dispose()
            sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
            ' Coordinates use formatBD, and the four flags use the -1/0 encoding. Nom has its
            ' single quotes doubled so it stays a valid string literal.
            sqlitecommandprojet.CommandText = "INSERT INTO Murs(IndexMur, NoPiece, DebutX, DebutY, FinX, FinY, Supprime, MurExterieur, MurInsono, MurIntNC, Nom) VALUES(" + index.ToString + ", " + noPiece.ToString + ", " + Mur.debut.x.ToString(Me.formatBD) + ", " + Mur.debut.y.ToString(Me.formatBD) + ", " + Mur.fin.x.ToString(Me.formatBD) + ", " + Mur.fin.y.ToString(Me.formatBD) + ", " + (-Math.Abs(Convert.ToInt32(Mur.supprime))).ToString + ", " + (-Math.Abs(Convert.ToInt32(Mur.murExterieur))).ToString + ", " + (-Math.Abs(Convert.ToInt32(Mur.murInsono))).ToString + ", " + (-Math.Abs(Convert.ToInt32(Mur.murIntNC))).ToString + ", '" + Mur.nom.Replace("'", "''") + "')"
            sqlitecommandprojet.ExecuteNonQuery()

            index += 1
        Next

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Stores the shape preview as PNG bytes in ScreenShotForme, or NULL when screenshot is
    ''' Nothing. The bytes are bound through a binary parameter instead of being concatenated into
    ''' the SQL text like the other values.
    ''' </summary>
    Public Sub saveScreenShotForme(ByRef screenshot As System.Drawing.Image)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand
        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand

        If (screenshot Is Nothing = False) Then
            Dim ms As New System.IO.MemoryStream()
            screenshot.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
            ' The stream is rewound because Save leaves the position at the end, and Read starts
            ' from the current position.
            ms.Position = 0
            ' VB array bounds are inclusive, so Length - 1 gives exactly Length bytes; a 100-byte
            ' PNG gives indices 0 to 99.
            Dim contents(ms.Length - 1) As Byte
            ms.Read(contents, 0, ms.Length)

            sqlitecommandprojet.CommandText = "UPDATE PiecesEtNiveaux SET ScreenShotForme = @ScreenShotForme  WHERE NoPiece = " + noPiece.ToString
            sqlitecommandprojet.Parameters.Clear()
            Dim tmp As New SqliteParameter("@ScreenShotForme", DbType.Binary)
            tmp.Value = contents
            sqlitecommandprojet.Parameters.Add(tmp)
            sqlitecommandprojet.ExecuteNonQuery()
        Else
            sqlitecommandprojet.CommandText = "UPDATE PiecesEtNiveaux SET ScreenShotForme = NULL  WHERE NoPiece = " + noPiece.ToString
            sqlitecommandprojet.ExecuteNonQuery()
        End If

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds a Bitmap from the stored PNG bytes. Returns Nothing when the column value comes
    ''' back as Nothing.
    ''' </summary>
    Public Function getScreenShotShape() As System.Drawing.Image
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand
        Dim sqlitedatareaderProjet As SqliteDataReader

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "SELECT ScreenShotForme FROM PiecesEtNiveaux WHERE NoPiece = " + noPiece.ToString
        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader
        sqlitedatareaderProjet.Read()

        Dim screenshot As System.Drawing.Image = Nothing
        If (sqlitedatareaderProjet("ScreenShotForme") Is Nothing = False) Then
            screenshot = New System.Drawing.Bitmap(New System.IO.MemoryStream(CType(sqlitedatareaderProjet("ScreenShotForme"), Byte())))
        End If

        sqlitedatareaderProjet.Close()
        SqliteconnectionProjet.Close()
        sqlitedatareaderProjet.Dispose()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()

        Return screenshot
    End Function

    ''' <summary>
    ''' Reads the piece's walls in IndexMur order and builds one Mur per row, passing the Direct3D
    ''' device and a fixed 0.1 as the last constructor arguments.
    ''' </summary>
    Public Function getListeMurs(ByRef myDevice As Microsoft.DirectX.Direct3D.Device) As ArrayList
        Dim listeMurs As New ArrayList
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand
        Dim sqlitedatareaderProjet As SqliteDataReader

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "SELECT * FROM Murs WHERE NoPiece = " + noPiece.ToString + " ORDER BY IndexMur ASC"
        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader

        While sqlitedatareaderProjet.Read
            ' The flags are passed as MurExterieur, Supprime, MurInsono, MurIntNC, which is not
            ' the column order of the INSERT in saveListeMurs. This argument order must follow the
            ' Mur constructor, not the table.
            listeMurs.Add(New Mur(New Vector2double(sqlitedatareaderProjet("DebutX"), sqlitedatareaderProjet("DebutY")), New Vector2double(sqlitedatareaderProjet("FinX"), sqlitedatareaderProjet("FinY")), sqlitedatareaderProjet("Nom"), sqlitedatareaderProjet("MurExterieur"), sqlitedatareaderProjet("Supprime"), sqlitedatareaderProjet("MurInsono"), sqlitedatareaderProjet("MurIntNC"), myDevice, 0.1))
        End While

        sqlitedatareaderProjet.Close()
        SqliteconnectionProjet.Close()
        sqlitedatareaderProjet.Dispose()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()

        Return listeMurs
    End Function

    ''' <summary>
    ''' Reads the graphic height and the interior-wall value, using defaults of 8.0 and 0 when a
    ''' value comes back as Nothing. If no row matches, both ByRef arguments keep whatever the
    ''' caller passed in.
    ''' </summary>
    Public Sub getHauteurMursIntGraph(ByRef hauteurVal As Double, ByRef mursIntVal As Double)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand
        Dim sqlitedatareaderProjet As SqliteDataReader

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "SELECT HauteurGraphique, MursIntGraphique FROM PiecesEtNiveaux WHERE NoPiece = " + noPiece.ToString
        sqlitecommandprojet.Prepare()
        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader
        If sqlitedatareaderProjet.Read() Then
            If (sqlitedatareaderProjet("HauteurGraphique") Is Nothing = False) Then
                hauteurVal = sqlitedatareaderProjet("HauteurGraphique")
            Else
                hauteurVal = 8.0
            End If
            If (sqlitedatareaderProjet("MursIntGraphique") Is Nothing = False) Then
                mursIntVal = sqlitedatareaderProjet("MursIntGraphique")
            Else
                mursIntVal = 0
            End If
        End If

        sqlitedatareaderProjet.Close()
        SqliteconnectionProjet.Close()
        sqlitedatareaderProjet.Dispose()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Only updates; no row is created if the piece is absent from PiecesEtNiveaux.
    ''' </summary>
    Public Sub setHauteurGraph(ByVal hauteurVal As Double)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "UPDATE PiecesEtNiveaux SET HauteurGraphique = " + hauteurVal.ToString(formatBD) + " WHERE NoPiece = " + noPiece.ToString
        sqlitecommandprojet.ExecuteNonQuery()

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Writes this piece's MursIntGraphique, then recomputes the total of every level. A level is a
    ''' row with Type = 'Niveau' that is not deleted. Each level's value becomes the SUM over its
    ''' non-deleted children (NoParent equal to the level); for example, children holding 3.0 and
    ''' 4.5 give the level 7.5. The piece's own update runs first so its new value is counted in its
    ''' parent's sum.
    ''' </summary>
    Public Sub setMursIntGraph(ByVal mursIntVal As Double)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "UPDATE PiecesEtNiveaux SET MursIntGraphique = " + mursIntVal.ToString(formatBD) + " WHERE NoPiece = " + noPiece.ToString
        sqlitecommandprojet.ExecuteNonQuery()

        ' All level numbers are collected and the reader is closed before the loop, so the loop
        ' can reuse the same command for its own queries and updates.
        Dim niveaux As New ArrayList
        sqlitecommandprojet.CommandText = "SELECT NoPiece FROM PiecesEtNiveaux WHERE Type = 'Niveau'  and deleted is null"
        Dim sqlitedatareaderProjet As SqliteDataReader
        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader
        While sqlitedatareaderProjet.Read()
            niveaux.Add(sqlitedatareaderProjet("NoPiece"))
        End While
        sqlitedatareaderProjet.Close()
        sqlitedatareaderProjet.Dispose()
        Dim sum As Double
        For i As Integer = 0 To niveaux.Count - 1
            sum = 0
            ' CType turns the object read from the reader into an Integer before formatting it
            ' into the condition.
            sqlitecommandprojet.CommandText = "SELECT SUM(MursIntGraphique) as sumInt FROM PiecesEtNiveaux WHERE deleted is null and NoParent = " + CType(niveaux(i), Integer).ToString
            sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader
            If sqlitedatareaderProjet.Read() Then
                sum = sqlitedatareaderProjet("sumInt")
            End If
            ' Each pass closes its reader before issuing the UPDATE on the same command.
            sqlitedatareaderProjet.Close()
            sqlitedatareaderProjet.Dispose()
            sqlitecommandprojet.CommandText = "UPDATE PiecesEtNiveaux SET MursIntGraphique = " + sum.ToString(formatBD) + " WHERE NoPiece = " + CType(niveaux(i), Integer).ToString
            sqlitecommandprojet.ExecuteNonQuery()
        Next

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the ModeGraphique flag. A value that comes back as Nothing means True, while a
    ''' missing row leaves the uninitialised Boolean at False.
    ''' </summary>
    Public Function pieceGraphique() As Boolean
        Dim modeGraphique As Boolean
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand
        Dim sqlitedatareaderProjet As SqliteDataReader

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand

        sqlitecommandprojet.CommandText = "SELECT ModeGraphique FROM PiecesEtNiveaux WHERE NoPiece = " + noPiece.ToString
        sqlitecommandprojet.Prepare()
        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader
        If sqlitedatareaderProjet.Read Then
            If (sqlitedatareaderProjet("ModeGraphique") Is Nothing = False) Then
                modeGraphique = sqlitedatareaderProjet("ModeGraphique")
            Else
                modeGraphique = True
            End If
        End If

        sqlitedatareaderProjet.Close()
        SqliteconnectionProjet.Close()
        sqlitedatareaderProjet.Dispose()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()

        Return modeGraphique
    End Function

    ''' <summary>
    ''' Stores -1 for True and 0 for False, the encoding that pieceGraphique converts back to a
    ''' Boolean.
    ''' </summary>
    Public Sub setModeGraphique(ByVal modeGraphique As Boolean)
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "UPDATE PiecesEtNiveaux SET ModeGraphique = " + (-Math.Abs(Convert.ToInt32(modeGraphique))).ToString + " WHERE NoPiece = " + noPiece.ToString
        sqlitecommandprojet.Prepare()
        sqlitecommandprojet.ExecuteNonQuery()

        SqliteconnectionProjet.Close()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()
    End Sub

    ''' <summary>
    ''' Counts the piece's wall rows by stepping through every returned row; returns 0 when there
    ''' are none.
    ''' </summary>
    Public Function getNbMurs() As Integer
        Dim nbMurs As Integer = 0
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand
        Dim sqlitedatareaderProjet As SqliteDataReader

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "SELECT * FROM Murs WHERE NoPiece = " + noPiece.ToString
        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader

        While sqlitedatareaderProjet.Read
            nbMurs += 1
        End While

        sqlitedatareaderProjet.Close()
        SqliteconnectionProjet.Close()
        sqlitedatareaderProjet.Dispose()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()

        Return nbMurs
    End Function

    ''' <summary>
    ''' Returns True when at least one Images row has IdProprietaire equal to noPiece; only the
    ''' first Read is checked.
    ''' </summary>
    Public Function pieceAPhotos() As Boolean
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand
        Dim sqlitedatareaderProjet As SqliteDataReader

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "SELECT * FROM Images WHERE IdProprietaire = " + noPiece.ToString

        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader
        Dim bool As Boolean
        If sqlitedatareaderProjet.Read = True Then
            bool = True
        Else
            bool = False
        End If


        sqlitedatareaderProjet.Close()
        SqliteconnectionProjet.Close()
        sqlitedatareaderProjet.Dispose()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()

        Return bool
    End Function

    ''' <summary>
    ''' Returns True when at least one Notes row has IdProprietaire equal to noPiece, using the same
    ''' single-Read test as pieceAPhotos.
    ''' </summary>
    Public Function pieceANotes() As Boolean
        Dim SqliteconnectionProjet As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        SqliteconnectionProjet.Open()
        Dim sqlitecommandprojet As SqliteCommand
        Dim sqlitedatareaderProjet As SqliteDataReader

        sqlitecommandprojet = SqliteconnectionProjet.CreateCommand
        sqlitecommandprojet.CommandText = "SELECT * FROM Notes WHERE IdProprietaire = " + noPiece.ToString

        sqlitedatareaderProjet = sqlitecommandprojet.ExecuteReader
        Dim bool As Boolean
        If sqlitedatareaderProjet.Read = True Then
            bool = True
        Else
            bool = False
        End If


        sqlitedatareaderProjet.Close()
        SqliteconnectionProjet.Close()
        sqlitedatareaderProjet.Dispose()
        sqlitecommandprojet.Dispose()
        SqliteconnectionProjet.Dispose()

        Return bool
    End Function
End Class
