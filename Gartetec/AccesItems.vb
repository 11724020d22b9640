Imports System.Globalization
Imports Mono.Data.SqliteClient
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports LumenWorks.Framework.IO.Csv
Imports System.Text.RegularExpressions
Imports System.Text

''' <summary>
''' Holds no connection or cache between calls; its only instance state is the CSV separator and the
''' number format used when numbers are spliced into SQL text.
''' </summary>
Public Class AccesItems

    ''' <summary>
    ''' Separator for both the exported file and the CsvReader used on import, so a file written by
    ''' exportItemsAsExcel can be read back by importItemsAsExcel with the same field boundaries.
    ''' </summary>
    Private csvSep As Char = ";"
    ''' <summary>
    ''' A NumberFormatInfo built with New carries invariant settings, so numbers formatted with it
    ''' use "." as decimal separator whatever the user's culture; 1.5 becomes "1.5" rather than
    ''' "1,5", which SQLite would read as two values.
    ''' </summary>
    Private formatBD As NumberFormatInfo = New NumberFormatInfo

    ''' <summary>
    ''' Runs Compatibility.ensureCompat for the two column names every time an instance is created,
    ''' before any query in this class can run.
    ''' </summary>
    Public Sub New()
        ' s'assure que la BD a les champs requis
        Compatibility.ensureCompat("PrixRona", "")
        Compatibility.ensureCompat("TempLedor", "")
    End Sub

    ''' <summary>
    ''' Rebuilds the explorer bar with one group per category and, under each, only the items whose
    ''' Commun flag is 1. Groups are keyed by the category number and items by their full number, so
    ''' category 4, sub-category 2, item 7 becomes item key "4.2.7" in group "4".
    ''' </summary>
    Public Sub getListeItems(ByRef listeItems As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)
        listeItems.Groups.Clear()

        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "SELECT * FROM Categories"
        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()
        While (reader.Read())
            ' The group is created with the category number as key, then looked up again by that
            ' key as a string to set its visible text to the category name.
            listeItems.Groups.Add(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup(reader("NoCategorie")))
            listeItems.Groups(Convert.ToString(reader("NoCategorie"))).Text = reader("NomCategorie")
        End While
        reader.Close()
        dbcmd.Dispose()

        dbcmd = conn.CreateCommand()
        dbcmd.CommandText = "SELECT * FROM Items ORDER BY NoItem ASC"
        reader.Dispose()
        reader = dbcmd.ExecuteReader()
        While (reader.Read())
            ' Items not flagged as common are left out, so a category whose items are all uncommon
            ' ends up as an empty group and is removed below.
            If (reader("Commun") = 1) Then
                Dim noComplet As String = reader("NoCategorie").ToString + "." + reader("NoSousCategorie").ToString + "." + reader("NoItem").ToString
                listeItems.Groups(Convert.ToString(reader("NoCategorie"))).Items.Add(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem(noComplet))
                listeItems.Groups(Convert.ToString(reader("NoCategorie"))).Items(noComplet).Text = reader("NomItem")
            End If

        End While
        reader.Close()
        'supprime les groupes vides
        For i = 0 To listeItems.Groups.Count - 1
            If i <= listeItems.Groups.Count - 1 Then
                If listeItems.Groups(i).Items.Count = 0 Then
                    listeItems.Groups.RemoveAt(i)
                    i = i - 1
                End If
            End If
        Next


        conn.Close()

        reader.Dispose()

        dbcmd.Dispose()
        conn.Dispose()

    End Sub

    ''' <summary>
    ''' Replaces the rows of listeCompleteRows with one level of the tree chosen by typeDonnees.
    ''' noParent is the parent's full number ("4" for sub-categories of category 4, "4.2" for items
    ''' of sub-category 2), and noGrandParent is the category number when items are listed. Rows are
    ''' positional Object arrays, so their column order is what the grid receives.
    ''' </summary>
    Public Sub getItemsComplets(ByVal listeCompleteRows As Infragistics.Win.UltraWinDataSource.UltraDataRowsCollection, ByVal typeDonnees As String, ByVal noParent As String, ByVal noGrandParent As String)
        ' Child full numbers are the parent number plus "." plus their own number, e.g. noParent
        ' "4.2" and item 7 give "4.2.7".
        Dim prefixeNumero As String = noParent + "."

        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        Dim reader As SqliteDataReader

        listeCompleteRows.Clear()

        Select Case typeDonnees
            Case "Categories"
                ' searchData is the names of all items in the category joined by SQLite
                ' group_concat (comma-separated by default), which lets the grid match a category
                ' on its item names; it is NULL for a category without items.
                dbcmd.CommandText = "Select c.*, (select group_concat(i.nomItem) from items i where i.NoCategorie = c.NoCategorie) as searchData from categories c   ORDER BY c.ordre asc"
                reader = dbcmd.ExecuteReader()
                While (reader.Read())
                    ' Category rows put DBNull in the fourth column, while sub-category rows carry
                    ' number, full number, name and order in that place.
                    listeCompleteRows.Add(False, New Object() {reader("NoCategorie"), reader("NomCategorie"), reader("Ordre"), DBNull.Value, reader("searchData")})
                End While
                reader.Close()
                reader.Dispose()
            Case "SousCategories"
                ' The same item-name search text is built per sub-category, restricted to items
                ' that share both its sub-category and its category number.
                dbcmd.CommandText = "Select sc.*, (select group_concat(i.nomItem) from items i where i.NoSousCategorie = sc.NoSousCategorie and i.NoCategorie = sc.NoCategorie) as searchData from souscategories sc where sc.NoCategorie = " + noParent + " ORDER BY sc.ordre asc"
                reader = dbcmd.ExecuteReader()
                While (reader.Read())
                    listeCompleteRows.Add(False, New Object() {reader("NoSousCategorie"), prefixeNumero + Convert.ToString(reader("NoSousCategorie")), reader("NomSousCategorie"), reader("Ordre"), reader("searchData")})
                End While
                reader.Close()
                reader.Dispose()
            Case "ItemsSimplifies"
                ' Only the last dot-separated segment of noParent is the sub-category number:
                ' "4.2" gives "2", and noGrandParent supplies category "4".
                dbcmd.CommandText = "SELECT * FROM Items WHERE NoSousCategorie = " + noParent.Split(".")(noParent.Split(".").Length - 1) + " And NoCategorie = " + noGrandParent + " ORDER BY Ordre ASC"
                reader = dbcmd.ExecuteReader()

                While (reader.Read())
                    listeCompleteRows.Add(False, New Object() {reader("NoItem"), prefixeNumero + Convert.ToString(reader("NoItem")), reader("NomItem"), reader("Ordre")})
                End While
                reader.Close()
                reader.Dispose()
            Case "Items"
                dbcmd.CommandText = "SELECT * FROM Items WHERE NoSousCategorie = " + noParent.Split(".")(noParent.Split(".").Length - 1) + " And NoCategorie = " + noGrandParent + " ORDER BY Ordre ASC"
                reader = dbcmd.ExecuteReader()
                Dim i As Integer = 0
                While (reader.Read())
                    ' When VarGlob.versionDemoGlob is True the loop stops once three rows have
                    ' been added, so at most three items per sub-category are listed.
                    If VarGlob.versionDemoGlob = True Then
                        If i >= 3 Then
                            Exit While
                        End If
                    End If
                    Dim imgNouvelleItem As Bitmap = Nothing
                    ' Stored picture bytes are decoded into a Bitmap through a MemoryStream;
                    ' otherwise the cell gets Nothing.
                    If Not reader("Image") Is Nothing Then
                        Dim stream As New MemoryStream(DirectCast(reader("Image"), Byte()))
                        imgNouvelleItem = New Bitmap(stream)
                    End If



                    ' Each optional column falls back to 0.0 or "" when the reader gives Nothing,
                    ' so the grid row always has twelve values.
                    Dim qteFourn As Double
                    If reader("FournitQte") Is Nothing Then
                        qteFourn = 0.0
                    Else
                        qteFourn = reader("FournitQte")
                    End If
                    Dim unitesFourn As String
                    If reader("FournitUnites") Is Nothing Then
                        unitesFourn = ""
                    Else
                        unitesFourn = reader("FournitUnites")
                    End If
                    Dim parUnite As String
                    If reader("FournitParUnite") Is Nothing Then
                        parUnite = ""
                    Else
                        parUnite = reader("FournitParUnite")
                    End If
                    Dim codeMDArt As String
                    If reader("Code") Is Nothing Then
                        codeMDArt = ""
                    Else
                        codeMDArt = reader("Code")
                    End If
                    ' Row layout: number, full number, name, modification date parsed by
                    ' convertToDateTime, Commun as Boolean, picture, notes, order, supplied
                    ' quantity, supplied units, per-unit text, code.
                    listeCompleteRows.Add(False, New Object() {reader("NoItem"), prefixeNumero + Convert.ToString(reader("NoItem")), reader("NomItem"), convertToDateTime(reader("DateModif")), Convert.ToBoolean(reader("Commun")), imgNouvelleItem, reader("Notes"), reader("Ordre"), qteFourn, unitesFourn, parUnite, codeMDArt})
                    i = i + 1
                End While
                reader.Close()
                reader.Dispose()
        End Select

        conn.Close()

        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Parses DateModif text written with ToShortDateString elsewhere in this class. A string whose
    ''' first "-" is at index 4 is read as year-month-day, anything else as month/day/year in
    ''' invariant culture, with one or two digits allowed for month and day. Any failure returns
    ''' today's date instead of raising; for Nothing, And evaluates both sides, so IndexOf throws
    ''' and the Catch returns today.
    ''' </summary>
    Public Function convertToDateTime(ByVal dateString As String) As Date
        Try
            If Not dateString Is Nothing And dateString.IndexOf("-") = 4 Then
                Return DateTime.ParseExact(dateString, "yyyy-M-d", CultureInfo.InvariantCulture)
            Else
                Return DateTime.ParseExact(dateString, "M/d/yyyy", CultureInfo.InvariantCulture)
            End If
        Catch ex As Exception
            Return Date.Now.Date
        End Try
    End Function

    Public Sub ajouteItemComplet(ByVal typeDonnees As String, ByVal numero As String, ByVal ordre As Integer, ByVal noParent As String, ByVal noGrandParent As String)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()

        Select Case typeDonnees
            Case "Categories"
                dbcmd.CommandText = "INSERT INTO Categories(NoCategorie, NomCategorie, Ordre) VALUES (" + numero + ", 'Nouvelle catégorie', " + ordre.ToString + ")"
                dbcmd.ExecuteNonQuery()
            Case "SousCategories"
                dbcmd.CommandText = "INSERT INTO SousCategories(NoCategorie, NoSousCategorie, NomSousCategorie, Ordre) VALUES (" + noParent + ", " + numero + ", 'Nouvelle sous-catégorie', " + ordre.ToString + ")"
                dbcmd.ExecuteNonQuery()
            Case "Items"
                ' NoComplet and the cost lines' NoItem are both built as
                ' grandparent.parent.number, e.g. "4.2.7", the key every other method joins on;
                ' the three statements go in one command text run by a single ExecuteNonQuery.
                dbcmd.CommandText = "INSERT INTO Items(NoCategorie, NoSousCategorie, NoItem, NoComplet, DateModif, Commun, NomItem, Notes, Ordre) VALUES (" + noGrandParent + ", " + noParent + ", " + numero + ", '" + noGrandParent + "." + noParent + "." + numero + "', '" + DateTime.Now.ToShortDateString + "', 0, 'Nouvel item', '', " + ordre.ToString + "); INSERT INTO CoutsItems(NoItem, NoLigne, TypeActivite, TypeCout, Unites, CoutUnitaire) VALUES ('" + noGrandParent + "." + noParent + "." + numero + "', 0, 'Remplacer', 'Matériel', 'P.C.', 0); INSERT INTO CoutsItems(NoItem, NoLigne, TypeActivite, TypeCout, Unites, CoutUnitaire) VALUES ('" + noGrandParent + "." + noParent + "." + numero + "', 1, 'Remplacer', 'Main d''oeuvre', 'P.C.', 0)"
                dbcmd.ExecuteNonQuery()
        End Select

        conn.Close()

        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes one node: numero is its own number, noParent its category (for sub-categories) or
    ''' sub-category (for items), and noGrandParent the category for items. Deleting a category
    ''' removes only its Categories row.
    ''' </summary>
    Public Sub supprItemComplet(ByVal numero As String, ByVal typeDonnees As String, ByVal noParent As String, ByVal noGrandParent As String)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()

        Select Case typeDonnees
            Case "Categories"
                dbcmd.CommandText = "DELETE FROM Categories WHERE noCategorie = " + numero
                dbcmd.ExecuteNonQuery()

            Case "SousCategories"
                dbcmd.CommandText = "DELETE FROM SousCategories WHERE noSousCategorie = " + numero + " And noCategorie = " + noParent
                dbcmd.ExecuteNonQuery()
                ' Its items and their lines go too: the next sub-category added takes its number again.
                dbcmd.CommandText = "DELETE FROM CoutsItems WHERE NoItem LIKE @prefixe; DELETE FROM TempsItems WHERE NoItem LIKE @prefixe; DELETE FROM Items WHERE NoComplet LIKE @prefixe"
                ' The pattern "4.2.%" matches every full number under category 4, sub-category 2,
                ' but not "4.20.1", because the dot follows the sub-category number.
                dbcmd.Parameters.Add("@prefixe", noParent + "." + numero + ".%")
                dbcmd.ExecuteNonQuery()

            Case "Items"
                dbcmd.CommandText = "DELETE FROM Items WHERE noItem = " + numero + " And noSousCategorie = " + noParent + " And noCategorie = " + noGrandParent
                dbcmd.ExecuteNonQuery()
                ' Its cost and time lines go too: the next item added takes its number again.
                dbcmd.CommandText = "DELETE FROM CoutsItems WHERE NoItem = @noComplet; DELETE FROM TempsItems WHERE NoItem = @noComplet"
                ' Full number assembled from the same three parts, in the same order, as
                ' ajouteItemComplet used when the rows were written.
                dbcmd.Parameters.Add("@noComplet", noGrandParent + "." + noParent + "." + numero)
                dbcmd.ExecuteNonQuery()
        End Select

        conn.Close()

        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Moves a sub-category and its items to another category, giving it the next free sub-category
    ''' number there and renaming every item's NoComplet, cost lines, time row and picture owner to
    ''' match. Steps run in a fixed order: items first, then their child rows, then the
    ''' SousCategories row, because the child updates find the moved items by their new numbers.
    ''' </summary>
    Public Sub deplacerSousCateg(ByVal destNumCateg As String, ByVal sourceNumCateg As String, ByVal sourceNumScateg As String)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()

        ' Cherche un numéro de sous-catégorie disponible
        dbcmd.CommandText = "Select max(NoSousCategorie)+1 from SousCategories where NoCategorie = @destNumCateg"
        ' Parameters stay in the command's collection when CommandText changes, so this one and
        ' the ones added below serve every later statement; each name is added once.
        dbcmd.Parameters.Add("@destNumCateg", destNumCateg)
        Dim destNumScateg As String = dbcmd.ExecuteScalar
        ' When the scalar comes back as Nothing the moved sub-category takes number 1.
        If destNumScateg Is Nothing Then
            destNumScateg = "1"
        End If

        ' déplace la sous-categ et items
        dbcmd.CommandText = "update items set NoCategorie=@destNumCateg, NoSousCategorie=@destSCateg, NoComplet = @destNumCateg||'.'||@destSCateg||'.'||NoItem " + _
            "  where NoCategorie = @sourceNumCateg And NoSousCategorie= @sourceNumScateg"

        ' NoComplet is rebuilt in SQL from the new numbers: moving item 7 to category 9, new
        ' sub-category 3 gives "9.3.7".
        dbcmd.Parameters.Add("@sourceNumCateg", sourceNumCateg)
        dbcmd.Parameters.Add("@sourceNumScateg", sourceNumScateg)
        dbcmd.Parameters.Add("@destSCateg", destNumScateg)

        dbcmd.ExecuteNonQuery()
        ' After the move the items are found by their destination numbers; NoItem itself is
        ' unchanged, so each old full number can be rebuilt from the source numbers.
        dbcmd.CommandText = "select NoComplet, NoItem from items where NoCategorie = @destNumCateg And NoSousCategorie= @destSCateg"
        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()
        Dim destItemList As ArrayList = New ArrayList
        While reader.Read()
            destItemList.Add(New String() {reader("NoComplet"), reader("NoItem")})
        End While
        reader.Close()

        ' déplace les couts, etc items
        dbcmd.Parameters.Add("@destNoComplet", "0")
        ' Placeholder values; both parameters are overwritten for each item in the loop below
        ' before any statement uses them.
        dbcmd.Parameters.Add("@sourceNoComplet", "0")

        For Each oneItem In destItemList

            dbcmd.Parameters.Item("@destNoComplet").Value = oneItem(0)
            ' Old full number, e.g. source category "4", sub-category "2" and NoItem 7 give
            ' "4.2.7", the key under which costs, time and pictures are still stored.
            dbcmd.Parameters.Item("@sourceNoComplet").Value = sourceNumCateg + "." + sourceNumScateg + "." + oneItem(1)

            dbcmd.CommandText = "update coutsitems set NoItem = @destNoComplet where NoItem = @sourceNoComplet"
            dbcmd.ExecuteNonQuery()
            dbcmd.CommandText = "update tempsitems set NoItem = @destNoComplet where NoItem = @sourceNoComplet"
            dbcmd.ExecuteNonQuery()
            dbcmd.CommandText = "update images set idproprietaire = @destNoComplet where idproprietaire = @sourceNoComplet"
            dbcmd.ExecuteNonQuery()
        Next

        ' The sub-category row moves last; its Ordre is set to its new number.
        dbcmd.CommandText = "update SousCategories set NoCategorie=@destNumCateg, NoSousCategorie=@destSCateg, Ordre=@destSCateg " + _
            " where NoCategorie = @sourceNumCateg And NoSousCategorie= @sourceNumScateg"
        dbcmd.ExecuteNonQuery()

        conn.Close()

        reader.Dispose()
        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Renames a category or sub-category, doubling apostrophes so the name stays inside its SQL
    ''' literal. The "Items" case runs no statement.
    ''' </summary>
    Public Sub modifierItemComplet(ByVal numero As String, ByVal nom As String, ByVal typeDonnees As String, ByVal noParent As String, ByVal noGrandParent As String)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()

        Select Case typeDonnees
            Case "Categories"
                dbcmd.CommandText = "UPDATE Categories SET nomCategorie = '" + nom.Replace("'", "''") + "' WHERE noCategorie = " + numero
                dbcmd.ExecuteNonQuery()
            Case "SousCategories"
                dbcmd.CommandText = "UPDATE SousCategories SET nomSousCategorie = '" + nom.Replace("'", "''") + "' WHERE noSousCategorie = " + numero + " And noCategorie = " + noParent
                dbcmd.ExecuteNonQuery()
            Case "Items"

        End Select

        conn.Close()

        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Saves an edited item grid row: name, Commun, notes, code and today's date in one UPDATE,
    ''' then the picture in a second one. The item is located by noParent as sub-category,
    ''' noGrandParent as category and the row's NumeroSansPrefixe cell as item number.
    ''' </summary>
    Public Sub modifierPropItem(ByRef rangee As UltraGridRow, ByVal noParent As String, ByVal noGrandParent As String)
        Dim commun As String
        ' Commun is spliced into the SQL text as 1 or 0.
        If rangee.Cells("Commun").Value = True Then
            commun = 1
        Else
            commun = 0
        End If

        ' note: il faut échapper les apostrophes avec des apostrophes doubles!!!
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()

        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "UPDATE Items SET NomItem = '" + CStr(rangee.Cells("Nom").Value).Replace("'", "''") + "', Commun = " + commun + _
            ", DateModif = '" + DateTime.Now.ToShortDateString + _
            "', Notes = '" + CStr(rangee.Cells("Notes").Value).Replace("'", "''") + _
            "', Code = '" + CStr(rangee.Cells("Code").Value).Replace("'", "''") + _
            "' WHERE noSousCategorie = " + noParent + _
            " And noCategorie = " + noGrandParent + _
            " And noItem = " + CStr(rangee.Cells("NumeroSansPrefixe").Value)
        dbcmd.ExecuteNonQuery()

        ' A DBNull picture cell sets the Image column to NULL; otherwise the Bitmap is re-encoded
        ' as JPEG and bound as a binary parameter rather than written into the SQL text.
        If Not rangee.Cells("Image").Value Is System.DBNull.Value Then
            Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream
            DirectCast(rangee.Cells("Image").Value, System.Drawing.Bitmap).Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)

            stream.Position = 0
            Dim photoContenu(stream.Length) As Byte
            stream.Read(photoContenu, 0, stream.Length)

            dbcmd.Dispose()

            dbcmd = conn.CreateCommand()
            dbcmd.CommandText = "UPDATE Items SET Image = @Image " + _
            " WHERE noSousCategorie = " + noParent + _
            " And noCategorie = " + noGrandParent + _
            " And noItem = " + CStr(rangee.Cells("NumeroSansPrefixe").Value)

            dbcmd.Parameters.Clear()
            Dim paramImage As SqliteParameter = New SqliteParameter("@Image", DbType.Binary)
            paramImage.Value = photoContenu
            dbcmd.Parameters.Add(paramImage)

            dbcmd.ExecuteNonQuery()
        Else
            dbcmd.Dispose()
            dbcmd = conn.CreateCommand()
            dbcmd.CommandText = "UPDATE Items SET Image = NULL " + _
            " WHERE noSousCategorie = " + noParent + _
            " And noCategorie = " + noGrandParent + _
            " And noItem = " + CStr(rangee.Cells("NumeroSansPrefixe").Value)

            dbcmd.ExecuteNonQuery()
        End If

        conn.Close()
        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Stores an item's hours per unit and their units by full number: an UPDATE first and, when it
    ''' touched no row, an INSERT, so the TempsItems row is created on the first save.
    ''' </summary>
    Public Sub modifierTempsItem(ByVal noItem As String, ByVal typeActivite As String, ByVal TempsReqVal As Double, ByVal unitesMesure As String)

        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()

        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "UPDATE TempsItems SET TempsHeure = " + TempsReqVal.ToString(formatBD) + ", Unites = '" + unitesMesure.Replace("'", "''") + "' WHERE NoItem = '" + noItem + "'"

        ' ExecuteNonQuery returns the number of rows changed; 0 means the item has no time row
        ' yet.
        If dbcmd.ExecuteNonQuery() = 0 Then
            dbcmd.Dispose()
            dbcmd = conn.CreateCommand()
            dbcmd.CommandText = "INSERT INTO TempsItems(NoItem, TempsHeure, Unites) VALUES ('" + noItem + "', " + TempsReqVal.ToString(formatBD) + ", '" + unitesMesure.Replace("'", "''") + "')"
            dbcmd.ExecuteNonQuery()
        End If
        conn.Close()

        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Same update-then-insert pattern for one cost line, identified by item full number and the
    ''' grid row's NoLigne cell; the unit cost goes through formatBD so it is a valid SQL number.
    ''' </summary>
    Public Sub modifierCoutsItem(ByVal noItem As String, ByVal typeActivite As String, ByVal rangee As UltraGridRow)
        ' note: barrer les apostrophes!
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()

        Dim dbcmd As SqliteCommand = conn.CreateCommand()

        dbcmd.CommandText = "UPDATE CoutsItems SET CoutUnitaire = " + Convert.ToString(rangee.Cells("Coût unitaire").Value, formatBD) + ", Unites = '" + Convert.ToString(rangee.Cells("Unités").Value).Replace("'", "''") + "', TypeCout = '" + Convert.ToString(rangee.Cells("Type").Value).Replace("'", "''") + "', TypeActivite = '" + typeActivite.Replace("'", "''") + "' WHERE NoItem = '" + noItem + "' And NoLigne = " + Convert.ToString(rangee.Cells("NoLigne").Value)

        ' si aucune rangée n'a été modifiée, on doit probablement en créer une nouvelle.
        If dbcmd.ExecuteNonQuery() = 0 Then
            dbcmd.Dispose()
            dbcmd = conn.CreateCommand()
            dbcmd.CommandText = "INSERT INTO CoutsItems (NoLigne, CoutUnitaire, NoItem, TypeActivite, TypeCout, Unites) VALUES (" + Convert.ToString(rangee.Cells("NoLigne").Value) + ", " + Convert.ToString(rangee.Cells("Coût unitaire").Value, formatBD) + ", '" + noItem + "', '" + typeActivite.Replace("'", "''") + "', '" + Convert.ToString(rangee.Cells("Type").Value).Replace("'", "''") + "', '" + Convert.ToString(rangee.Cells("Unités").Value).Replace("'", "''") + "')"
            dbcmd.ExecuteNonQuery()
        End If
        conn.Close()

        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Loads an item's cost lines ordered by NoLigne into the grid. typeActivite receives the
    ''' TypeActivite of the last row read and keeps its old value when the item has no lines.
    ''' </summary>
    Public Sub getCoutsItem(ByVal noItem As String, ByRef typeActivite As String, ByRef tableauCouts As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        tableauCouts.Rows.Clear()
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "SELECT * FROM CoutsItems WHERE NoItem = '" + noItem + "' ORDER BY NoLigne"
        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()
        Dim quantiteAuto As String

        While (reader.Read())
            typeActivite = reader("TypeActivite")
            ' Lines in "Unité(s)" or "Alloc." get the fixed quantity text "1,00"; any other unit
            ' gets "Graph.".
            If reader("Unites") = "Unité(s)" Or reader("Unites") = "Alloc." Then
                quantiteAuto = "1,00"
            Else
                quantiteAuto = "Graph."
            End If
            tableauCouts.Rows.Add(False, New Object() {reader("NoLigne"), reader("TypeCout"), quantiteAuto, reader("Unites"), reader("CoutUnitaire")})
        End While
        reader.Close()
        conn.Close()

        reader.Dispose()
        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Collects an item's cost lines as StructCouts and its time row for calculation. "Alloc." or
    ''' "Unité(s)" lines get quantity 1 with quantiteAuto False; any other unit gets 0 with
    ''' quantiteAuto True, and totalCout = quantite × coutUnitaire, so a 25.0 allocation line totals
    ''' 25.0 while a "P.C." line totals 0.
    ''' </summary>
    Public Sub getCoutsTempsItem(ByVal noItem As String, ByRef datacoutslist As ArrayList, ByRef tempsquantiteauto As Boolean, ByRef tempsquantite As Double, ByRef tempsunites As String, ByRef tempsnbheuresparuni As Double, ByRef tempsnbheures As Double)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "SELECT * FROM CoutsItems WHERE NoItem = '" + noItem + "'"
        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()

        datacoutslist.Clear()
        While (reader.Read())
            Dim dataCoutItem As StructCouts = New StructCouts
            dataCoutItem.noLigne = reader("NoLigne")
            dataCoutItem.typeCout = reader("TypeCout")
            dataCoutItem.unites = reader("Unites")
            dataCoutItem.coutUnitaire = reader("CoutUnitaire")

            If dataCoutItem.unites = "Alloc." Or dataCoutItem.unites = "Unité(s)" Then
                dataCoutItem.quantite = 1.0
                dataCoutItem.quantiteAuto = False
                ' The time flags set inside the loop are overwritten after it from the first cost
                ' line, so only that line decides them.
                tempsquantiteauto = False
                tempsquantite = 1.0
            Else
                dataCoutItem.quantite = 0.0
                dataCoutItem.quantiteAuto = True
                tempsquantiteauto = True
                tempsquantite = 0.0
            End If
            dataCoutItem.totalCout = dataCoutItem.quantite * dataCoutItem.coutUnitaire

            datacoutslist.Add(dataCoutItem)
        End While
        reader.Close()
        reader.Dispose()

        dbcmd.CommandText = "SELECT * FROM TempsItems WHERE NoItem = '" + noItem + "'"
        reader = dbcmd.ExecuteReader()

        ' Only the first TempsItems row is used; an item without one gets 0 hours and "" units.
        If reader.Read() Then
            tempsnbheuresparuni = reader("TempsHeure")
            tempsunites = reader("Unites")
        Else
            tempsnbheuresparuni = 0
            tempsunites = ""
        End If
        reader.Close()

        conn.Close()

        reader.Dispose()
        dbcmd.Dispose()
        conn.Dispose()

        ' ajoute les 2 premières lignes s'il n'y a aucuns coûts (normalement ajoutés lors de la création de l'item)
        If datacoutslist.Count = 0 Then
            ' These defaults mirror the two lines ajouteItemComplet inserts, and they make sure
            ' datacoutslist has an element when index 0 is read below.
            Dim dataCoutItem As StructCouts = New StructCouts
            dataCoutItem.noLigne = 0
            dataCoutItem.quantite = 0.0
            dataCoutItem.unites = "P.C."
            dataCoutItem.quantiteAuto = True
            dataCoutItem.totalCout = 0.0
            dataCoutItem.typeCout = "Matériel"
            dataCoutItem.coutUnitaire = 0.0
            datacoutslist.Add(dataCoutItem)

            dataCoutItem = New StructCouts
            dataCoutItem.noLigne = 1
            dataCoutItem.quantite = 0.0
            dataCoutItem.unites = "P.C."
            dataCoutItem.quantiteAuto = True
            dataCoutItem.totalCout = 0.0
            dataCoutItem.typeCout = "Main d'oeuvre"
            dataCoutItem.coutUnitaire = 0.0
            datacoutslist.Add(dataCoutItem)
        End If

        ' Time quantity follows the first cost line's units: first line "Alloc." with TempsHeure
        ' 2.5 gives tempsquantite 1.0 and tempsnbheures 2.5; first line "P.C." gives 0 and 0.
        Dim dataCoutRow1 As StructCouts = datacoutslist(0)
        If dataCoutRow1.unites = "Alloc." Or dataCoutRow1.unites = "Unité(s)" Then
            tempsquantiteauto = False
            tempsquantite = 1.0
        Else
            tempsquantiteauto = True
            tempsquantite = 0.0
        End If

        tempsnbheures = tempsquantite * tempsnbheuresparuni

    End Sub

    ''' <summary>
    ''' Removes one cost line only when number, item and activity type all match, so a line stored
    ''' under another TypeActivite is left in place.
    ''' </summary>
    Public Sub supprCoutItem(ByVal noItem As String, ByVal typeActivite As String, ByVal noLigne As Integer)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand

        dbcmd = conn.CreateCommand()

        dbcmd.CommandText = "DELETE FROM CoutsItems WHERE NoLigne = " + noLigne.ToString + " And NoItem = '" + noItem + "' And TypeActivite = '" + typeActivite.Replace("'", "''") + "'"
        dbcmd.ExecuteNonQuery()

        conn.Close()

        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Reads hours per unit and units from the item's first TempsItems row by full number; a
    ''' missing row or Nothing values give 0.0 and "".
    ''' </summary>
    Public Sub getTempsItem(ByVal noItem As String, ByVal typeActivite As String, ByRef heuresParUnite As Double, ByRef unitesPourHeures As String)
        Dim conn As New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "SELECT TempsHeure, Unites FROM TempsItems WHERE NoItem = '" + noItem + "'"
        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()

        If reader.Read() Then
            If reader("TempsHeure") Is Nothing Then
                heuresParUnite = 0.0
            Else
                heuresParUnite = reader("TempsHeure")
            End If
            If reader("Unites") Is Nothing Then
                unitesPourHeures = ""
            Else
                unitesPourHeures = reader("Unites")
            End If
        Else
            heuresParUnite = 0.0
            unitesPourHeures = ""
        End If
        reader.Close()
        conn.Close()

        reader.Dispose()
        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Fills a two-column source, name then number, with every category in the order SQLite returns
    ''' them.
    ''' </summary>
    Public Sub getCategories(ByRef dataCategories As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        Dim conn As New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "SELECT NomCategorie, NoCategorie FROM Categories"
        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()

        dataCategories.Rows.Clear()
        While reader.Read()
            dataCategories.Rows.Add(False, New Object() {reader("NomCategorie"), reader("NoCategorie")})
        End While
        reader.Close()
        conn.Close()

        reader.Dispose()
        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Loads every picture owned by the given full number; the small and large JPEG bytes of each
    ''' row are decoded into Bitmaps and added with the description.
    ''' </summary>
    Public Sub getImages(ByVal idProprietaireImages As String, ByRef listeImages As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "SELECT * FROM Images WHERE IDProprietaire = '" + idProprietaireImages + "'"
        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()

        listeImages.Rows.Clear()
        While reader.Read()
            Dim stream As New MemoryStream(DirectCast(reader("ImageSmall"), Byte()))
            Dim stream2 As New MemoryStream(DirectCast(reader("ImageBig"), Byte()))
            Dim imgSmall As New Bitmap(stream)
            Dim imgBig As New Bitmap(stream2)
            listeImages.Rows.Add(New Object() {imgSmall, imgBig, reader("Description")})
        End While

        reader.Close()
        conn.Close()

        reader.Dispose()
        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Replaces an item's picture set with the grid contents: every Images row of the owner is
    ''' deleted, then each grid row's two bitmaps are re-encoded as JPEG and inserted, so an empty
    ''' grid leaves the owner with no pictures.
    ''' </summary>
    Public Sub modifierImages(ByVal idProprietaireImages As String, ByRef listeImages As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        Dim conn As New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "DELETE FROM Images WHERE IDProprietaire = '" + idProprietaireImages + "'"
        dbcmd.ExecuteNonQuery()
        Dim i As Integer

        For i = 0 To listeImages.Rows.Count - 1
            Dim stream As New MemoryStream
            DirectCast(listeImages.Rows(i).GetCellValue("ImageSmall"), System.Drawing.Bitmap).Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
            stream.Position = 0
            Dim photoContenuSmall(stream.Length) As Byte
            stream.Read(photoContenuSmall, 0, stream.Length)

            Dim stream2 As New MemoryStream
            DirectCast(listeImages.Rows(i).GetCellValue("ImageBig"), System.Drawing.Bitmap).Save(stream2, System.Drawing.Imaging.ImageFormat.Jpeg)
            stream2.Position = 0
            Dim photoContenuBig(stream2.Length) As Byte
            stream2.Read(photoContenuBig, 0, stream2.Length)

            ' A fresh command per row keeps the parameter list of one insert from carrying into
            ' the next.
            dbcmd.Dispose()
            dbcmd = conn.CreateCommand()

            dbcmd.CommandText = "INSERT INTO Images(IDProprietaire,  Description, ImageSmall, ImageBig) VALUES (@IDProprietaire, @Description, @ImageSmall, @ImageBig)"

            dbcmd.Parameters.Clear()
            Dim paramIDProprietaire As SqliteParameter = New SqliteParameter("@IDProprietaire", DbType.String)
            paramIDProprietaire.Value = idProprietaireImages
            dbcmd.Parameters.Add(paramIDProprietaire)
            Dim paramDescription As SqliteParameter = New SqliteParameter("@Description", DbType.String)
            paramDescription.Value = listeImages.Rows(i).GetCellValue("Description")
            dbcmd.Parameters.Add(paramDescription)

            Dim paramImageSmall As SqliteParameter = New SqliteParameter("@ImageSmall", DbType.Binary)
            paramImageSmall.Value = photoContenuSmall
            dbcmd.Parameters.Add(paramImageSmall)

            Dim paramImageBig As SqliteParameter = New SqliteParameter("@ImageBig", DbType.Binary)
            paramImageBig.Value = photoContenuBig
            dbcmd.Parameters.Add(paramImageBig)

            dbcmd.ExecuteNonQuery()
        Next

        conn.Close()

        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Sets Ordre on one node; numeroParent and numeroGrandParent play the same roles as noParent
    ''' and noGrandParent in supprItemComplet.
    ''' </summary>
    Public Sub modifierOrdreItem(ByVal type As String, ByVal numero As String, ByVal numeroParent As String, ByVal numeroGrandParent As String, ByVal ordre As Integer)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()

        Select Case type
            Case "Categories"
                dbcmd = conn.CreateCommand()
                dbcmd.CommandText = "UPDATE Categories SET Ordre = " + ordre.ToString + " WHERE NoCategorie = " + numero
                dbcmd.ExecuteNonQuery()
            Case "SousCategories"
                dbcmd = conn.CreateCommand()
                dbcmd.CommandText = "UPDATE SousCategories SET Ordre = " + ordre.ToString + " WHERE NoSousCategorie = " + numero + " AND NoCategorie = " + numeroParent
                dbcmd.ExecuteNonQuery()
            Case "Items"
                dbcmd = conn.CreateCommand()
                dbcmd.CommandText = "UPDATE Items SET Ordre = " + ordre.ToString + " WHERE NoItem = " + numero + " AND NoSousCategorie = " + numeroParent + " AND NoCategorie = " + numeroGrandParent
                dbcmd.ExecuteNonQuery()
        End Select

        conn.Close()

        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Sets supplied quantity and units on the item whose NoComplet equals NoItem, so the argument
    ''' is a full number such as "4.2.7".
    ''' </summary>
    Public Sub fournitItem(ByVal NoItem As String, ByVal fournitQte As Double, ByVal fournitUnites As String)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "UPDATE Items SET FournitQte = " + fournitQte.ToString(formatBD) + _
                            ", FournitUnites = '" + fournitUnites.Replace("'", "''") + _
                            "' WHERE NoComplet = '" + NoItem + "'"

        dbcmd.ExecuteNonQuery()
        conn.Close()


        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Applies the activity type to every cost line of the item, keeping all its lines on one type.
    ''' </summary>
    Public Sub setTypeActivite(ByVal noItemComplet As String, ByVal nouveauType As String)

        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "UPDATE CoutsItems SET TypeActivite = '" + nouveauType.Replace("'", "''") + "' WHERE NoItem = '" + noItemComplet + "'"

        dbcmd.ExecuteNonQuery()
        conn.Close()


        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Finds the category and sub-category numbers of the first item with the given Code. On no
    ''' match only noCategOut changes, to "-1", which callers can test; noSousCategOut keeps
    ''' whatever value it had.
    ''' </summary>
    Public Sub getItemFromCode(ByRef noCategOut As String, ByRef noSousCategOut As String, ByVal code As String)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "SELECT NoCategorie, NoSousCategorie FROM Items WHERE Code = '" + code.Replace("'", "''") + "'"
        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()

        If reader.Read Then
            noCategOut = reader("NoCategorie")
            noSousCategOut = reader("NoSousCategorie")
        Else
            noCategOut = "-1"
        End If

        reader.Close()
        conn.Close()

        reader.Dispose()
        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Lists, as one-column rows, the sub-category names of category number 32 when porteOuFen is
    ''' "Porte" and of 33 for any other value.
    ''' </summary>
    Public Sub getMateriauPorteFen(ByVal porteOuFen As String, ByRef materiauData As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        materiauData.Rows.Clear()
        Dim noCategorie As String
        If porteOuFen = "Porte" Then
            noCategorie = "32"
        Else
            noCategorie = "33"
        End If

        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "SELECT NomSousCategorie FROM SousCategories WHERE NoCategorie = " + noCategorie
        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()

        While reader.Read()
            materiauData.Rows.Add(New Object() {reader("NomSousCategorie")})
        End While

        reader.Close()
        conn.Close()

        reader.Dispose()
        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Builds accessory activity rows for a door or window material. The query joins each item to
    ''' its cost lines within the category chosen as in getMateriauPorteFen and the sub-category
    ''' named by materiauval, keeping items whose name starts with "Foulage" when foulagebool is
    ''' True and the others when it is False. Consecutive rows with the same item name and activity
    ''' type are merged into one output row holding the material and labour units and costs seen for
    ''' them.
    ''' </summary>
    Public Sub getActivitesAccessoires(ByVal porteOuFen As String, ByVal materiau As String, ByVal foulage As String, ByRef activitesAccessoires As Infragistics.Win.UltraWinDataSource.UltraDataSource, ByVal foulagebool As Boolean)
        Dim newNomItem As String
        Dim newTypeActiv As String
        Dim ancienNomItem As String
        Dim ancienTypeActiv As String
        Dim outDemiCommunMateriel As String
        Dim outDemiCommunCoutMat As Double
        Dim outDemiCommunUniteLabor As String
        Dim outDemiCommunCoutLabor As Double

        Dim materiauval As String
        ' foulagebool chooses which text names the sub-category, foulage or materiau.
        If foulagebool Then
            materiauval = foulage
        Else
            materiauval = materiau
        End If

        Dim noCategorie As String
        If porteOuFen = "Porte" Then
            noCategorie = "32"
        Else
            noCategorie = "33"
        End If

        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "Select i.NomItem, i.NoCategorie, i.noSousCategorie, c.TypeActivite, c.TypeCout, c.Unites, c.CoutUnitaire " + _
            "FROM Items i INNER JOIN CoutsItems c ON i.NoComplet = c.NoItem " + _
            "INNER JOIN SousCategories s ON s.NoSousCategorie = i.NoSousCategorie AND " + _
            "s.NoCategorie = i.NoCategorie WHERE i.NoCategorie = " + noCategorie + " AND s.NomSousCategorie = '" + (materiauval & "").Replace("'", "''") + "'"

        ' LIKE 'Foulage%' matches names beginning with that word, so foulage items and the other
        ' accessories never share a result.
        If foulagebool Then
            dbcmd.CommandText += " AND i.NomItem LIKE 'Foulage%'"
        Else
            dbcmd.CommandText += " AND i.NomItem NOT LIKE 'Foulage%'"
        End If

        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()

        Dim materielNoDemicommun As Boolean = False
        ' The first row primes the previous name and type so the loop can detect a change, and
        ' materielNoDemicommun records that at least one row came back.
        If reader.Read Then
            materielNoDemicommun = True

            newNomItem = reader("NomItem")
            newTypeActiv = reader("TypeActivite")
            ancienNomItem = newNomItem
            ancienTypeActiv = newTypeActiv

            If reader("TypeCout") = "Matériel" Then
                outDemiCommunMateriel = reader("Unites")
                outDemiCommunCoutMat = reader("CoutUnitaire")
            ElseIf reader("TypeCout") = "Main d'oeuvre" Then
                outDemiCommunUniteLabor = reader("Unites")
                outDemiCommunCoutLabor = reader("CoutUnitaire")
            End If
        End If

        While reader.Read
            newNomItem = reader("NomItem")
            newTypeActiv = reader("TypeActivite")

            ' A change of name or activity closes the previous group: its row is added with the
            ' units and costs collected so far, before this row's own costs are read.
            If newNomItem <> ancienNomItem Or newTypeActiv <> ancienTypeActiv Then
                ' Row layout: selected flag True, activity type, item name, 0, material units,
                ' material unit cost, 0, labour units, labour unit cost.
                activitesAccessoires.Rows.Add(New Object() {True, ancienTypeActiv, ancienNomItem, 0, outDemiCommunMateriel, outDemiCommunCoutMat, 0, outDemiCommunUniteLabor, outDemiCommunCoutLabor})
            End If

            If reader("TypeCout") = "Matériel" Then
                outDemiCommunMateriel = reader("Unites")
                outDemiCommunCoutMat = reader("CoutUnitaire")
            ElseIf reader("TypeCout") = "Main d'oeuvre" Then
                outDemiCommunUniteLabor = reader("Unites")
                outDemiCommunCoutLabor = reader("CoutUnitaire")
            End If

            ancienNomItem = newNomItem
            ancienTypeActiv = newTypeActiv
        End While

        reader.Close()

        ' The last group is followed by no change in the loop, so it is added here.
        If materielNoDemicommun Then
            activitesAccessoires.Rows.Add(New Object() {True, newTypeActiv, newNomItem, 0, outDemiCommunMateriel, outDemiCommunCoutMat, 0, outDemiCommunUniteLabor, outDemiCommunCoutLabor})
        Else
            ' No rows for this material: the 'Chêne sélect' sub-category of the same category
            ' supplies the item list instead, with names rewritten for the requested material and
            ' costs zeroed.
            dbcmd.Dispose()
            dbcmd = conn.CreateCommand()
            dbcmd.CommandText = "Select i.NomItem, i.NoCategorie, i.noSousCategorie, c.TypeActivite, c.TypeCout, c.Unites, c.CoutUnitaire " + _
                "FROM Items i INNER JOIN CoutsItems c ON i.NoComplet = c.NoItem " + _
                "INNER JOIN SousCategories s ON s.NoSousCategorie = i.NoSousCategorie AND " + _
                "s.NoCategorie = i.NoCategorie WHERE i.NoCategorie = " + noCategorie + " AND s.NomSousCategorie = 'Chêne sélect'"

            If foulagebool Then
                dbcmd.CommandText += " AND i.NomItem LIKE 'Foulage%'"
            Else
                dbcmd.CommandText += " AND i.NomItem NOT LIKE 'Foulage%'"
            End If

            reader.Dispose()
            reader = dbcmd.ExecuteReader()

            If reader.Read Then
                materielNoDemicommun = True
                newNomItem = reader("NomItem")
                newTypeActiv = reader("TypeActivite")
                ancienNomItem = newNomItem
                ancienTypeActiv = newTypeActiv
            End If

            While reader.Read
                newNomItem = reader("NomItem")
                newTypeActiv = reader("TypeActivite")

                If newNomItem <> ancienNomItem Or newTypeActiv <> ancienTypeActiv Then
                    ' Only the lowercase text "chêne sélect" is replaced, e.g. "Poignée chêne
                    ' sélect" with materiauval "Érable" becomes "Poignée Érable"; units are "P.L."
                    ' and both costs 0.
                    activitesAccessoires.Rows.Add(New Object() {True, ancienTypeActiv, ancienNomItem.Replace("chêne sélect", materiauval), 0, "P.L.", 0, 0, "P.L.", 0})
                End If

                ancienNomItem = newNomItem
                ancienTypeActiv = newTypeActiv
            End While

            If materielNoDemicommun Then
                activitesAccessoires.Rows.Add(New Object() {True, ancienTypeActiv, ancienNomItem.Replace("chêne sélect", materiauval), 0, "P.L.", 0, 0, "P.L.", 0})
            End If
        End If

        ' The first path closed its reader after its loop; only the fallback path's reader is
        ' still open here.
        If Not reader.IsClosed Then
            reader.Close()
        End If

        conn.Close()

        reader.Dispose()
        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Looks up an item by Code and returns True with its full number, name, activity type,
    ''' category and sub-category names and supplied quantity and units, taken from the first joined
    ''' row. The inner joins mean an item without a cost line, or whose category or sub-category row
    ''' is absent, is not found. An empty code returns False at once, and on no match the outputs
    ''' keep their old values.
    ''' </summary>
    Public Function getItemCompletFromCode(ByVal EntreeCodeText As String, ByRef noItemOut As String, ByRef nomItemOut As String, ByRef typeActiviteOut As String, ByRef nomCategOut As String, ByRef nomSousCategOut As String, ByRef fournitQteOut As Double, ByRef fournitUnitesOut As String) As Boolean
        If EntreeCodeText = "" Then
            Return False
        Else
            Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
            conn.Open()
            Dim trouve As Boolean
            Dim dbcmd As SqliteCommand = conn.CreateCommand()
            dbcmd.CommandText = "SELECT i.NoComplet, i.NomItem, i.FournitQte, i.FournitUnites, c.TypeActivite, ca.NomCategorie, s.NomSousCategorie " +
                                "FROM Items i INNER JOIN CoutsItems c ON i.NoComplet = c.NoItem " +
                                "INNER JOIN Categories ca ON ca.NoCategorie = i.NoCategorie " +
                                "INNER JOIN SousCategories s ON s.NoSousCategorie = i.NoSousCategorie AND s.NoCategorie = i.NoCategorie WHERE i.Code = '" + EntreeCodeText.Replace("'", "''") + "'"
            Dim reader As SqliteDataReader = dbcmd.ExecuteReader()

            If reader.Read Then
                noItemOut = reader("NoComplet")
                nomItemOut = reader("NomItem")
                typeActiviteOut = reader("TypeActivite")
                nomCategOut = reader("NomCategorie")
                nomSousCategOut = reader("NomSousCategorie")
                fournitQteOut = reader("FournitQte")
                fournitUnitesOut = reader("FournitUnites")
                trouve = True
            Else
                trouve = False
            End If

            reader.Close()
            conn.Close()

            reader.Dispose()
            dbcmd.Dispose()
            conn.Dispose()
            Return trouve
        End If
    End Function

    ''' <summary>
    ''' Loads a sub-category's depreciation rows as (Age, Pourcentage), ordered by age.
    ''' </summary>
    Public Sub getTableDepreciation(ByVal numeroSousCategorie As String, ByRef DataDepreciation As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "SELECT NoSousCategorie, Age, Pourcentage FROM Depreciation WHERE NoSousCategorie = '" + numeroSousCategorie + "' ORDER BY Age ASC"
        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()

        DataDepreciation.Rows.Clear()

        While reader.Read
            DataDepreciation.Rows.Add(New Object() {reader("Age"), reader("Pourcentage")})
        End While

        ' crée l'ensemble par défaut s'il n'existe pas
        If DataDepreciation.Rows.Count = 0 Then
            ' The default pair, age 0 at "0 %" and age 50 at "100 %", exists only in the grid
            ' until setTableDepreciation saves it.
            DataDepreciation.Rows.Add(New Object() {0, "0 %"})
            DataDepreciation.Rows.Add(New Object() {50, "100 %"})
        End If

        reader.Close()
        conn.Close()

        reader.Dispose()
        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Rewrites a sub-category's table: one command text holds the DELETE followed by one INSERT
    ''' per grid row and runs as a single ExecuteNonQuery, so an empty grid only deletes.
    ''' </summary>
    Public Sub setTableDepreciation(ByVal numeroSousCategorie As String, ByRef DataDepreciation As Infragistics.Win.UltraWinDataSource.UltraDataSource)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText = "DELETE FROM Depreciation WHERE NoSousCategorie = '" + numeroSousCategorie + "'; "
        For Each ligne As Infragistics.Win.UltraWinDataSource.UltraDataRow In DataDepreciation.Rows
            ' Age goes through CInt, which rounds to nearest even on halves: 12.6 is stored as 13
            ' and 12.5 as 12.
            dbcmd.CommandText += "INSERT INTO Depreciation(NoSousCategorie, Age, Pourcentage) VALUES('" + numeroSousCategorie + "', " + CInt(ligne.GetCellValue("Age")).ToString + ", '" + Convert.ToString(ligne.GetCellValue("Pourcentage")).Replace("'", "''") + "'); "
        Next
        dbcmd.ExecuteNonQuery()

        conn.Close()

        dbcmd.Dispose()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Multiplies every cost line's unit cost by 1 + nouveauTaux and returns the number of rows
    ''' changed: 0.05 multiplies by 1.05, -0.1 by 0.9.
    ''' </summary>
    Public Function changeCoutUniPourcentBD(ByVal nouveauTaux As Double) As Integer
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()
        dbcmd.CommandText += "UPDATE CoutsItems SET CoutUnitaire = CoutUnitaire * " + (1.0 + nouveauTaux).ToString(formatBD) + ";"
        Dim linesChanged As Integer = dbcmd.ExecuteNonQuery

        conn.Close()

        conn.Dispose()
        Return linesChanged
    End Function

    ''' <summary>
    ''' Sets labour unit costs from an hourly rate for whatever is checked in the three-level tree
    ''' itemsData, and returns the number of cost lines written.
    ''' </summary>
    Public Function changeCoutUni(ByRef itemsData As Infragistics.Win.UltraWinDataSource.UltraDataSource, ByVal nouveauTaux As Double) As Integer
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()

        ' construit la partie where de la requête
        Dim sqlWhere As String = " WHERE c.TypeCout = 'Main d''oeuvre' AND (1=2"
        Dim itemCount As Integer = 0

        For Each rangeeB As Infragistics.Win.UltraWinDataSource.UltraDataRow In itemsData.Rows
            ' A checked category covers all of it and its children are not visited; under an
            ' unchecked one, a checked sub-category covers itself, and item rows are looked at
            ' only under unchecked sub-categories.
            If Not rangeeB.GetCellValue("Checked") Then
                If rangeeB.Band.ChildBands.Count <> 0 Then
                    For Each rangeeC As Infragistics.Win.UltraWinDataSource.UltraDataRow In rangeeB.GetChildRows(0)
                        If Not rangeeC.GetCellValue("Checked") Then
                            For Each rangeeD As Infragistics.Win.UltraWinDataSource.UltraDataRow In rangeeC.GetChildRows(0)
                                If rangeeD.GetCellValue("Checked") Then
                                    sqlWhere += " OR (i.NoItem = " + CDbl(rangeeD.GetCellValue("NumeroSansPrefixe")).ToString(formatBD)
                                    sqlWhere += " AND NoSousCategorie = " + CDbl(rangeeC.GetCellValue("NumeroSansPrefixe")).ToString(formatBD)
                                    sqlWhere += " AND NoCategorie = " + CDbl(rangeeB.GetCellValue("Numero")).ToString(formatBD)
                                    sqlWhere += ")"
                                    itemCount += 1
                                End If
                            Next
                        Else
                            sqlWhere += " OR (NoSousCategorie = " + CDbl(rangeeC.GetCellValue("NumeroSansPrefixe")).ToString(formatBD)
                            sqlWhere += " AND NoCategorie = " + CDbl(rangeeB.GetCellValue("Numero")).ToString(formatBD)
                            sqlWhere += ")"
                            itemCount += 1
                        End If
                    Next
                End If
            Else
                sqlWhere += " OR NoCategorie = " + CDbl(rangeeB.GetCellValue("Numero")).ToString(formatBD)
                itemCount += 1
            End If
        Next
        sqlWhere += ")"

        ' Nothing checked returns 0 before any query runs.
        If itemCount = 0 Then ' rien à changer
            Return 0
        End If

        ' récupère les items
        dbcmd.CommandText = "SELECT i.NoComplet, i.NomItem, t.TempsHeure, t.Unites as TempsUnites, c.CoutUnitaire, c.Unites as CoutUnites, c.NoLigne as CoutNoLigne " + _
        "FROM Items i LEFT JOIN CoutsItems c ON i.NoComplet = c.NoItem " + _
        "LEFT JOIN TempsItems t ON t.NoItem = i.NoComplet"
        ' The LEFT JOINs keep items without a time row, but the WHERE test on c.TypeCout keeps
        ' only rows that have a labour cost line.
        dbcmd.CommandText += sqlWhere

        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()
        Dim itemArray As ArrayList = New ArrayList


        While reader.Read
            Dim newItem As coutsMDItem = New coutsMDItem
            newItem.noComplet = reader("NoComplet")
            newItem.tempsHeure = reader("TempsHeure")
            newItem.tempsUnites = reader("TempsUnites")
            newItem.coutUnitaire = reader("CoutUnitaire")
            newItem.coutNoLigne = reader("CoutNoLigne")
            newItem.coutUnites = reader("CoutUnites")
            newItem.nomItem = reader("NomItem")
            ' Lines priced per hour take the rate itself; others take rate × hours per time unit ×
            ' the factor Conversion.convertitLong gives for 1.0 converted between the cost and
            ' time units. Rate 40, 0.5 hours and factor 1 give 20. Lines without time data get -1,
            ' which keeps them out of the update.
            If newItem.coutUnites = "Heures" Then
                newItem.coutUnitaire = nouveauTaux
            ElseIf newItem.tempsUnites <> "" And newItem.tempsHeure > 0 Then
                newItem.coutUnitaire = nouveauTaux * newItem.tempsHeure * Conversion.convertitLong(1.0, newItem.coutUnites, newItem.tempsUnites)
            Else
                newItem.coutUnitaire = -1
            End If

            itemArray.Add(newItem)
        End While

        reader.Close()
        reader.Dispose()
        dbcmd.Dispose()

        'changement des coûts unitaires
        If itemArray.Count = 0 Then
            ' aucun changement requis
            Return 0
        End If

        ' fait les changements et retourne le nombre de changements
        dbcmd = conn.CreateCommand
        dbcmd.CommandText = ""
        Dim linesChanged As Integer = 0

        For Each itemTemp As coutsMDItem In itemArray
            ' Only positive values are written, so lines marked -1 and zero results are skipped,
            ' and linesChanged counts the statements added.
            If itemTemp.coutUnitaire > 0 Then
                linesChanged += 1
                ' All UPDATEs are concatenated into one command text, run once below.
                dbcmd.CommandText += "UPDATE CoutsItems SET CoutUnitaire = " + itemTemp.coutUnitaire.ToString(formatBD) + " WHERE NoItem = '" + itemTemp.noComplet + "' AND NoLigne = " + itemTemp.coutNoLigne.ToString(formatBD) + ";"
            End If
        Next

        ' s'il y a au moins un changement
        If dbcmd.CommandText <> "" Then
            dbcmd.ExecuteNonQuery()
        End If

        itemArray.Clear()

        conn.Close()

        conn.Dispose()
        Return linesChanged

    End Function

    ''' <summary>
    ''' Writes the whole catalogue to a semicolon-separated ISO-8859-1 file at filenameExcel, one
    ''' line per item, and writes each item's pictures as JPEG files in an items_images folder
    ''' beside it, putting their relative paths in the Image columns. Progress goes to VarGlob.pb
    ''' with Application.DoEvents so the window repaints during a long export.
    ''' </summary>
    Public Sub exportItemsAsExcel(ByRef filenameExcel As String)
        VarGlob.pb.Message.Text = "Préparation de la BD. (jusqu'à 3-4 minutes)"
        VarGlob.pb.UltraProgressBar1.Value = 0
        VarGlob.pb.Show()
        Application.DoEvents()

        Dim dirImages As String = System.IO.Path.GetDirectoryName(filenameExcel) + "\"
        ' The previous items_images folder is deleted with its content, so findImageFilename's
        ' numbering starts again at 1.
        If Directory.Exists(dirImages + "items_images") Then
            Directory.Delete(dirImages + "items_images", True)
        End If

        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()

        ' augmente la mémoire cache (300 MB), sinon lent avec de nombreux items
        dbcmd.CommandText = "PRAGMA cache_size = 300000"
        dbcmd.ExecuteNonQuery()

        dbcmd.CommandText = "SELECT COUNT(*) as numLines FROM Items"
        Dim reader As SqliteDataReader = dbcmd.ExecuteReader()
        reader.Read()
        ' The total item count is used only for the progress percentage.
        Dim numLinesTotal As Integer = reader("numLines")
        reader.Close()

        Dim textStream As StreamWriter = New StreamWriter(filenameExcel, False, System.Text.Encoding.GetEncoding("ISO-8859-1"))

        ' Produces one row per item and picture: the Images join repeats an item once for each
        ' picture it owns, and the WHERE drops categories and sub-categories without items.
        ' DescriptionImage2 and Image2 are literal NULL columns that exist so the header lists
        ' them.
        dbcmd.CommandText = "SELECT i.NoComplet,c.NomCategorie as Categorie,c.NoCategorie as NoCategorie,s.NomSousCategorie as SousCategorie,i.NomItem as Nom,i.Notes as Notes,mat.Unites as MaterielUnites,mat.CoutUnitaire as MaterielCoutUnitaire,md.Unites as MainDOeuvreUnites,md.CoutUnitaire as MainDOeuvreCoutUnitaire,matmd.Unites as MatMDUnites,matmd.CoutUnitaire as MatMDCoutUnitaire,t.TempsHeure as TempsRequis,t.Unites as TempsUnites,i.FournitQte as FournitQuantite,i.FournitUnites as FournitType, i.PrixRona as PrixUnitaireReference,i.Code as Code,i.CodeRona as CodeMarchand,i.DateModif as DateModification,im.Description as DescriptionImage1,im.ImageBig as Image1,NULL as DescriptionImage2,NULL as Image2 " + _
        "       FROM Categories c LEFT JOIN SousCategories s ON s.NoCategorie = c.NoCategorie LEFT JOIN Items i ON i.NoCategorie = c.NoCategorie AND i.NoSousCategorie = s.NoSousCategorie LEFT JOIN TempsItems t ON t.NoItem = i.NoComplet LEFT JOIN CoutsItems mat ON mat.NoItem = i.NoComplet AND mat.TypeCout = 'Matériel' LEFT JOIN CoutsItems md ON md.NoItem = i.NoComplet AND md.TypeCout = 'Main d''oeuvre' LEFT JOIN CoutsItems matmd ON matmd.NoItem = i.NoComplet AND matmd.TypeCout = 'Mat. et m.d.' LEFT JOIN Images im ON im.IDProprietaire = i.NoComplet WHERE i.NoComplet IS NOT NULL " + _
        "     ORDER BY c.NoCategorie, c.NomCategorie, s.Ordre, s.NomSousCategorie, i.Ordre, i.NomItem ASC "
        reader = dbcmd.ExecuteReader()

        Dim i As Integer

        ' Header: every column name except NoComplet, separated by csvSep, with CRLF after the
        ' last name.
        For i = 0 To reader.FieldCount - 1
            If reader.GetName(i) <> "NoComplet" Then
                textStream.Write(reader.GetName(i))

                If i < reader.FieldCount - 1 Then
                    textStream.Write(csvSep)
                Else
                    textStream.Write(vbCrLf)
                End If
            End If
        Next

        ' oldNoComplet is the item whose line sits in itemRow; the line is written only once the
        ' next row shows whether that item has a second picture.
        Dim oldNoComplet As String = "-1"
        Dim itemRow As String = ""
        Dim numLines As Integer = 0
        While reader.Read()
            ' A second row for the same item adds its picture description and file name as the
            ' Image2 fields and writes the line. A third row for the same item finds itemRow empty
            ' and matches neither branch, so it is skipped.
            If oldNoComplet = reader("NoComplet") And itemRow <> "" Then
                ' lorsque l'itemRow a été sauvegardé dans le else if (changement de noComplet), on doit copier l'image ad hoc
                Dim tmpDir As String = Directory.GetCurrentDirectory()
                ' findImageFilename returns a path relative to the export folder, so the current
                ' directory is moved there for WriteAllBytes and restored afterwards.
                Directory.SetCurrentDirectory(System.IO.Path.GetDirectoryName(filenameExcel))

                If Not reader("Image1") Is Nothing Then
                    itemRow += csvSep + escapeDBToCSV(reader("DescriptionImage1"))
                    Dim imgFilename As String = findImageFilename(dirImages + "items_images\", CStr(reader("Nom")).Trim)
                    itemRow += csvSep + imgFilename

                    File.WriteAllBytes(imgFilename, reader("Image1"))
                End If
                Directory.SetCurrentDirectory(tmpDir)
                textStream.WriteLine(itemRow)
                itemRow = ""
            ElseIf oldNoComplet <> reader("NoComplet") Then
                ' The previous item had one picture or none: two empty fields fill
                ' DescriptionImage2 and Image2 before the line is written.
                If oldNoComplet <> "-1" And itemRow <> "" Then
                    ' on doit sauver la sous-catégorie (= item incomplet) car elle a à tout le moins une description et une image
                    itemRow += csvSep + csvSep
                    textStream.WriteLine(itemRow)
                    itemRow = ""
                End If

                ' Index FieldCount - 3 is Image1, so the loop covers NoComplet through Image1, and
                ' a separator follows every field but the last; an item without a picture ends
                ' with its description and an empty Image1 field.
                For i = 0 To reader.FieldCount - 3 ' 3, pour éviter les 2 images manquantes de CSV
                    If reader.GetName(i) <> "NoComplet" Then
                        ' The Image1 column's bytes go to a new file and only its relative name
                        ' goes into the line.
                        If reader.GetName(i).StartsWith("Image") Then
                            If Not reader(i) Is Nothing Then
                                Dim imgFilename As String = findImageFilename(dirImages + "items_images\", CStr(reader("Nom")).Trim)
                                itemRow += imgFilename
                                ' exporte l'image
                                Dim tmpDir As String = Directory.GetCurrentDirectory()
                                Directory.SetCurrentDirectory(System.IO.Path.GetDirectoryName(filenameExcel))
                                File.WriteAllBytes(imgFilename, reader(i))
                                Directory.SetCurrentDirectory(tmpDir)
                            End If
                        Else
                            itemRow += (escapeDBToCSV(reader(i)))
                        End If
                        If i < reader.FieldCount - 3 Then
                            itemRow += csvSep
                        End If
                    End If
                Next

                oldNoComplet = reader("NoComplet")

                numLines = numLines + 1
                ' Percentage of items processed, capped at 99: 250 of 1000 items gives 25.
                Dim largeurBarreProgres As Integer = Math.Min(99, Math.Round(numLines / numLinesTotal * 100))
                VarGlob.pb.UltraProgressBar1.Value = largeurBarreProgres
                If Not reader Is Nothing Then
                    VarGlob.pb.Message.Text = "Exportation: " + Convert.ToString(reader("Nom")).Substring(0, Math.Min(Convert.ToString(reader("Nom")).Length, 30))
                End If
                VarGlob.pb.UltraProgressBar1.Value = largeurBarreProgres
                Application.DoEvents()
            End If
        End While

        ' The last item's line is still pending when the reader ends, so it is completed with the
        ' two empty picture fields and written.
        If itemRow <> "" Then
            ' on doit sauver la sous-catégorie (= item incomplet) car elle a à tout le moins une description et une image
            itemRow += csvSep + csvSep
            textStream.WriteLine(itemRow)
        End If

        textStream.Close()
        textStream.Dispose()
        conn.Close()

        conn.Dispose()
        VarGlob.pb.Hide()
    End Sub

    ''' <summary>
    ''' Replaces the whole catalogue with the contents of a file in export format. All work is done
    ''' on items.bdi.bak: the copy is emptied, filled record by record and copied over items.bdi
    ''' only after the last record, and the Finally block deletes it.
    ''' </summary>
    Public Sub importItemsAsExcel(ByRef filenameExcel As String)
        Dim dirImages As String = System.IO.Path.GetDirectoryName(filenameExcel) + "\"

        ' Détermine la grandeur du fichier
        Dim maxLinesNb As Integer = 0
        Dim fileStream As FileStream = New FileStream(filenameExcel, FileMode.Open, FileAccess.Read)
        Dim textStream As StreamReader = New StreamReader(fileStream, System.Text.Encoding.GetEncoding("ISO-8859-1"))

        ' A first pass counts the lines, header included, for the progress percentage.
        While Not textStream.EndOfStream
            textStream.ReadLine()
            maxLinesNb += 1
        End While
        ' The file position goes back to the start before the CsvReader is built on the same
        ' StreamReader.
        fileStream.Position = 0

        VarGlob.pb.Message.Text = "Importation en cours..."
        VarGlob.pb.UltraProgressBar1.Value = 0
        VarGlob.pb.Show()
        Application.DoEvents()

        ' Copying with overwrite True replaces any .bak left from an earlier import.
        System.IO.File.Copy(VarGlob.currentDirectory + "\db\items.bdi", VarGlob.currentDirectory + "\db\items.bdi.bak", True)
        Dim conn As SqliteConnection = New SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\items.bdi.bak,version=3")
        conn.Open()
        Dim dbcmd As SqliteCommand = conn.CreateCommand()

        ' vide toutes les tables et sous tables
        dbcmd.CommandText = "DELETE FROM Categories;" + _
        "DELETE FROM CoutsItems;" + _
        "DELETE FROM Depreciation;" + _
        "DELETE FROM Images;" + _
        "DELETE FROM Items;" + _
        "DELETE FROM SousCategories;" + _
        "DELETE FROM TempsItems;"
        ' All seven tables of the copy are emptied; categories and sub-categories are recreated
        ' from the file and matched by name.
        dbcmd.ExecuteNonQuery()

        Dim reader As SqliteDataReader
        ' Category name → number, and category name → (sub-category name → number), so repeated
        ' names reuse the numbers given at their first appearance.
        Dim hashCategoriesNumero As Hashtable = New Hashtable
        Dim hashScategoriesNumero As Hashtable = New Hashtable

        ' True tells CsvReader the first record is a header, so fields are read by column name;
        ' ReplaceByEmpty makes missing fields read as "".
        Dim csvReader As CsvReader = New CsvReader(textStream, True, csvSep)
        csvReader.MissingFieldAction = MissingFieldAction.ReplaceByEmpty

        ' itemNo restarts at 1 each time a sub-category is created and otherwise adds one to the
        ' previous record's number; it becomes both NoItem and Ordre.
        Dim itemNo As Integer = -1
        Dim numLine As Integer = 0

        ' A row that fails leaves items.bdi as it was: the files are closed, the working copy is
        ' deleted and the progress window hidden before the error goes to the caller.
        Try
        While (csvReader.ReadNextRecord())
            Dim categorie As String = csvReader.Item("Categorie")
            Dim SoudCategorie As String = csvReader.Item("SousCategorie")
            ' The file's NoCategorie is the number a category gets at its first appearance.
            Dim catNo As Integer = csvReader.Item("NoCategorie")
            Dim soudcatNo As Integer = -1

            If hashCategoriesNumero.Contains(categorie) Then
                catNo = hashCategoriesNumero(categorie)
                If DirectCast(hashScategoriesNumero(categorie), Hashtable).Contains(SoudCategorie) Then
                    soudcatNo = hashScategoriesNumero(categorie)(SoudCategorie)
                End If
            Else
                ' ajoute une nouvelle catégorie
                ' utilise la catégorie du fichier CSV si elle existe
                dbcmd.CommandText = "Insert INTO Categories (NoCategorie, NomCategorie, Ordre) VALUES (" + catNo.ToString + ", '" + categorie.Replace("'", "''") + "', " + catNo.ToString + ")"
                dbcmd.ExecuteNonQuery()

                hashCategoriesNumero(categorie) = catNo
                hashScategoriesNumero(categorie) = New Hashtable
            End If

            ' A negative number from the file is replaced by the next free one, the current
            ' maximum plus 1, or 1 when the table is empty.
            If catNo < 0 Then
                ' récupère un nouveau numéro de catégorie
                dbcmd.CommandText = "SELECT MAX (NoCategorie) as NoCategorie FROM Categories"
                reader = dbcmd.ExecuteReader
                reader.Read()
                If reader("NoCategorie") Is Nothing Then
                    catNo = 1
                Else
                    catNo = Convert.ToInt32(reader("NoCategorie")) + 1
                End If
                reader.Close()
                dbcmd.CommandText = "Insert INTO Categories (NoCategorie, NomCategorie, Ordre) VALUES (" + catNo.ToString + ", '" + categorie.Replace("'", "''") + "', " + catNo.ToString + ")"
                dbcmd.ExecuteNonQuery()

                hashCategoriesNumero(categorie) = catNo
                hashScategoriesNumero(categorie) = New Hashtable
            End If

            ' A sub-category not yet seen under this category name gets the next free number
            ' within that category, found the same way.
            If soudcatNo < 0 Then
                ' récupère un nouveau numéro de sous-catégorie
                dbcmd.CommandText = "SELECT MAX (NoSousCategorie) as NoSousCategorie FROM SousCategories WHERE NoCategorie = " + catNo.ToString
                reader = dbcmd.ExecuteReader
                reader.Read()
                If reader("NoSousCategorie") Is Nothing Then
                    soudcatNo = 1
                Else
                    soudcatNo = Convert.ToInt32(reader("NoSousCategorie")) + 1
                End If
                reader.Close()

                dbcmd.CommandText = "Insert INTO SousCategories (NoCategorie, NoSousCategorie, NomSousCategorie, Ordre) VALUES (" + catNo.ToString + "," + soudcatNo.ToString + ", '" + SoudCategorie.Replace("'", "''") + "'," + soudcatNo.ToString + ")"
                dbcmd.ExecuteNonQuery()
                hashScategoriesNumero(categorie)(SoudCategorie) = soudcatNo

                itemNo = 1
            Else
                itemNo = itemNo + 1
            End If

            ' A failure inserting the Items row, including a FormatException from the two numeric
            ' fields converted here, is shown in a message box and the import goes on with the
            ' same record's costs.
            Try
                ' insert the item itself
                dbcmd.CommandText = "Insert INTO Items ( NoCategorie, NoSousCategorie, NoItem, Ordre, NoComplet, NomItem, Notes, FournitQte, FournitUnites, Code, CodeRona, PrixRona, DateModif ) VALUES (" + _
                    catNo.ToString + "," + soudcatNo.ToString + ", " + itemNo.ToString + "," + itemNo.ToString + ",'" + catNo.ToString + "." + soudcatNo.ToString + "." + itemNo.ToString + "','" + _
                    escapeCSVToDB(csvReader.Item("Nom"), False) + "', '" + escapeCSVToDB(csvReader.Item("Notes"), False) + "', " + escapeCSVToDB(csvReader.Item("FournitQuantite"), True) + ", '" + _
                    escapeCSVToDB(csvReader.Item("FournitType"), False) + "', '" + escapeCSVToDB(csvReader.Item("Code"), False) + "', '" + escapeCSVToDB(csvReader.Item("CodeMarchand"), False) + "', " + escapeCSVToDB(csvReader.Item("PrixUnitaireReference"), True) + ", '"

                ' An empty DateModification gets today's short date, the format ajouteItemComplet
                ' and modifierPropItem write and convertToDateTime reads.
                If csvReader.Item("DateModification") = "" Then
                    dbcmd.CommandText += Date.Now.ToShortDateString + "')"
                Else
                    dbcmd.CommandText += csvReader.Item("DateModification").Replace("'", "''") + "')"
                End If

                dbcmd.ExecuteNonQuery()
            Catch ex As Exception
                MessageBox.Show("erreur " + ex.Message)
            End Try

            ' insère les coûts de l'item
            If escapeCSVToDB(csvReader.Item("MaterielCoutUnitaire"), True) = "null" Then
                If escapeCSVToDB(csvReader.Item("MainDOeuvreCoutUnitaire"), True) = "null" Then
                    dbcmd.CommandText = "Insert INTO CoutsItems (NoItem, NoLigne, TypeCout, TypeActivite, CoutUnitaire, Unites) VALUES ('" + _
                    catNo.ToString + "." + soudcatNo.ToString + "." + itemNo.ToString + "',0, 'Mat. et m.d.','Fournir mat.md.'," + escapeCSVToDB(csvReader.Item("MatMDCoutUnitaire"), True, False) + ",'" + escapeCSVToDB(csvReader.Item("MatMDUnites"), False) + "')"
                    dbcmd.ExecuteNonQuery()
                    GoTo sauteItem
                End If
            End If

            If escapeCSVToDB(csvReader.Item("MaterielCoutUnitaire"), True) <> "null" Then
                dbcmd.CommandText = "Insert INTO CoutsItems (NoItem, NoLigne, TypeCout, TypeActivite, CoutUnitaire, Unites) VALUES ('" + _
                catNo.ToString + "." + soudcatNo.ToString + "." + itemNo.ToString + "',0,'Matériel','Fournir mat.md.'," + escapeCSVToDB(csvReader.Item("MaterielCoutUnitaire"), True, False) + ",'" + escapeCSVToDB(csvReader.Item("MaterielUnites"), False) + "')"
                dbcmd.ExecuteNonQuery()
            End If

            If escapeCSVToDB(csvReader.Item("MainDOeuvreCoutUnitaire"), True) <> "null" Then
                dbcmd.CommandText = "Insert INTO CoutsItems (NoItem, NoLigne, TypeCout, TypeActivite, CoutUnitaire, Unites) VALUES ('" + _
                catNo.ToString + "." + soudcatNo.ToString + "." + itemNo.ToString + "',1,'Main d''oeuvre','Fournir mat.md.'," + escapeCSVToDB(csvReader.Item("MainDOeuvreCoutUnitaire"), True, False) + ",'" + escapeCSVToDB(csvReader.Item("MainDOeuvreUnites"), False) + "')"
                dbcmd.ExecuteNonQuery()
            End If

sauteItem:
            ' A time row is written only when TempsRequis is given.
            If escapeCSVToDB(csvReader.Item("TempsRequis"), True) <> "null" Then
                dbcmd.CommandText = "INSERT INTO TempsItems (NoItem, TempsHeure, Unites) VALUES ('" + _
                catNo.ToString + "." + soudcatNo.ToString + "." + itemNo.ToString + "'," + _
                escapeCSVToDB(csvReader.Item("TempsRequis"), True) + ",'" + escapeCSVToDB(csvReader.Item("TempsUnites"), False) + "')"
                dbcmd.ExecuteNonQuery()
            End If

            ' gère l'addition des images
            Dim tmpDir As String = Directory.GetCurrentDirectory()
            ' Picture paths in the file are relative to its folder, as findImageFilename writes
            ' them, so the current directory moves there and backslashes become the platform
            ' separator; a path with no file is passed over without message.
            Directory.SetCurrentDirectory(System.IO.Path.GetDirectoryName(filenameExcel))

            If escapeCSVToDB(csvReader.Item("Image1"), False) <> "" Then
                If System.IO.File.Exists(csvReader.Item("Image1").Replace("\", Path.DirectorySeparatorChar)) Then
                    Dim imagepetite As Image = Image.FromFile(csvReader.Item("Image1").Replace("\", Path.DirectorySeparatorChar))
                    Dim imagepetiteout As Image
                    Dim imagegrande As Image
                    ' Images.resizeImages yields the small and large versions stored below.
                    Images.resizeImages(imagepetite, imagepetiteout, imagegrande)

                    Dim stream2 As New MemoryStream
                    imagepetiteout.Save(stream2, System.Drawing.Imaging.ImageFormat.Jpeg)
                    stream2.Position = 0
                    Dim photoContenuSmall(stream2.Length) As Byte
                    stream2.Read(photoContenuSmall, 0, stream2.Length)

                    Dim stream As New MemoryStream
                    imagegrande.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    stream.Position = 0
                    Dim photoContenuBig(stream.Length) As Byte
                    stream.Read(photoContenuBig, 0, stream.Length)

                    ' The small version also becomes the item's own Image column, the picture
                    ' getItemsComplets shows.
                    dbcmd.CommandText = "UPDATE Items SET Image = @Image " + _
                    " WHERE noSousCategorie = " + soudcatNo.ToString + _
                    " And noCategorie = " + catNo.ToString + _
                    " And noItem = " + itemNo.ToString

                    dbcmd.Parameters.Clear()
                    Dim paramImage As SqliteParameter = New SqliteParameter("@Image", DbType.Binary)
                    paramImage.Value = photoContenuSmall
                    dbcmd.Parameters.Add(paramImage)

                    dbcmd.ExecuteNonQuery()

                    ' importe en BD l'image
                    dbcmd.CommandText = "INSERT INTO Images (IDProprietaire, ImageSmall, ImageBig, Description) VALUES ('" + _
                    catNo.ToString + "." + soudcatNo.ToString + "." + itemNo.ToString + "'," + _
                    "@ImageSmall, @ImageBig, '" + escapeCSVToDB(csvReader.Item("DescriptionImage1"), False) + "')"

                    dbcmd.Parameters.Clear()
                    Dim paramImageSmall As SqliteParameter = New SqliteParameter("@ImageSmall", DbType.Binary)
                    paramImageSmall.Value = photoContenuSmall
                    dbcmd.Parameters.Add(paramImageSmall)

                    Dim paramImageBig As SqliteParameter = New SqliteParameter("@ImageBig", DbType.Binary)
                    paramImageBig.Value = photoContenuBig
                    dbcmd.Parameters.Add(paramImageBig)

                    dbcmd.ExecuteNonQuery()
                    dbcmd.Parameters.Clear()
                End If
            End If

            ' The second picture goes only into Images; the item's Image column keeps the first
            ' one.
            If escapeCSVToDB(csvReader.Item("Image2"), False) <> "" Then
                If System.IO.File.Exists(csvReader.Item("Image2").Replace("\", Path.DirectorySeparatorChar)) Then
                    Dim imagepetite As Image = Image.FromFile(csvReader.Item("Image2").Replace("\", Path.DirectorySeparatorChar))
                    Dim imagepetiteout As Image
                    Dim imagegrande As Image
                    Images.resizeImages(imagepetite, imagepetiteout, imagegrande)

                    Dim stream2 As New MemoryStream
                    imagepetiteout.Save(stream2, System.Drawing.Imaging.ImageFormat.Jpeg)
                    stream2.Position = 0
                    Dim photoContenuSmall(stream2.Length) As Byte
                    stream2.Read(photoContenuSmall, 0, stream2.Length)

                    Dim stream As New MemoryStream
                    imagegrande.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    stream.Position = 0
                    Dim photoContenuBig(stream.Length) As Byte
                    stream.Read(photoContenuBig, 0, stream.Length)

                    ' importe en BD l'image
                    dbcmd.CommandText = "INSERT INTO Images (IDProprietaire, ImageSmall, ImageBig, Description) VALUES ('" + _
                    catNo.ToString + "." + soudcatNo.ToString + "." + itemNo.ToString + "'," + _
                    "@ImageSmall, @ImageBig, '" + escapeCSVToDB(csvReader.Item("DescriptionImage2"), False) + "')"

                    dbcmd.Parameters.Clear()
                    Dim paramImageSmall As SqliteParameter = New SqliteParameter("@ImageSmall", DbType.Binary)
                    paramImageSmall.Value = photoContenuSmall
                    dbcmd.Parameters.Add(paramImageSmall)

                    Dim paramImageBig As SqliteParameter = New SqliteParameter("@ImageBig", DbType.Binary)
                    paramImageBig.Value = photoContenuBig
                    dbcmd.Parameters.Add(paramImageBig)

                    dbcmd.ExecuteNonQuery()
                    dbcmd.Parameters.Clear()
                End If
            End If
            Directory.SetCurrentDirectory(tmpDir)

            ' Progress is the fraction of counted lines processed, capped at 99.
            Dim largeurBarreProgres As Integer = Math.Min(99, Math.Round(numLine / maxLinesNb * 100))
            VarGlob.pb.Message.Text = "Importation: " + Convert.ToString(csvReader.Item("Nom")).Substring(0, Math.Min(Convert.ToString(csvReader.Item("Nom")).Length, 30))
            VarGlob.pb.UltraProgressBar1.Value = largeurBarreProgres
            Application.DoEvents()

            numLine += 1
        End While

        ' Reached only after every record has been processed; this copy is what makes the import
        ' take effect.
        System.IO.File.Copy(VarGlob.currentDirectory + "\db\items.bdi.bak", VarGlob.currentDirectory + "\db\items.bdi", True)
        Finally
        conn.Close()
        conn.Dispose()

        textStream.Close()
        fileStream.Close()
        textStream.Dispose()
        fileStream.Dispose()

        System.IO.File.Delete(VarGlob.currentDirectory + "\db\items.bdi.bak")

        VarGlob.pb.Hide()
        End Try

    End Sub

    ''' <summary>
    ''' Encodes one value as a CSV field: numbers through an invariant NumberFormatInfo, quotes
    ''' doubled, line breaks turned into the literal text " \n " so each record stays on one line,
    ''' and the field wrapped in quotes when it held a quote, comma or semicolon. 'Cadre 2"' becomes
    ''' '"Cadre 2"""' and "a;b" becomes '"a;b"'.
    ''' </summary>
    Public Shared Function escapeDBToCSV(ByRef origValue As Object) As String
        Dim formatBD As NumberFormatInfo = New NumberFormatInfo

        Dim intValue As String = Convert.ToString(origValue, formatBD)
        Dim wrapQuote As Boolean = False

        If intValue.IndexOf(ControlChars.Quote) >= 0 Then
            intValue = intValue.Replace(ControlChars.Quote, ControlChars.Quote + ControlChars.Quote)
            wrapQuote = True
        End If

        ' CRLF is replaced before lone LF and CR, so a Windows line break becomes one " \n "
        ' rather than two.
        If intValue.IndexOf(ControlChars.CrLf) >= 0 Then
            intValue = intValue.Replace(ControlChars.CrLf, " \n ")
        End If
        If intValue.IndexOf(ControlChars.Lf) >= 0 Then
            intValue = intValue.Replace(ControlChars.Lf, " \n ")
        End If
        If intValue.IndexOf(ControlChars.Cr) >= 0 Then
            intValue = intValue.Replace(ControlChars.Cr, " \n ")
        End If

        ' s'il y a une virgule, on doit encapsuler cette chaine
        If intValue.IndexOf(",") >= 0 Then
            wrapQuote = True
        End If

        ' s'il y a un point-virgule, on doit encapsuler cette chaine
        If intValue.IndexOf(";") >= 0 Then
            wrapQuote = True
        End If

        If wrapQuote = True Then
            intValue = ControlChars.Quote + intValue + ControlChars.Quote
        End If

        Return intValue
    End Function

    ''' <summary>
    ''' Reverses escapeDBToCSV and shapes the value for an SQL statement; numeric results are
    ''' returned unquoted for splicing as a bare literal. An empty numeric value gives "null", or
    ''' "0" when allowNull is False.
    ''' </summary>
    Public Shared Function escapeCSVToDB(ByRef origValue As Object, ByVal isNumeric As Boolean, Optional ByVal allowNull As Boolean = True) As String
        Dim valeur As String = ""

        If origValue = "" And isNumeric Then
            If allowNull Then
                valeur = "null"
            Else
                valeur = "0"
            End If
        ElseIf isNumeric Then
            valeur = Convert.ToString(origValue)
            ' Normalises common number writing: "1 234,50 $" becomes "1234.50". The result must be
            ' a plain decimal, an exponent form or the word null in any case, else a
            ' FormatException is raised; "1.234,50" becomes "1.234.50" and is refused.
            valeur = valeur.Replace(",", ".").Replace(" ", "").Replace("'", "").Replace("$", "")
            If Not Regex.IsMatch(valeur, "^([+-]?([0-9]+(\.[0-9]*)?|\.[0-9]+)([eE][+-]?[0-9]+)?|null)\z", RegexOptions.IgnoreCase) Then
                Throw New FormatException("Valeur numérique invalide : " + valeur)
            End If
        ElseIf isNumeric = False Then
            valeur = Convert.ToString(origValue)
            ' Text gets apostrophes doubled for a single-quoted SQL literal, and " \n " turned
            ' back into CRLF; an empty text value stays "".
            valeur = valeur.Replace("'", "''")
            valeur = valeur.Replace(" \n ", ControlChars.CrLf)
        End If

        Return valeur
    End Function

    ''' <summary>
    ''' Builds a picture file name not yet used in folderName from the first 15 characters of the
    ''' item name, each character outside A-Z and a-z (accents, digits, spaces) replaced by "-",
    ''' followed by a counter from 1. With folderName "C:\export\items_images\" and item "Porte 2
    ''' (bois)", the name is "Porte----bois-1.jpg" if that file is absent, and the result is
    ''' "items_images\Porte----bois-1.jpg".
    ''' </summary>
    Public Function findImageFilename(ByRef folderName As String, ByVal itemName As String) As String
        Dim baseFilename As String
        ' on enlève les caractères non alphabétiques
        baseFilename = Regex.Replace(itemName.Substring(0, Math.Min(15, itemName.Length)), "[^a-zA-Z]", "-")

        If Not Directory.Exists(folderName) Then
            Directory.CreateDirectory(folderName)
        End If

        Dim strFilename As String = folderName + baseFilename
        Dim counter As Integer = 1
        ' The counter goes up until no file with that name exists, so pictures of items with the
        ' same leading name get 1, 2, 3 and so on.
        While System.IO.File.Exists(strFilename + counter.ToString + ".jpg")
            counter = counter + 1
        End While

        ' ici, on doit avoir le nom de l'image par rapport au dossier de l'objet (obligatoire, sinon les images ne s'affichent pas)
        Dim absFolderName As String = System.IO.Path.GetFullPath(folderName + "..") + "\"
        ' GetFullPath of folderName + ".." is the parent folder; removing it from an absolute
        ' folderName, as exportItemsAsExcel passes, leaves only "items_images\".
        strFilename = folderName.Replace(absFolderName, "") + baseFilename + counter.ToString + ".jpg"

        Return strFilename
    End Function

    ''' <summary>
    ''' One labour cost line read by changeCoutUni together with its item's time data; coutUnitaire
    ''' is replaced by the computed cost, or -1 when none can be computed, before the update is
    ''' built.
    ''' </summary>
    Structure coutsMDItem
        Public noComplet As String
        Public nomItem As String
        Public tempsHeure As Double
        Public tempsUnites As String
        Public coutUnitaire As Double
        Public coutUnites As String
        Public coutNoLigne As Integer
    End Structure

End Class
