' Brings older SQLite databases up to the schema the rest of the program reads: a project file,
' the calculation database fcalcul.bdf, the items database items.bdi and the blank template
' vide.bft. All of these sit under the shared currentDirectory value, except a project path the
' caller may pass. ensureCompat picks a group of upgrades from a string key. Within a group, each
' step opens its own connection, looks in sqlite_master for a marker, changes the schema only when
' the marker is absent, then closes. Steps run in written order, and rerunning a group leaves an
' already upgraded file as it is. Project and calculation files go through System.Data.SQLite,
' while the template goes through Mono.Data.SqliteClient with that library's own connection-string
' form.
Imports System.Text.RegularExpressions
Imports Mono.Data.SqliteClient

''' <summary>
''' Has only Shared members and no fields, so callers use it without creating an instance.
''' </summary>
Public Class Compatibility

    Public Shared Sub ensureProperAppData()
        Dim se As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        Dim sourcePath As String

        sourcePath = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)

        Dim BFiles As New ArrayList({"mises_en_page\mise_en_page.xml", "db\fcalcul.bdf", "db\projet.db", "db\items.bdi", "db\contacts.bdc", "Erreurs.txt", "prefs.xml", "statelastexec", "Licence.xml", "pdftk.exe"})
    End Sub

    ''' <summary>
    ''' type chooses one group of upgrades, and a value that matches no Case does nothing.
    ''' projetPath is read only by the "Projet" group. When it is left empty, that group falls back
    ''' to the default project database under currentDirectory. Every step reports failure only by
    ''' letting the provider's exception propagate, since nothing here is caught.
    ''' </summary>
    Public Shared Sub ensureCompat(ByVal type As String, Optional ByVal projetPath As String = "")
        Select Case type
            Case "Projet"
                Dim projetChecked As Boolean
                Dim projetPathChecked As String = projetPath

                'SECTION EXECUTER POUR TOUT LES PROJET PUIS EFFACER

                projetChecked = False
                ' Default path example: with currentDirectory "C:\App" the file opened is
                ' "C:\App\db\projet.db". A caller-supplied path is used exactly as given, with no
                ' existence check beforehand.
                If projetPathChecked = "" Then projetPathChecked = currentDirectory & "\db\projet.db"
                Dim projetConn As New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                Dim objCommand As System.Data.SQLite.SQLiteCommand = projetConn.CreateCommand
                ' sqlite_master keeps each table's CREATE text, and SQLite rewrites that text when
                ' ALTER TABLE ADD COLUMN runs, so a LIKE on the column name detects columns added
                ' by earlier runs. The match is a case-insensitive substring test, so any column
                ' whose name contains the marker counts as present. If the table itself is absent,
                ' no row comes back and the following ALTER raises an error.
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%NoProjetExt%' And sm.tbl_name = 'InfosGenerales'"
                Dim DataReader As System.Data.SQLite.SQLiteDataReader = objCommand.ExecuteReader()
                ' One matching row is enough to mark the column as present; the query's text
                ' itself is never inspected.
                If DataReader.Read() Then
                    projetChecked = True
                End If
                ' The reader is closed before any schema change, so the SELECT on sqlite_master is
                ' no longer active when ALTER TABLE runs on the same connection.
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE InfosGenerales ADD COLUMN NoProjetExt TEXT"
                    objCommand.ExecuteNonQuery()
                End If

                ' Each step closes and disposes its connection, and the next step opens a new one.
                ' No transaction spans the steps, so if a later step throws, the earlier ones stay
                ' applied in the file.
                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()

                ' The flag is reset before every check because it is shared by all the steps in
                ' this group. A stale True would make the next step skip its ALTER.
                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                ' This step tests only that a table named ConciliationEstimes exists, without a
                ' LIKE on its columns. Depreciation is created only together with it, so its
                ' presence is inferred rather than checked.
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.tbl_name = 'ConciliationEstimes'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "CREATE TABLE ConciliationEstimes (CoutReel NUMERIC, NomCateg TEXT, Pourcentage TEXT)"
                    objCommand.ExecuteNonQuery()
                    objCommand.CommandText = "CREATE TABLE Depreciation (CoutReel NUMERIC, NomCateg TEXT, Pourcentage TEXT)"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()

                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                ' The column is added and then filled with 0 in every existing row. Without the
                ' UPDATE those rows would hold NULL, because the ALTER here gives no DEFAULT.
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%PourcentDepr%' And sm.tbl_name = 'AutresProprietes'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE AutresProprietes ADD COLUMN PourcentDepr NUMERIC"
                    objCommand.ExecuteNonQuery()
                    ' SQLite matches identifiers without regard to case, so pourcentDepr here
                    ' updates the PourcentDepr column just added.
                    objCommand.CommandText = "UPDATE AutresProprietes SET pourcentDepr = 0"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()

                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%PourcentFrais%' And sm.tbl_name = 'AutresProprietes'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE AutresProprietes ADD COLUMN PourcentFrais NUMERIC"
                    objCommand.ExecuteNonQuery()
                    objCommand.CommandText = "UPDATE AutresProprietes SET pourcentFrais = 0"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()

                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%TaxesMD%' And sm.tbl_name = 'AutresProprietes'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE AutresProprietes ADD COLUMN TaxesMD NUMERIC"
                    objCommand.ExecuteNonQuery()
                    ' Unlike the neighbouring percentage columns, existing rows receive -1 here
                    ' rather than 0.
                    objCommand.CommandText = "UPDATE AutresProprietes SET TaxesMD = -1"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()

                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                ' Only FournitQte is looked for, but FournitUnites is added in the same branch. A
                ' file that somehow held just one of the two would not get the other.
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%FournitQte%' And sm.tbl_name = 'BarreItems'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE BarreItems ADD COLUMN FournitQte NUMERIC"
                    objCommand.ExecuteNonQuery()
                    objCommand.CommandText = "ALTER TABLE BarreItems ADD COLUMN FournitUnites TEXT"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()

                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%AncienneMethode%' And sm.tbl_name = 'AutresProprietes'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    ' Here the DEFAULT clause supplies the value instead of a follow-up UPDATE:
                    ' after the ALTER, existing rows read 1 for AncienneMethode and new inserts
                    ' that omit it also get 1.
                    objCommand.CommandText = "ALTER TABLE AutresProprietes ADD COLUMN AncienneMethode NUMERIC DEFAULT 1"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()

                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                ' ExpertName is the marker, and ExpertTel is added with it as a pair, so the two
                ' columns appear or are skipped together.
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%ExpertName%' And sm.tbl_name = 'InfosGenerales'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE InfosGenerales ADD COLUMN ExpertName TEXT"
                    objCommand.ExecuteNonQuery()
                    objCommand.CommandText = "ALTER TABLE InfosGenerales ADD COLUMN ExpertTel TEXT"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()

                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                ' Same paired pattern as the previous step: AssureurTel rides along with the
                ' AssureurName marker.
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%AssureurName%' And sm.tbl_name = 'InfosGenerales'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE InfosGenerales ADD COLUMN AssureurName TEXT"
                    objCommand.ExecuteNonQuery()
                    objCommand.CommandText = "ALTER TABLE InfosGenerales ADD COLUMN AssureurTel TEXT"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()

                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                ' Transferer is added to Activites in the project file here, and the next step
                ' applies the same change to the calculation database.
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%Transferer%' And sm.tbl_name = 'Activites'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE Activites ADD COLUMN Transferer NUMERIC"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()

                projetChecked = False
                ' This step ignores projetPath and always targets db\fcalcul.bdf under
                ' currentDirectory, so it runs on the calculation database whichever project was
                ' passed in.
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & currentDirectory & "\db\fcalcul.bdf;version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%Transferer%' And sm.tbl_name = 'Activites'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE Activites ADD COLUMN Transferer NUMERIC"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()

                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                ' The '%deleted%' marker matches any column text containing "deleted" in
                ' PiecesEtNiveaux, not only a column of exactly that name.
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%deleted%' And sm.tbl_name = 'PiecesEtNiveaux'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE PiecesEtNiveaux ADD COLUMN deleted NUMERIC"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()

                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                ' LIKE is case-insensitive for ASCII in SQLite, so the lowercase marker numerotps
                ' finds the NumeroTPS column added below. NumeroTVQ is added alongside it without
                ' its own check.
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%numerotps%' And sm.tbl_name = 'AutresProprietes'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE AutresProprietes ADD COLUMN NumeroTPS TEXT"
                    objCommand.ExecuteNonQuery()
                    objCommand.CommandText = "ALTER TABLE AutresProprietes ADD COLUMN NumeroTVQ TEXT"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()


                projetChecked = False
                ' The template is opened through Mono.Data.SqliteClient, whose string uses
                ' "URI=file:" and a comma before version instead of the "Data Source=...;" form
                ' used elsewhere. The path is fixed at templates\vide.bft under currentDirectory.
                Dim videConn As New SqliteConnection("URI=file:" & currentDirectory & "\templates\vide.bft,version=3")
                videConn.Open()
                Dim objVideCommand As SqliteCommand = videConn.CreateCommand
                ' '%versement%' matches either PourcentVersement column, because the test is
                ' case-insensitive and Versement appears in both names. Finding one is taken to
                ' mean both are present.
                objVideCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%versement%' And sm.tbl_name = 'AutresProprietes'"
                Dim videDataReader As SqliteDataReader = objVideCommand.ExecuteReader()
                If videDataReader.Read() Then
                    projetChecked = True
                End If
                videDataReader.Close()


                If projetChecked = False Then
                    objVideCommand.Dispose()
                    objVideCommand = videConn.CreateCommand
                    objVideCommand.CommandText = "ALTER TABLE AutresProprietes ADD COLUMN PourcentVersementSignature NUMBER"
                    objVideCommand.ExecuteNonQuery()
                    objVideCommand.CommandText = "ALTER TABLE AutresProprietes ADD COLUMN PourcentVersementMiTravaux NUMBER"
                    objVideCommand.ExecuteNonQuery()
                End If

                ' This second check looks at the data, not the schema. It asks whether any row
                ' already has a non-null PourcentVersementSignature, whether or not the columns
                ' were just added.
                projetChecked = False
                objVideCommand.Dispose()
                objVideCommand = videConn.CreateCommand
                objVideCommand.CommandText = "select * from autresproprietes where PourcentVersementSignature is not null"
                videDataReader = objVideCommand.ExecuteReader()
                If videDataReader.Read() Then
                    projetChecked = True
                End If
                videDataReader.Close()


                ' Worked case: right after the ALTER every row is NULL in both columns, so the
                ' SELECT returns nothing and every row gets 50 and 0. If even one row already
                ' holds a value, no row is touched, including rows that are still NULL. On an
                ' empty table the UPDATEs change nothing.
                If projetChecked = False Then
                    ' The command is reused without being recreated, which works because its
                    ' reader was closed just above.
                    objVideCommand.CommandText = "UPDATE AutresProprietes SET PourcentVersementSignature = 50"
                    objVideCommand.ExecuteNonQuery()
                    objVideCommand.CommandText = "UPDATE AutresProprietes SET PourcentVersementMiTravaux = 0"
                    objVideCommand.ExecuteNonQuery()
                End If

                ' The template connection is closed before the project file is opened for the same
                ' pair of columns.
                videConn.Close()
                objVideCommand.Dispose()
                videConn.Dispose()


                projetChecked = False
                ' The versement columns and their 50/0 defaults are applied to the project file
                ' with the same two-stage test used on the template.
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%versement%' And sm.tbl_name = 'AutresProprietes'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE AutresProprietes ADD COLUMN PourcentVersementSignature NUMBER"
                    objCommand.ExecuteNonQuery()
                    objCommand.CommandText = "ALTER TABLE AutresProprietes ADD COLUMN PourcentVersementMiTravaux NUMBER"
                    objCommand.ExecuteNonQuery()
                End If

                projetChecked = False
                objCommand.Dispose()
                objCommand = projetConn.CreateCommand
                objCommand.CommandText = "select * from autresproprietes where PourcentVersementSignature is not null"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.CommandText = "UPDATE AutresProprietes SET PourcentVersementSignature = 50"
                    objCommand.ExecuteNonQuery()
                    objCommand.CommandText = "UPDATE AutresProprietes SET PourcentVersementMiTravaux = 0"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()


                projetChecked = False
                ' The template is opened a second time for a separate step. Each template step
                ' still follows the open, check, change and close pattern.
                videConn = New SqliteConnection("URI=file:" & currentDirectory & "\templates\vide.bft,version=3")
                videConn.Open()
                objVideCommand = videConn.CreateCommand
                ' includeFeesInUnitCost is added to the template first, then to the project file
                ' in the next step, and both start at 0 for existing rows.
                objVideCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%includeFeesInUnitCost%' And sm.tbl_name = 'AutresProprietes'"

                videDataReader = objVideCommand.ExecuteReader()
                If videDataReader.Read() Then
                    projetChecked = True
                End If
                videDataReader.Close()

                If projetChecked = False Then
                    objVideCommand.Dispose()
                    objVideCommand = videConn.CreateCommand
                    objVideCommand.CommandText = "ALTER TABLE AutresProprietes ADD COLUMN includeFeesInUnitCost NUMERIC"
                    objVideCommand.ExecuteNonQuery()
                    objVideCommand.CommandText = "UPDATE AutresProprietes SET includeFeesInUnitCost = 0"
                    objVideCommand.ExecuteNonQuery()
                End If

                videConn.Close()
                objVideCommand.Dispose()
                videConn.Dispose()

                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand
                ' The same marker and defaults as the template step, applied to the project file
                ' at projetPathChecked.
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%includeFeesInUnitCost%' And sm.tbl_name = 'AutresProprietes'"

                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE AutresProprietes ADD COLUMN includeFeesInUnitCost NUMERIC"
                    objCommand.ExecuteNonQuery()
                    objCommand.CommandText = "UPDATE AutresProprietes SET includeFeesInUnitCost = 0"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()


                projetChecked = False
                projetConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & projetPathChecked & ";version=3")
                projetConn.Open()
                objCommand = projetConn.CreateCommand

                ' Matching '%primary%' in CoutsActivite's CREATE text detects whether the table
                ' already declares a PRIMARY KEY. Once the rebuild below has run, the new CREATE
                ' text contains it, so the rebuild happens at most once per file.
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%primary%' And sm.tbl_name = 'CoutsActivite'"

                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = projetConn.CreateCommand
                    ' SQLite cannot add a primary key to an existing table, so the table is copied
                    ' to a temporary table, dropped, recreated with PRIMARY
                    ' KEY(NoLigne,NoActivite) and refilled. Duplicates must go first or the refill
                    ' would fail. Example: rowids 3 and 7 both having NoActivite 2 and NoLigne 1
                    ' leaves only rowid 3. SELECT * copies by position, so the existing table must
                    ' have these eight columns in this order. The whole script runs in one call,
                    ' inside its own transaction.
                    objCommand.CommandText = "BEGIN TRANSACTION;
DELETE FROM CoutsActivite
WHERE rowid NOT IN (
  SELECT MIN(rowid) 
  FROM CoutsActivite 
  GROUP BY NoActivite, NoLigne
);
CREATE TEMPORARY TABLE CoutsActivite2 (QuantiteAuto NUMERIC, NoLigne NUMERIC, TotalCout NUMERIC, TypeCout TEXT, CoutUnitaire NUMERIC, NoActivite NUMERIC, Quantite NUMERIC, Unites TEXT);
INSERT INTO CoutsActivite2 SELECT * FROM CoutsActivite;
DROP TABLE CoutsActivite;
CREATE TABLE CoutsActivite (QuantiteAuto NUMERIC, NoLigne NUMERIC, TotalCout NUMERIC, TypeCout TEXT, CoutUnitaire NUMERIC, NoActivite NUMERIC, Quantite NUMERIC, Unites TEXT, PRIMARY KEY(NoLigne,NoActivite));
INSERT INTO CoutsActivite SELECT * FROM CoutsActivite2;
DROP TABLE CoutsActivite2;
COMMIT;"
                    objCommand.ExecuteNonQuery()
                End If

                projetConn.Close()
                objCommand.Dispose()
                projetConn.Dispose()


            ' This group works on the items database and the calculation database, not on a
            ' project file, and it ignores projetPath.
            Case "PrixRona"
                Dim projetChecked As Boolean
                projetChecked = False
                Dim itemsConn As New System.Data.SQLite.SQLiteConnection("Data Source=" & currentDirectory & "\db\items.bdi;version=3")
                itemsConn.Open()
                Dim objCommand As System.Data.SQLite.SQLiteCommand = itemsConn.CreateCommand
                ' The code column is the marker, and the price column is added with it, so the two
                ' columns appear together on Items.
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%CodeRona%' And sm.tbl_name = 'Items'"
                Dim DataReader As System.Data.SQLite.SQLiteDataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = itemsConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE Items ADD COLUMN PrixRona NUMERIC"
                    objCommand.ExecuteNonQuery()
                    objCommand.CommandText = "ALTER TABLE Items ADD COLUMN CodeRona TEXT"
                    objCommand.ExecuteNonQuery()
                End If

                itemsConn.Close()
                objCommand.Dispose()
                itemsConn.Dispose()


                projetChecked = False
                ' The connection variable is reused here for fcalcul.bdf. This step repeats the
                ' deleted-column step of the "Projet" group against the calculation database, so
                ' running either group covers that file.
                itemsConn = New System.Data.SQLite.SQLiteConnection("Data Source=" & currentDirectory & "\db\fcalcul.bdf;version=3")
                itemsConn.Open()
                objCommand = itemsConn.CreateCommand
                objCommand.CommandText = "SELECT sm.sql FROM sqlite_master sm WHERE sm.sql LIKE '%deleted%' And sm.tbl_name = 'PiecesEtNiveaux'"
                DataReader = objCommand.ExecuteReader()
                If DataReader.Read() Then
                    projetChecked = True
                End If
                DataReader.Close()

                If projetChecked = False Then
                    objCommand.Dispose()
                    objCommand = itemsConn.CreateCommand
                    objCommand.CommandText = "ALTER TABLE PiecesEtNiveaux ADD COLUMN deleted NUMERIC"
                    objCommand.ExecuteNonQuery()
                End If

                itemsConn.Close()
                objCommand.Dispose()
                itemsConn.Dispose()



            ' This group normalises unit text in the items database: stored values "P.C" become
            ' "P.C.". Values already "P.C." don't match the WHERE clause, so running this group
            ' again changes nothing.
            Case "TempLedor"
                Dim itemsConn As New System.Data.SQLite.SQLiteConnection("Data Source=" & currentDirectory & "\db\items.bdi;version=3")
                itemsConn.Open()
                Dim objCommand As System.Data.SQLite.SQLiteCommand = itemsConn.CreateCommand
                ' Statements are concatenated with semicolons and sent as one command. Each UPDATE
                ' appears twice, and the second copy finds no "P.C" rows once the first has run.
                objCommand.CommandText = "UPDATE coutsitems set unites='P.C.' where unites='P.C'; "
                objCommand.CommandText &= "UPDATE coutsitems set unites='P.C.' where unites='P.C'; "
                objCommand.CommandText &= "UPDATE items set fournitunites='P.C.' where fournitunites='P.C'; "
                objCommand.CommandText &= "UPDATE items set fournitunites='P.C.' where fournitunites='P.C'; "
                objCommand.CommandText &= "UPDATE tempsitems set unites='P.C.' where unites='P.C'; "
                objCommand.CommandText &= "UPDATE tempsitems set unites='P.C.' where unites='P.C'; "
                ' All six statements run in a single ExecuteNonQuery with no explicit transaction
                ' around them, so each one commits as soon as it completes.
                objCommand.ExecuteNonQuery()

                itemsConn.Close()
                objCommand.Dispose()
                itemsConn.Dispose()


            ' This group rewrites text in fcalcul.bdf where a backslash that is not itself
            ' preceded by a backslash stands before a parenthesis. It applies to Activites.Formule
            ' and to Variables.Valeur.
            Case "FCalculBackslash"

                Dim itemsConn As New System.Data.SQLite.SQLiteConnection("Data Source=" & currentDirectory & "\db\fcalcul.bdf;version=3")
                itemsConn.Open()
                Dim objCommand As System.Data.SQLite.SQLiteCommand = itemsConn.CreateCommand
                ' VB strings treat backslash literally, so SQLite receives the pattern [^\\]\\\(.
                ' That means any character except a backslash, then one backslash, then "(". Rows
                ' are selected only on the opening parenthesis, so a value whose sole lone
                ' backslash stands before ")" is not fetched.
                objCommand.CommandText = "SELECT NoActivite, Formule FROM Activites WHERE formule REGEXP '[^\\]\\\('"
                Dim dataReader As System.Data.SQLite.SQLiteDataReader, noActivite As String, formule As String

                dataReader = objCommand.ExecuteReader()

                While dataReader.Read()
                    noActivite = dataReader("NoActivite")
                    formule = dataReader("Formule")

                    ' The lookbehind requires a non-backslash character just before the match, so
                    ' a "\(" at the very start of the text, or one already written as "\\(", is
                    ' left alone. .NET replacement text treats backslash literally, so each match
                    ' becomes the four characters \\\(. Example: x\(y becomes x\\\(y.
                    formule = Regex.Replace(formule, "(?<=[^\\])\\\(", "\\\(")
                    formule = Regex.Replace(formule, "(?<=[^\\])\\\)", "\\\)")

                    ' Each row gets a new parameterised command. The rewritten formula,
                    ' backslashes included, is bound as a value and needs no quoting in the SQL
                    ' text.
                    objCommand.Dispose()
                    objCommand = itemsConn.CreateCommand
                    ' The row is located by NoActivite alone, which was read back as a string from
                    ' the same row.
                    objCommand.CommandText = "UPDATE Activites SET Formule = @formule WHERE NoActivite = @noActivite"
                    objCommand.Parameters.AddWithValue("@formule", formule)
                    objCommand.Parameters.AddWithValue("@noActivite", noActivite)
                    objCommand.ExecuteNonQuery()
                End While

                dataReader.Close()

                objCommand.Dispose()
                objCommand = itemsConn.CreateCommand
                ' A second pass over Variables uses the same selection pattern. The row's key is
                ' carried along so the UPDATE can find it again.
                objCommand.CommandText = "SELECT NoPiece, Description, Valeur FROM Variables WHERE valeur REGEXP '[^\\]\\\('"
                dataReader = objCommand.ExecuteReader()

                Dim noPiece As String, description As String, valeur As String

                While dataReader.Read()
                    noPiece = dataReader("NoPiece")
                    description = dataReader("Description")
                    valeur = dataReader("Valeur")

                    ' The same two replacements as for formulas. Example: a value 2\(3) becomes
                    ' 2\\\(3) after the first call, and the ")" is untouched because no backslash
                    ' precedes it.
                    valeur = Regex.Replace(valeur, "(?<=[^\\])\\\(", "\\\(")
                    valeur = Regex.Replace(valeur, "(?<=[^\\])\\\)", "\\\)")

                    objCommand.Dispose()
                    objCommand = itemsConn.CreateCommand
                    ' Variables rows are identified by the pair NoPiece and Description, so both
                    ' values read earlier are bound together with the new Valeur.
                    objCommand.CommandText = "UPDATE Variables SET Valeur = @valeur WHERE NoPiece = @noPiece AND Description = @description"
                    objCommand.Parameters.AddWithValue("@valeur", valeur)
                    objCommand.Parameters.AddWithValue("@noPiece", noPiece)
                    objCommand.Parameters.AddWithValue("@description", description)
                    objCommand.ExecuteNonQuery()
                End While

                dataReader.Close()

                ' The connection is closed only after both passes, so every UPDATE of this group
                ' goes through the one connection opened at the start.
                itemsConn.Close()
                objCommand.Dispose()
                itemsConn.Dispose()
        End Select
    End Sub
End Class
