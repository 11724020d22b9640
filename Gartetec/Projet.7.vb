' Reads and writes a project's SQLite database (db\projet.db under currentDirectory). It covers
' category costs, invoices, a time counter, tax and payment settings, and door or window bars,
' moving rows between the database and Infragistics data sources, an explorer bar or ByRef
' arguments. Every method opens its own connection, runs its commands and closes it, so no
' connection or reader is shared between calls and no call order is required. Methods that fill a
' data source or the explorer bar clear it first. The modifier methods replace stored rows by
' deleting them and inserting the current grid rows, using SQL built by concatenation with single
' quotes doubled and numbers formatted through formatBD, and all writes go through
' executeTransaction.
Imports csgl
Imports Mono.Data.SqliteClient
Imports LumenWorks.Framework.IO.Csv
Imports System.Globalization
Imports Infragistics.Win.UltraWinTree
Imports System.IO
Imports Infragistics.Win
Imports System.Math

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinDataSource
Imports System.Text.RegularExpressions

Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared

Partial Public Class Projet
    '-------------------------------------------------------------------------------
    'getGestionCouts()
    '
    'But: Charge les coûts estimés et réels de chaque catégorie d'un projet
    '-------------------------------------------------------------------------------
    Public Sub getGestionCouts(ByRef couts As UltraWinDataSource.UltraDataSource, Optional ByVal tableName As String = "EstimeVSReel")
        ' Clearing first makes each call a full reload. Each row added below follows the data
        ' source's column order: raw category, display name, estimated total, real cost,
        ' percentage, then a trailing 0.0.
        couts.Rows.Clear()

        'Récupération connection
        Dim connect As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        connect.Open()

        Dim query As SqliteCommand = connect.CreateCommand

        ' The estimate per category is the sum of TotalTotal over its activities, with the stored
        ' real cost and percentage joined from tableName by category name. Because the WHERE tests
        ' p.Type and p.deleted, an activity with no matching piece yields NULL there and is
        ' dropped, as are pieces of type 'Feuille de calcul' or marked deleted. A category with no
        ' row in tableName still appears, with NULL cost and percentage. tableName is placed into
        ' the SQL as given.
        query.CommandText = "SELECT a.CategItem, sum(a.TotalTotal) as sumTotalTotal, e.CoutReel, e.Pourcentage " & _
                             "FROM Activites a LEFT OUTER JOIN " & tableName & " e ON a.CategItem = e.NomCateg " & _
                             "LEFT OUTER JOIN PiecesEtNiveaux p ON p.NoPiece = a.NoPiece " & _
                             "WHERE p.Type <> 'Feuille de calcul' and p.deleted is null " & _
                             "GROUP BY a.CategItem"

        Dim reader As SqliteDataReader = query.ExecuteReader()
        Dim val, val2 As Double
        Dim strCategItem, vraiNomCateg As String
        Dim pourc As String
        While reader.Read()
            ' The defaults are reset for each row, so a category without a stored cost shows 0 and
            ' "0 %" rather than the previous row's values.
            val = 0
            pourc = "0 %"
            If Not reader.Item("CoutReel") Is Nothing Then
                val = CDbl(reader.Item("CoutReel"))
            End If
            If Not reader.Item("Pourcentage") Is Nothing Then
                pourc = CStr(reader.Item("Pourcentage"))
            End If
            ' An empty category name gets a readable label in the second column, while the first
            ' column keeps the raw CategItem value.
            If reader.Item("CategItem") = "" Then
                vraiNomCateg = "Catégorie non spécifiée"
            Else
                vraiNomCateg = reader.Item("CategItem")
            End If
            If tableName = "ConciliationEstimes" Then
                pourc = "100 %" 'Dans le cas des estimes, on veux que le pourcentage soit toujours égal à 100 %
            End If
            ' The last argument fills the trailing column with 0.0 for every category row.
            couts.Rows.Add(reader.Item("CategItem"), vraiNomCateg, reader.Item("sumTotalTotal"), val, pourc, 0.0D)
        End While
        reader.Close()
        query.Dispose()

        'Besoin de deux recherches séparées dans la BD... moins fluide...
        query = connect.CreateCommand

        ' The first query only returns categories found in Activites. Autres dépenses is read from
        ' tableName alone and appended as the last row, with a zero estimate and "N/A" in place of
        ' a percentage.
        query.CommandText = "SELECT CoutReel FROM " & tableName & " WHERE NomCateg = 'Autres dépenses'"
        reader.Dispose()
        reader = query.ExecuteReader()
        If reader.Read() Then
            couts.Rows.Add("Autres dépenses", "Autres dépenses", 0.0D, reader.Item("CoutReel"), "N/A", 0.0D)
        Else
            ' When no stored Autres dépenses row exists, only the EstimeVSReel table gets a zero
            ' placeholder row. For any other table, such as ConciliationEstimes, the row is left
            ' out.
            If tableName = "EstimeVSReel" Then
                couts.Rows.Add("Autres dépenses", "Autres dépenses", 0.0D, 0.0D, "N/A", 0.0D)
            End If
        End If
        reader.Close()

        connect.Close()
        reader.Dispose()
        query.Dispose()
        connect.Dispose()
    End Sub

    '-------------------------------------------------------------------------------
    'modifierGestionCouts()
    '
    'But: Modifier les coûts réels et les pourcentages de chaque catégorie d'un projet
    '-------------------------------------------------------------------------------
    Public Sub modifierGestionCouts(ByRef couts As UltraWinDataSource.UltraDataSource, Optional ByVal tableName As String = "EstimeVSReel")

        'Récupération connection
        Dim connect As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        connect.Open()

        ' Each grid row is stored under its display name from VraiNomCateg, with CoutReel
        ' converted by CDbl and formatted through formatBD, and Pourcentage kept as text. For
        ' example, a name such as Toit d'acier is written as 'Toit d''acier' so it stays inside
        ' the SQL literal.
        Dim query As SqliteCommand = connect.CreateCommand

        'Effacer la table
        query.CommandText = "DELETE FROM " & tableName
        ' The whole table is rewritten from the grid, in one transaction after the loop, so a row
        ' that cannot be read leaves the table as it was. Any category not present in couts loses
        ' its stored cost and percentage.
        For i As Integer = 0 To couts.Rows.Count - 1
            'Ajouter la catégorie (une facture)
            query.CommandText &= "; INSERT INTO " & tableName & " (NomCateg, CoutReel, Pourcentage) " & _
                " VALUES('" & Convert.ToString(couts.Rows(i).GetCellValue("VraiNomCateg")).Replace("'", "''") & "', " & _
                CDbl(couts.Rows(i).GetCellValue("CoutReel")).ToString(formatBD) & _
                ", '" & Convert.ToString(couts.Rows(i).GetCellValue("Pourcentage")).Replace("'", "''") & "')"
        Next
        executeTransaction(query)

        connect.Close()
        query.Dispose()
        connect.Dispose()
    End Sub

    '-------------------------------------

    Public Sub getFactures(ByRef listeFactures As UltraWinDataSource.UltraDataSource, ByVal vraiNomCateg As String)
        listeFactures.Rows.Clear()

        'Récupération connection
        Dim connect As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        connect.Open()

        Dim query As SqliteCommand = connect.CreateCommand

        ' Appending "" turns a Nothing category into an empty string before Replace. Invoices are
        ' matched on the exact display category name and sorted by description.
        query.CommandText = "SELECT * FROM Factures WHERE VraiNomCateg = '" & (vraiNomCateg & "").Replace("'", "''") & "' ORDER BY Description"
        query.Prepare()

        Dim reader As SqliteDataReader = query.ExecuteReader()
        While reader.Read()
            ' Columns are added by position (description, company, invoice number, total, date),
            ' so the data source must define them in that order.
            listeFactures.Rows.Add(reader.Item("Description"), reader.Item("Compagnie"), reader.Item("NoFacture"), reader.Item("Total"), reader.Item("Date"))
        End While
        reader.Close()

        connect.Close()
        reader.Dispose()
        query.Dispose()
        connect.Dispose()
    End Sub

    '-------------------------------------------------------------------------------
    'modifierFactures()
    '
    'But: Modifier les factures d'une catégorie d'un projet
    '-------------------------------------------------------------------------------
    Sub modifierFactures(ByRef listeFactures As UltraWinDataSource.UltraDataSource, ByVal vraiNomCateg As String)
        'Récupération connection
        Dim connect As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        connect.Open()

        Dim query As SqliteCommand = connect.CreateCommand

        'Effacer les factures de la catégorie
        query.CommandText = "DELETE FROM Factures WHERE VraiNomCateg = '" & (vraiNomCateg & "").Replace("'", "''") & "'"
        ' The delete is executed on its own, and each invoice is then inserted through a separate
        ' executeTransaction call with a fresh command, instead of one batched command. A row
        ' whose Total or Date cannot be converted stops the loop after the delete and the earlier
        ' inserts have already been executed.
        executeTransaction(query)
        For i As Integer = 0 To listeFactures.Rows.Count - 1
            query.Dispose()
            ' Grid column names differ from the table's: "Description de la facture" goes to
            ' Description and "Total Avant Tx" goes to Total. The date is written with
            ' CDate(...).ToString, so its text follows the current culture rather than formatBD.
            query = connect.CreateCommand
            'Ajouter un item
            query.CommandText = "INSERT INTO Factures(Description, Compagnie, NoFacture, Total, VraiNomCateg, Date) " & _
                    " VALUES('" & Convert.ToString(listeFactures.Rows(i).GetCellValue("Description de la facture")).Replace("'", "''") & "', '" & _
                    Convert.ToString(listeFactures.Rows(i).GetCellValue("Compagnie")).Replace("'", "''") & _
                    "', '" & Convert.ToString(listeFactures.Rows(i).GetCellValue("NoFacture")).Replace("'", "''") & _
                    "', " & CDbl(listeFactures.Rows(i).GetCellValue("Total Avant Tx")).ToString(formatBD) & _
                    ", '" & (vraiNomCateg & "").Replace("'", "''") & _
                    "', '" & CDate(listeFactures.Rows(i).GetCellValue("Date")).ToString & "')"

            executeTransaction(query)
        Next

        connect.Close()
        query.Dispose()
        connect.Dispose()
    End Sub

    '-------------------------------------------------------------------------------
    'getCompteurTemps()
    '
    'But: Charge le compteur de temps article
    '-------------------------------------------------------------------------------
    Public Function getCompteurTemps() As Long
        ' The counter stays 0 when AttributsProjet has no row. Only the first row is read.
        Dim compteurTemps As Long

        'Récupération connection
        Dim connect As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        connect.Open()

        Dim query As SqliteCommand = connect.CreateCommand

        query.CommandText = "SELECT CompteurTemps FROM AttributsProjet"
        Dim reader As SqliteDataReader = query.ExecuteReader()
        If reader.Read() Then
            compteurTemps = reader.Item("CompteurTemps")
        End If
        reader.Close()
        connect.Close()
        reader.Dispose()
        query.Dispose()
        connect.Dispose()

        Return compteurTemps
    End Function

    '-------------------------------------------------------------------------------
    'setCompteurTemps()
    '
    'But: Modifie le compteur de temps article
    '-------------------------------------------------------------------------------
    Public Sub setCompteurTemps(ByVal compteurTemps As Long)
        'Récupération connection
        Dim connect As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        connect.Open()

        Dim query As SqliteCommand = connect.CreateCommand
        ' There is no WHERE clause, so every row of AttributsProjet receives the new counter
        ' value.
        query.CommandText = "UPDATE AttributsProjet SET CompteurTemps = " + compteurTemps.ToString
        executeTransaction(query)

        connect.Close()
        query.Dispose()
        connect.Dispose()
    End Sub

    '-------------------------------------

    Public Sub getTaxes(ByRef pourcentTPS As Double, ByRef pourcentTVQ As Double, ByRef pourcentTotal As Double, ByRef ancienneMethode As Boolean, ByRef numeroTPS As String, ByRef numeroTVQ As String)

        'Récupération connection
        Dim connect As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        connect.Open()

        Dim query As SqliteCommand = connect.CreateCommand
        query.CommandText = "SELECT PourcentTPS, PourcentTVQ, PourcentTaxes, AncienneMethode, NumeroTPS, NumeroTVQ FROM AutresProprietes"
        Dim reader As SqliteDataReader = query.ExecuteReader()
        ' When AutresProprietes has no row, every ByRef argument keeps the value the caller passed
        ' in.
        If reader.Read() Then
            pourcentTVQ = reader.Item("PourcentTVQ")
            pourcentTPS = reader.Item("PourcentTPS")
            numeroTVQ = reader.Item("NumeroTVQ")
            numeroTPS = reader.Item("NumeroTPS")
            pourcentTotal = reader.Item("PourcentTaxes")
            ' setTaxes stores AncienneMethode as 0 or a negative integer, and any nonzero value
            ' becomes True on conversion to Boolean.
            ancienneMethode = reader.Item("AncienneMethode")
        End If

        reader.Close()
        connect.Close()
        reader.Dispose()
        query.Dispose()
        connect.Dispose()
    End Sub
    '-------------------------------------
    Public Sub setTaxes(ByVal pourcentTPS As Double, ByVal pourcentTVQ As Double, ByVal pourcentTotal As Double, ByVal ancienneMethode As Double, ByVal numeroTPS As String, ByVal numeroTVQ As String)

        'Récupération connection
        Dim connect As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        connect.Open()

        Dim query As SqliteCommand = connect.CreateCommand
        ' ancienneMethode arrives as a Double and is written as 0 or a negative integer.
        ' Convert.ToInt32 rounds it and -Abs makes any nonzero result negative, so 1.0 and -1.0
        ' both become -1 (Visual Basic's True), while 0.4 rounds to 0. The UPDATE has no WHERE
        ' clause, so it applies to every row of AutresProprietes.
        query.CommandText = "UPDATE AutresProprietes SET NumeroTVQ = '" & (numeroTVQ & "").Replace("'", "''") & "',NumeroTPS = '" & (numeroTPS & "").Replace("'", "''") & "', PourcentTPS = " & pourcentTPS.ToString(formatBD) & ", PourcentTVQ = " & pourcentTVQ.ToString(formatBD) & ", PourcentTaxes = " & pourcentTotal.ToString(formatBD) & ", AncienneMethode = " & (-Abs(Convert.ToInt32(ancienneMethode))).ToString
        executeTransaction(query)
        connect.Close()
        query.Dispose()
        connect.Dispose()
    End Sub
    '-------------------------------------
    Public Sub getVersements(ByRef pourcentSignature As Double, ByRef pourcentMiTravaux As Double)

        'Récupération connection
        Dim connect As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        connect.Open()

        Dim query As SqliteCommand = connect.CreateCommand
        query.CommandText = "SELECT PourcentVersementSignature, PourcentVersementMiTravaux FROM AutresProprietes"
        Dim reader As SqliteDataReader = query.ExecuteReader()
        ' With no row in AutresProprietes, both ByRef percentages keep the caller's values.
        If reader.Read() Then
            pourcentSignature = reader.Item("PourcentVersementSignature")
            pourcentMiTravaux = reader.Item("PourcentVersementMiTravaux")
        End If

        reader.Close()
        connect.Close()
        reader.Dispose()
        query.Dispose()
        connect.Dispose()
    End Sub
    '-------------------------------------
    Public Sub setVersements(ByVal pourcentSignature As Double, ByVal pourcentMiTravaux As Double)

        'Récupération connection
        Dim connect As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        connect.Open()

        Dim query As SqliteCommand = connect.CreateCommand
        ' With no WHERE clause, both percentages are set on every row of AutresProprietes.
        query.CommandText = "UPDATE AutresProprietes SET PourcentVersementSignature = " & pourcentSignature.ToString(formatBD) & ", PourcentVersementMiTravaux = " & pourcentMiTravaux.ToString(formatBD)
        executeTransaction(query)

        connect.Close()
        query.Dispose()
        connect.Dispose()
    End Sub

    '---------------------------

    Public Sub modifierPorteBarre(ByVal numero As Integer, ByVal descriptionBarre As String, ByVal largeur As Double, ByVal hauteur As Double, ByVal materiauCadrage As String, ByVal typePorteOuFen As Integer, ByRef activitesItem As UltraWinDataSource.UltraDataSource, ByRef activitesAccessoires As UltraWinDataSource.UltraDataSource)
        'Récupération connection
        Dim connect As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        connect.Open()

        Dim query As SqliteCommand = connect.CreateCommand
        Dim readerID As SqliteDataReader
        Dim numeroReel As Integer

        ' A numero of -1 means a new bar, inserted without a Numero. Any other value replaces the
        ' bar with that number.
        If numero = -1 Then
            query.CommandText = "INSERT INTO BarrePortes(DescriptionBarre, Largeur, Hauteur, MateriauCadrage, TypePorteOuFen) VALUES('" & descriptionBarre.Replace("'", "''") & "', " & largeur.ToString(formatBD) & ", " & hauteur.ToString(formatBD) & ", '" & materiauCadrage.Replace("'", "''") & "', " & typePorteOuFen.ToString(formatBD) & ")"
            executeTransaction(query)
            query.Dispose()
            query = connect.CreateCommand
            ' The newest row by ROWID is taken as the bar just inserted, and its Numero is used
            ' for the activity rows. If no row comes back, numeroReel stays 0.
            query.CommandText = "SELECT Numero FROM BarrePortes ORDER BY ROWID DESC"
            readerID = query.ExecuteReader()
            If readerID.Read Then
                numeroReel = readerID.Item("Numero")
            End If
            readerID.Close()
            readerID.Dispose()
            query.Dispose()
        Else
            ' An existing bar is deleted together with its activities and reinserted under the
            ' same Numero, so activity rows keep pointing at the same number. These statements are
            ' only placed in the command text here and are executed later, with the activity
            ' inserts.
            query.CommandText = "DELETE FROM BarrePortes WHERE Numero = " & numero.ToString(formatBD) & "; DELETE FROM BarrePortesActivites WHERE Numero = " & numero.ToString(formatBD) & "; INSERT INTO BarrePortes(Numero, DescriptionBarre, Largeur, Hauteur, MateriauCadrage, TypePorteOuFen) VALUES(" & numero.ToString(formatBD) & ", '" & descriptionBarre.Replace("'", "''") & "', " & largeur.ToString(formatBD) & ", " & hauteur.ToString(formatBD) & ", '" & materiauCadrage.Replace("'", "''") & "', " & typePorteOuFen.ToString(formatBD) & ")"

            numeroReel = numero
        End If

        ' The activity inserts are added to the command, after the deletes of an existing bar, and
        ' all run in one transaction below: a row that cannot be read leaves the bar as it was.
        If numero = -1 Then query = connect.CreateCommand

        ' Rows from activitesItem are stored with PorteEnTantQueTelle set to -1, and rows from
        ' activitesAccessoires with 0.
        For Each activite As UltraWinDataSource.UltraDataRow In activitesItem.Rows
            ' Only rows checked in AjouterOuiNon are saved. Unchecked rows are lost, since the old
            ' activities are deleted for an existing bar.
            If CBool(activite.GetCellValue("AjouterOuiNon")) Then
                ' The unit cells go through Convert.ToString, which gives an empty string for
                ' Nothing. TypeActivite and NomItem use CStr, and the quantity and unit-cost cells
                ' use CDbl with formatBD.
                query.CommandText &= "; " & _
                    "INSERT INTO BarrePortesActivites(Numero, PorteEnTantQueTelle, TypeActivite, NomItem, QteMat, UnitesMat, CoutUniMat, QteMD, UnitesMD, CoutUniMD) " & _
                    "VALUES(" & numeroReel.ToString(formatBD) & ", -1, '" & CStr(activite.GetCellValue("TypeActivite")).Replace("'", "''") & "', '" & _
                    CStr(activite.GetCellValue("NomItem")).Replace("'", "''") & "', " & _
                    CDbl(activite.GetCellValue("QteMat")).ToString(formatBD) & ", '" & _
                    Convert.ToString(activite.GetCellValue("UnitesMat")).Replace("'", "''") & "', " & _
                    CDbl(activite.GetCellValue("CoutUniMat")).ToString(formatBD) & ", " & _
                    CDbl(activite.GetCellValue("QteMD")).ToString(formatBD) & ", '" & _
                    Convert.ToString(activite.GetCellValue("UnitesMD")).Replace("'", "''") & "', " & _
                    CDbl(activite.GetCellValue("CoutUniMD")).ToString(formatBD) & ")"
            End If
        Next

        ' The accessory rows use the same checkbox rule and column mapping as the item rows above,
        ' differing only in the 0 flag.
        For Each activite As UltraWinDataSource.UltraDataRow In activitesAccessoires.Rows
            If CBool(activite.GetCellValue("AjouterOuiNon")) Then
                query.CommandText &= "; INSERT INTO BarrePortesActivites(Numero, PorteEnTantQueTelle, TypeActivite, NomItem, QteMat, UnitesMat, CoutUniMat, QteMD, UnitesMD, CoutUniMD) " & _
                    "VALUES(" & numeroReel.ToString(formatBD) & ", 0, '" & CStr(activite.GetCellValue("TypeActivite")).Replace("'", "''") & "', '" & _
                    CStr(activite.GetCellValue("NomItem")).Replace("'", "''") & "', " & _
                    CDbl(activite.GetCellValue("QteMat")).ToString(formatBD) & ", '" & _
                    Convert.ToString(activite.GetCellValue("UnitesMat")).Replace("'", "''") & "', " & _
                    CDbl(activite.GetCellValue("CoutUniMat")).ToString(formatBD) & ", " & _
                    CDbl(activite.GetCellValue("QteMD")).ToString(formatBD) & ", '" & _
                    Convert.ToString(activite.GetCellValue("UnitesMD")).Replace("'", "''") & "', " & _
                    CDbl(activite.GetCellValue("CoutUniMD")).ToString(formatBD) & ")"
            End If
        Next
        ' For an existing bar, the deletes, the bar insert and all activity inserts go through
        ' this single call. For a new bar, only the activity inserts do, because the bar row was
        ' inserted earlier.
        executeTransaction(query)

        connect.Close()
        query.Dispose()
        connect.Dispose()
    End Sub
    '-------------------------------------
    Public Sub loadPortesEtFenetres(ByRef barrePortesFen As UltraWinExplorerBar.UltraExplorerBar)
        ' Only the first group of the explorer bar is cleared and refilled. Any other groups are
        ' left untouched.
        barrePortesFen.Groups.Item(0).Items.Clear()

        'Récupération connection
        Dim connect As New SqliteConnection("URI=file:" + currentDirectory + "\db\projet.db,version=3")
        connect.Open()

        Dim query As SqliteCommand = connect.CreateCommand
        query.CommandText = "SELECT Numero, DescriptionBarre FROM BarrePortes ORDER BY DescriptionBarre ASC"
        Dim readerID As SqliteDataReader = query.ExecuteReader()

        While readerID.Read
            ' Each bar becomes an item with its Numero as key and DescriptionBarre as text, listed
            ' in alphabetical order of description.
            barrePortesFen.Groups.Item(0).Items.Add(readerID.Item("Numero"), readerID.Item("DescriptionBarre"))
        End While
        readerID.Close()
        readerID.Dispose()

        connect.Close()
        query.Dispose()
        connect.Dispose()
    End Sub
End Class
