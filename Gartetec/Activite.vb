''' <summary>
''' Persists one activity's data and its cost lines in the SQLite database projet.db. StructCouts
''' holds one row of the CoutsActivite table. Activite is bound to one activity number. It reads
''' that activity's cost rows into a list, writes, inserts or deletes them one line at a time, and
''' rewrites the activity's Activites row, its selected-wall text and its surface flag. Every method
''' opens its own connection, runs one or two statements built by string concatenation, then closes
''' it, so calls need no particular order and share only the activity number and the number format.
''' Booleans are stored as -1 for True and 0 for False.
''' </summary>
Public Class StructCouts
    ''' <summary>
    ''' Line number within the activity; together with the activity number it picks out one
    ''' CoutsActivite row, and getTableauCouts returns lines sorted by it.
    ''' </summary>
    Public noLigne As Integer
    Public typeCout As String
    Public quantite As Double
    Public unites As String
    Public coutUnitaire As Double
    ''' <summary>
    ''' Stored as given; nothing in this class computes totalCout from quantite and coutUnitaire.
    ''' </summary>
    Public totalCout As Double
    ''' <summary>
    ''' Written to the database as -1 or 0 by modifierCoutActivite.
    ''' </summary>
    Public quantiteAuto As Boolean


    ''' <summary>
    ''' Copies each argument into the field in the same position; nothing is checked or computed.
    ''' </summary>
    Public Sub New(ByVal nolignev As Integer, ByVal typecoutv As String, ByVal quantitev As Double, ByVal unitesv As String, ByVal coutunitairev As Double, ByVal totalcoutv As Double, ByVal quantiteautov As Boolean)
        noLigne = nolignev
        typeCout = typecoutv
        quantite = quantitev
        unites = unitesv
        coutUnitaire = coutunitairev
        totalCout = totalcoutv
        quantiteAuto = quantiteautov
    End Sub

    ''' <summary>
    ''' Leaves every field at its default (0, Nothing or False); getTableauCouts creates rows this
    ''' way and then fills the fields from the reader.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
Public Class Activite
    ''' <summary>
    ''' Activity number that every SELECT, UPDATE, INSERT and DELETE in this class filters on; it is
    ''' set once, in the constructor.
    ''' </summary>
    Private noActivite As Integer
    ''' <summary>
    ''' A NumberFormatInfo made with its default constructor is culture-independent, so decimals are
    ''' written with a period whatever the user's locale. For example, 12.5 becomes "12.5" and not
    ''' "12,5", which SQLite would read as two values inside the comma-separated SET and VALUES
    ''' lists.
    ''' </summary>
    Private formatBD As Globalization.NumberFormatInfo

    ''' <summary>
    ''' Keeps the activity number; each method finds the database through VarGlob.currentDirectory
    ''' on its own.
    ''' </summary>
    Public Sub New(ByVal noActiviteVal As Integer, ByVal nomFichierVal As String)
        noActivite = noActiviteVal
        formatBD = New Globalization.NumberFormatInfo
    End Sub

    Public Sub setTypeActivite()
    End Sub

    Public Sub setItem()

    End Sub

    Public Sub setLieux()

    End Sub

    ''' <summary>
    ''' Returns one StructCouts per CoutsActivite row of this activity, in ascending NoLigne order;
    ''' an activity with no cost lines gives an empty list, not Nothing.
    ''' </summary>
    Public Function getTableauCouts() As Collections.ArrayList
        Dim myActivite As New StructCouts
        Dim myTableau As New Collections.ArrayList

        ' Opens db\projet.db under VarGlob.currentDirectory as a SQLite 3 file; every method
        ' repeats this string and opens a fresh connection.
        Dim maConnectionSql As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\projet.db,version=3")
        maConnectionSql.Open()
        Dim maCommandeSql1 As Mono.Data.SqliteClient.SqliteCommand = maConnectionSql.CreateCommand
        maCommandeSql1.CommandText = "SELECT * FROM CoutsActivite WHERE NoActivite = " & noActivite.ToString & " ORDER BY NoLigne ASC"
        Dim lecture As Mono.Data.SqliteClient.SqliteDataReader = maCommandeSql1.ExecuteReader
        While lecture.Read
            ' A new object per row is needed because StructCouts is a class: reusing one instance
            ' would leave every list entry pointing at the last row read.
            myActivite = New StructCouts
            ' Each column comes back as Object and is converted to the field's type on assignment;
            ' QuantiteAuto, saved as -1 or 0, converts to True or False.
            myActivite.noLigne = lecture.Item("NoLigne")
            myActivite.typeCout = lecture.Item("TypeCout")
            myActivite.quantite = lecture.Item("Quantite")
            myActivite.unites = lecture.Item("Unites")
            myActivite.coutUnitaire = lecture.Item("CoutUnitaire")
            myActivite.totalCout = lecture.Item("TotalCout")
            myActivite.quantiteAuto = lecture.Item("QuantiteAuto")
            myTableau.Add(myActivite)
        End While
        ' The reader is closed before its connection, and all three objects are disposed before
        ' the list is returned.
        lecture.Close()
        maConnectionSql.Close()
        lecture.Dispose()
        maCommandeSql1.Dispose()
        maConnectionSql.Dispose()

        Return myTableau
    End Function

    ''' <summary>
    ''' Rewrites every editable column of this activity's Activites row from activiteModifiee in one
    ''' UPDATE. The row is matched on this object's noActivite, not on anything inside
    ''' activiteModifiee; if no row has that number, nothing is written.
    ''' </summary>
    Public Sub modifierActivite(ByVal activiteModifiee As activiteSimple)
        Dim maConnectionSql As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\projet.db,version=3")
        maConnectionSql.Open()
        Dim maCommandeSql1 As Mono.Data.SqliteClient.SqliteCommand = maConnectionSql.CreateCommand
        ' Each text value has every ' doubled so it fits inside SQL quotes, so l'eau is written as
        ' 'l''eau'. Decimals go through formatBD. Each boolean becomes 0 - |CInt(b)|: True
        ' converts to 1 and is stored as -1, while False is stored as 0.
        maCommandeSql1.CommandText = "UPDATE Activites SET Description = '" & activiteModifiee.description.Replace("'", "''") & _
                                                       "', TotalMateriel = " & activiteModifiee.totalMateriel.ToString(formatBD) & _
                                                       ", TotalMainDOeuvre = " & activiteModifiee.totalMainDOeuvre.ToString(formatBD) & _
                                                       ", TotalDivers = " & activiteModifiee.totalDivers.ToString(formatBD) & _
                                                       ", TotalTotal = " & activiteModifiee.totalTotal.ToString(formatBD) & _
                                                       ", TypeActivite = '" & activiteModifiee.typeActivite.Replace("'", "''") & _
                                                       "', NoItem = '" & Replace(activiteModifiee.noItem, "'", "''") & _
                                                       "', NomItem = '" & activiteModifiee.nomItem.Replace("'", "''") & _
                                                       "', Plafond = " & activiteModifiee.plafond.ToString & _
                                                       ", Plancher = " & activiteModifiee.plancher.ToString & _
                                                       ", Murs = " & activiteModifiee.murs.ToString & _
                                                       ", Perimetre = " & activiteModifiee.perimetre.ToString & _
                                                       ", AutreLieu = '" & activiteModifiee.autre.Replace("'", "''") & _
                                                       "', QteMat = " & activiteModifiee.qteMat.ToString(formatBD) & _
                                                       ", UnitesMat = '" & activiteModifiee.unitesMat.Replace("'", "''") & _
                                                       "', CoutUniMat = " & activiteModifiee.coutUniMat.ToString(formatBD) & _
                                                       ", QteMD = " & activiteModifiee.qteMD.ToString(formatBD) & _
                                                       ", UnitesMD = '" & activiteModifiee.unitesMD.Replace("'", "''") & _
                                                       "', CoutUniMD = " & activiteModifiee.coutUniMD.ToString(formatBD) & _
                                                       ", GenererDesc = " & (0 - Math.Abs(Convert.ToInt32(activiteModifiee.genererDesc))).ToString & _
                                                       ", ST = " & (0 - Math.Abs(Convert.ToInt32(activiteModifiee.ST))).ToString & _
                                                       ", CategItem = '" & activiteModifiee.categItem.Replace("'", "''") & _
                                                       "', PourcentPlancher = " & activiteModifiee.pourcentPlancher.ToString(formatBD) & _
                                                       ", PourcentPlafond = " & activiteModifiee.pourcentPlafond.ToString(formatBD) & _
                                                       ", PourcentMurs = " & activiteModifiee.pourcentMurs.ToString(formatBD) & _
                                                       ", PourcentPerimetre = " & activiteModifiee.pourcentPerimetre.ToString(formatBD) & _
                                                       ", Separateur = " & (0 - Math.Abs(Convert.ToInt32(activiteModifiee.separateur))).ToString(formatBD) & _
                                                       ", TempsNbHeuresParUni = " & activiteModifiee.tempsNbHeuresParUni.ToString(formatBD) & _
                                                       ", TempsUnites = '" & activiteModifiee.tempsUnites.Replace("'", "''") & _
                                                       "', TempsQuantite = " & activiteModifiee.tempsQuantite.ToString(formatBD) & _
                                                       ", TempsNbHeures = " & activiteModifiee.tempsNbHeures.ToString(formatBD) & _
                                                       ", TempsQuantiteAuto = " & (0 - Math.Abs(Convert.ToInt32(activiteModifiee.tempsQuantiteAuto))).ToString(formatBD) & _
                                                       ", TempsCoutHoraire = " & activiteModifiee.tempsCoutHoraire.ToString(formatBD) & _
                                                       ", Transferer = " & (0 - Math.Abs(Convert.ToInt32(activiteModifiee.transferer))).ToString & _
                                                       " WHERE NoActivite = " & noActivite.ToString()
        maCommandeSql1.ExecuteNonQuery()
        maConnectionSql.Close()
        maCommandeSql1.Dispose()
        maConnectionSql.Dispose()
    End Sub

    ''' <summary>
    ''' Saves one cost line as an upsert. An UPDATE keyed on activity and line number runs first; if
    ''' it changes no row, an INSERT with the same values follows. Calling it with a new line number
    ''' therefore adds the line, and calling it again with that number replaces the line's values.
    ''' </summary>
    Public Sub modifierCoutActivite(ByRef myActivite As StructCouts)
        ' Boolean.ToString gives "True" or "False", which is mapped here to -1 or 0, the same
        ' encoding modifierActivite uses for its flags.
        Dim quantiteAutoText As String = myActivite.quantiteAuto.ToString.Replace("True", "-1")
        quantiteAutoText = quantiteAutoText.Replace("False", "0")

        Dim maConnectionSql As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\projet.db,version=3")
        maConnectionSql.Open()
        Dim maCommandeSql1 As Mono.Data.SqliteClient.SqliteCommand = maConnectionSql.CreateCommand
        maCommandeSql1.CommandText = "UPDATE CoutsActivite SET TypeCout = '" & myActivite.typeCout.Replace("'", "''") & _
                                                           "', Quantite = " & myActivite.quantite.ToString(formatBD) & _
                                                           ", Unites = '" & myActivite.unites.Replace("'", "''") & _
                                                           "', CoutUnitaire = " & myActivite.coutUnitaire.ToString(formatBD) & _
                                                           ", TotalCout = " & myActivite.totalCout.ToString(formatBD) & _
                                                           ", QuantiteAuto = " & quantiteAutoText & _
                                                           " WHERE NoActivite = " & noActivite.ToString & " And NoLigne = " & myActivite.noLigne.ToString
        If maCommandeSql1.ExecuteNonQuery = 0 Then
            ' The UPDATE command is disposed, and a new command is created on the still-open
            ' connection for the INSERT.
            maCommandeSql1.Dispose()
            maCommandeSql1 = maConnectionSql.CreateCommand
            maCommandeSql1.CommandText = "INSERT INTO CoutsActivite(NoLigne, NoActivite, TypeCout, Quantite, Unites, CoutUnitaire, TotalCout, QuantiteAuto) VALUES (" & _
                                             myActivite.noLigne.ToString & ", " & _
                                             noActivite.ToString & ", '" & _
                                             myActivite.typeCout.Replace("'", "''") & "', " & _
                                             myActivite.quantite.ToString(formatBD) & ", '" & _
                                             myActivite.unites.Replace("'", "''") & "', " & _
                                             myActivite.coutUnitaire.ToString(formatBD) & ", " & _
                                             myActivite.totalCout.ToString(formatBD) & ", " & _
                                             quantiteAutoText & ")"
            maCommandeSql1.ExecuteNonQuery()
        End If
        maConnectionSql.Close()
        maCommandeSql1.Dispose()
        maConnectionSql.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes the one cost line with this number in this activity. Other lines keep their numbers,
    ''' so the numbering can have gaps afterwards, and an unknown number deletes nothing.
    ''' </summary>
    Public Sub supprCout(noLigne As Integer)
        Dim maConnectionSql As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\projet.db,version=3")
        maConnectionSql.Open()
        Dim maCommandeSql1 As Mono.Data.SqliteClient.SqliteCommand = maConnectionSql.CreateCommand
        maCommandeSql1.CommandText = "DELETE FROM CoutsActivite WHERE NoLigne = " & noLigne.ToString & " And NoActivite = " & noActivite.ToString
        maCommandeSql1.ExecuteNonQuery()
        maConnectionSql.Close()
        maCommandeSql1.Dispose()
        maConnectionSql.Dispose()
    End Sub

    ''' <summary>
    ''' Stores the selected-wall indexes as a single text value with quotes doubled;
    ''' getIndexMursSelectionnes reads it back unchanged. The argument itself is not modified.
    ''' </summary>
    Public Sub setIndexMursSelectionnes(ByRef indexes As String)
        Dim maConnectionSql As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\projet.db,version=3")
        maConnectionSql.Open()
        Dim maCommandeSql1 As Mono.Data.SqliteClient.SqliteCommand = maConnectionSql.CreateCommand
        maCommandeSql1.CommandText = "UPDATE Activites SET IndexMursSelectionnes = '" & Replace(indexes, "'", "''") & "' WHERE NoActivite = " & noActivite.ToString
        maCommandeSql1.ExecuteNonQuery()
        maConnectionSql.Close()
        maCommandeSql1.Dispose()
        maConnectionSql.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the stored index text. If no Activites row has this number, the variable is never
    ''' assigned and Nothing is returned.
    ''' </summary>
    Public Function getIndexMursSelectionnes() As String
        Dim maConnectionSql As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\projet.db,version=3")
        maConnectionSql.Open()
        Dim myIndexText As String
        Dim maCommandeSql1 As Mono.Data.SqliteClient.SqliteCommand = maConnectionSql.CreateCommand
        maCommandeSql1.CommandText = "SELECT IndexMursSelectionnes FROM Activites WHERE NoActivite = " & noActivite.ToString
        Dim lecture As Mono.Data.SqliteClient.SqliteDataReader = maCommandeSql1.ExecuteReader
        If (lecture.Read) Then
            If lecture.Item("IndexMursSelectionnes") IsNot Nothing Then
                myIndexText = lecture.Item("IndexMursSelectionnes")
            Else
                myIndexText = ""
            End If
        End If
        lecture.Close()
        maConnectionSql.Close()
        lecture.Dispose()
        maCommandeSql1.Dispose()
        maConnectionSql.Dispose()
        Return myIndexText
    End Function

    ''' <summary>
    ''' Stores the flag as -1 for True and 0 for False, like the other booleans in Activites.
    ''' </summary>
    Public Sub setSurfaceSelectionneeBool(ByVal selectionBool As Boolean)
        Dim maConnectionSql As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\projet.db,version=3")
        maConnectionSql.Open()
        Dim maCommandeSql1 As Mono.Data.SqliteClient.SqliteCommand = maConnectionSql.CreateCommand
        maCommandeSql1.CommandText = "UPDATE Activites SET SurfaceSelectionneeBool = " & (0 - Math.Abs(Convert.ToInt32(selectionBool))).ToString & " WHERE NoActivite = " & noActivite.ToString
        maCommandeSql1.ExecuteNonQuery()
        maConnectionSql.Close()
        maCommandeSql1.Dispose()
        maConnectionSql.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the flag back: -1 converts to True and 0 to False, and if no activity row matches, the
    ''' result stays at the Boolean default, False.
    ''' </summary>
    Public Function getSurfaceSelectionneeBool() As Boolean
        Dim maConnectionSql As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" + VarGlob.currentDirectory + "\db\projet.db,version=3")
        maConnectionSql.Open()
        Dim myBool As Boolean
        Dim maCommandeSql1 As Mono.Data.SqliteClient.SqliteCommand = maConnectionSql.CreateCommand
        maCommandeSql1.CommandText = "SELECT SurfaceSelectionneeBool FROM Activites WHERE NoActivite = " & noActivite.ToString
        Dim lecture As Mono.Data.SqliteClient.SqliteDataReader = maCommandeSql1.ExecuteReader
        If (lecture.Read) Then
            If lecture.Item("SurfaceSelectionneeBool") IsNot Nothing Then
                myBool = lecture.Item("SurfaceSelectionneeBool")
            Else
                myBool = False
            End If
        End If
        lecture.Close()
        maConnectionSql.Close()
        maCommandeSql1.Dispose()
        maConnectionSql.Dispose()
        Return myBool
    End Function
End Class
