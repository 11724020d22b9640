' Reads and writes the project's contact lists, and searches, reprices and checks the activities
' held in the project tree. Contacts live in the Contacts table of the SQLite file db\projet.db
' under currentDirectory, split into six lists by Classification. Loading and saving walk the six
' lists in the same fixed order (Client, Ass, Exp, Pro, Four, ST), so callers must pass them in
' that order. The in-memory routines take UltraTreeNode objects whose Tag is a Node holding
' activiteSimple items, each with StructCouts cost lines; they report hits as tree node plus
' activity index, sometimes with a line number. The repricing functions update costs in place,
' mark nodes dirty and push changed node totals through MainBase.modifierCoutNoeud, while the
' ANCIEN functions run similar searches as SQL and return a DataSet.
Imports Mono.Data.SqliteClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports System.ServiceModel
Imports LumenWorks.Framework.IO.Csv
Imports System.Text

Partial Public Class Projet

    ''' <summary>
    ''' Fills the six caller lists from the database, one pass per classification. Each argument is
    ''' cast to ArrayList and filled in place, so the caller's own lists receive the rows. After the
    ''' call none of them is empty, because a list with no rows gets one blank card.
    ''' </summary>
    Public Sub loadContactsProjet(ByRef cardsClient As Object, ByRef cardsAss As Object, ByRef cardsExp As Object, ByRef cardsPro As Object, ByRef cardsFour As Object, ByRef cardsST As Object)
        Dim structTempoClient As cardStruct

        Dim currentArray As ArrayList = CType(cardsClient, ArrayList)
        Dim typeList As String = "Client"
        ' Six passes. The Select Case at the bottom of each pass moves currentArray and typeList
        ' to the next list; on the last pass "ST" matches no case, so nothing more is set.
        For t = 0 To 5

            'load data from db
            Dim conn As New SqliteConnection("URI=file:" & currentDirectory & "\db\projet.db,version=3")
            conn.Open()
            Dim cmd As SqliteCommand = conn.CreateCommand
            Dim dr As SqliteDataReader

            'definition query
            cmd.CommandText = "SELECT * FROM Contacts WHERE Classification = '" & typeList & "' ORDER BY NomFiche ASC"

            ' After the query runs, the list is emptied before it is refilled, so earlier contents
            ' are replaced rather than merged.
            dr = cmd.ExecuteReader()

            'clear contacts array
            currentArray.Clear()

            'fill contacts array
            Do While dr.Read()
                ' A new cardStruct per row keeps each list entry holding its own row's values.
                ' Column values are assigned as read, with no explicit conversion.
                structTempoClient = New cardStruct
                structTempoClient.Cell = dr("Cell")
                structTempoClient.CodePostal = dr("CodePostal")
                structTempoClient.Courriel = dr("Courriel")
                structTempoClient.Fax = dr("Fax")
                structTempoClient.NomCompagnie = dr("NomCompagnie")
                structTempoClient.nomFiche = dr("nomFiche")
                structTempoClient.NomPersonne = dr("NomPersonne")
                structTempoClient.NoRue = dr("NoRue")
                structTempoClient.Notes = dr("Notes")
                structTempoClient.Pays = dr("Pays")
                structTempoClient.Poste = dr("Poste")
                structTempoClient.PosteTravail = dr("PosteTravail")
                structTempoClient.PosteTravail2 = dr("PosteTravail2")
                structTempoClient.PrenomPersonne = dr("PrenomPersonne")
                structTempoClient.Province = dr("Province")
                structTempoClient.telmaison = dr("telmaison")
                structTempoClient.TelTravail = dr("TelTravail")
                structTempoClient.TelTravail2 = dr("TelTravail2")
                structTempoClient.type = dr("type")
                structTempoClient.Ville = dr("Ville")
                structTempoClient.www = dr("www")
                currentArray.Add(structTempoClient)
            Loop

            ' The reader is closed before its connection, then reader, command and connection are
            ' all disposed.
            dr.Close()
            conn.Close()
            dr.Dispose()
            cmd.Dispose()
            conn.Dispose()

            ' Placeholder for an empty classification: one blank card preset to Québec, Canada.
            ' For example, with no "Four" rows, cardsFour ends up holding exactly that one card.
            If currentArray.Count = 0 Then
                currentArray.Add(New cardStruct)  'Aucun contact, on en crée un vide temporaire
                CType(currentArray(0), cardStruct).Province = "Québec"
                CType(currentArray(0), cardStruct).Pays = "Canada"

            End If

            ' Advances to the next list in the order Client, Ass, Exp, Pro, Four, ST; the
            ' parameter order matches this sequence.
            Select Case typeList
                Case "Client"
                    currentArray = CType(cardsAss, ArrayList)
                    typeList = "Ass"
                Case "Ass"
                    currentArray = CType(cardsExp, ArrayList)
                    typeList = "Exp"
                Case "Exp"
                    currentArray = CType(cardsPro, ArrayList)
                    typeList = "Pro"
                Case "Pro"
                    currentArray = CType(cardsFour, ArrayList)
                    typeList = "Four"
                Case "Four"
                    currentArray = CType(cardsST, ArrayList)
                    typeList = "ST"
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Writes the six lists back to Contacts, replacing each classification wholesale. All its rows
    ''' are deleted, then every card of the matching list is inserted in list order with
    ''' Classification set to the list's name, each statement going through executeTransaction. An
    ''' empty list therefore leaves no rows for that classification.
    ''' </summary>
    Public Sub saveContactsProjet(ByRef cardsClient As Object, ByRef cardsAss As Object, ByRef cardsExp As Object, ByRef cardsPro As Object, ByRef cardsFour As Object, ByRef cardsST As Object)
        Dim currentArray As ArrayList = CType(cardsClient, ArrayList)
        Dim currentCard As cardStruct
        Dim typeList As String = "Client"
        For t = 0 To 5

            'load data from db
            Dim conn As New SqliteConnection("URI=file:" & currentDirectory & "\db\projet.db,version=3")
            conn.Open()
            Dim cmd As SqliteCommand = conn.CreateCommand

            'delete old contacts
            cmd.CommandText = "DELETE FROM Contacts WHERE Classification = '" & typeList & "'"
            executeTransaction(cmd)

            'fill db From contacts array
            For i = 0 To currentArray.Count - 1

                currentCard = CType(currentArray(i), cardStruct)

                ' A fresh command is created for each insert; the previous one, starting with the
                ' DELETE command, is disposed first.
                cmd.Dispose()
                cmd = conn.CreateCommand()

                ' Values are inlined as SQL text with single quotes doubled, e.g. O'Neil is
                ' written 'O''Neil'. Every string field of a card must be set, not Nothing, since
                ' Replace is called on each one.
                cmd.CommandText = "INSERT INTO Contacts(NomFiche, NomCompagnie, PrenomPersonne, NomPersonne, NoRue, Ville, Province, Pays, CodePostal, TelTravail, PosteTravail, TelTravail2, PosteTravail2, TelMaison, Cell, Fax, Notes, Courriel, www,  Poste, Type, Classification) VALUES('" & currentCard.nomFiche.Replace("'", "''") & "','" & currentCard.NomCompagnie.Replace("'", "''") & "','" & currentCard.PrenomPersonne.Replace("'", "''") & "','" & currentCard.NomPersonne.Replace("'", "''") & "','" & currentCard.NoRue.Replace("'", "''") & "','" & currentCard.Ville.Replace("'", "''") & "','" & currentCard.Province.Replace("'", "''") & "','" & currentCard.Pays.Replace("'", "''") & "','" & currentCard.CodePostal.Replace("'", "''") & "','" & currentCard.TelTravail.Replace("'", "''") & "','" & currentCard.PosteTravail.Replace("'", "''") & "','" & currentCard.TelTravail2.Replace("'", "''") & "','" & currentCard.PosteTravail2.Replace("'", "''") & "','" & currentCard.telmaison.Replace("'", "''") & "','" & currentCard.Cell.Replace("'", "''") & "','" & currentCard.Fax.Replace("'", "''") & "','" & currentCard.Notes.Replace("'", "''") & "','" & currentCard.Courriel.Replace("'", "''") & "','" & currentCard.www.Replace("'", "''") & "','" & currentCard.Poste.Replace("'", "''") & "','" & currentCard.type.Replace("'", "''") & "','" & typeList & "')"

                executeTransaction(cmd)
            Next

            conn.Close()
            cmd.Dispose()
            conn.Dispose()

            ' Same fixed advance as in loadContactsProjet, so both methods map parameters to
            ' classifications identically.
            Select Case typeList
                Case "Client"
                    currentArray = CType(cardsAss, ArrayList)
                    typeList = "Ass"
                Case "Ass"
                    currentArray = CType(cardsExp, ArrayList)
                    typeList = "Exp"
                Case "Exp"
                    currentArray = CType(cardsPro, ArrayList)
                    typeList = "Pro"
                Case "Pro"
                    currentArray = CType(cardsFour, ArrayList)
                    typeList = "Four"
                Case "Four"
                    currentArray = CType(cardsST, ArrayList)
                    typeList = "ST"
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Case-insensitive substring search over the activities of the given tree nodes, on either the
    ''' description or nomItem. Each hit is an Object() of {tree node, activity index}. An empty
    ''' ValeurRecherchee matches every activity, since IndexOf of an empty string returns 0. Any
    ''' ChampRecherche other than the two handled names returns Nothing, because the result is never
    ''' assigned.
    ''' </summary>
    Function recherche(ByVal ChampRecherche As String, ByVal ValeurRecherchee As String, ByRef listeNoeuds As ArrayList) As ArrayList
        Select Case ChampRecherche
            Case "Description d'une activité"
                recherche = New ArrayList
                For i As Integer = 0 To listeNoeuds.Count - 1

                    For j As Integer = 0 To CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites.Count - 1
                        If CType(CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites(j), activiteSimple).description.ToUpper.IndexOf(ValeurRecherchee.ToUpper) >= 0 Then
                            recherche.Add(New Object() {listeNoeuds(i), j})
                        End If
                    Next
                Next
            Case "Nom d'item"
                recherche = New ArrayList
                For i As Integer = 0 To listeNoeuds.Count - 1
                    For j As Integer = 0 To CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites.Count - 1
                        If CType(CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites(j), activiteSimple).nomItem.ToUpper.IndexOf(ValeurRecherchee.ToUpper) >= 0 Then
                            recherche.Add(New Object() {listeNoeuds(i), j})
                        End If
                    Next
                Next
        End Select
    End Function

    ''' <summary>
    ''' Finds cost lines of activities whose description equals DescriptionActivite ignoring case
    ''' and whose typeCout equals ComboTypeCout exactly. Quantity is tested when QteRecherchee is
    ''' given, otherwise unit cost when CoutRecherche is given. Both sides are rounded to two
    ''' decimals first, so 3.004 matches a search for 3. With both Nothing, no line is added. Hits
    ''' are {tree node, activity index, noLigne}.
    ''' </summary>
    Function rechercheQte(ByVal DescriptionActivite As String, ByVal ComboTypeCout As String, ByVal QteRecherchee As Object, ByVal CoutRecherche As Object, ByRef listeNoeuds As ArrayList) As ArrayList
        rechercheQte = New ArrayList
        For i As Integer = 0 To listeNoeuds.Count - 1
            For j As Integer = 0 To CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites.Count - 1

                If CType(CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites(j), activiteSimple).description.ToUpper = DescriptionActivite.ToUpper Then
                    'l'activité est la bonne

                    For k As Integer = 0 To CType(CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites(j), activiteSimple).dataCouts.Count - 1
                        Dim structCoutTempo As StructCouts = CType(CType(CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites(j), activiteSimple).dataCouts(k), StructCouts)

                        'tester si Qté/Cout
                        If QteRecherchee IsNot Nothing Then
                            ' QteRecherchee arrives as Object, so the rounding works on its
                            ' runtime numeric value; the type comparison is case-sensitive.
                            If Math.Round(structCoutTempo.quantite, 2) = Math.Round(QteRecherchee, 2) And ComboTypeCout = structCoutTempo.typeCout Then
                                rechercheQte.Add(New Object() {listeNoeuds(i), j, structCoutTempo.noLigne})
                            End If
                        ElseIf CoutRecherche IsNot Nothing Then
                            If Math.Round(structCoutTempo.coutUnitaire, 2) = Math.Round(CoutRecherche, 2) And ComboTypeCout = structCoutTempo.typeCout Then
                                rechercheQte.Add(New Object() {listeNoeuds(i), j, structCoutTempo.noLigne})
                            End If
                        End If

                        structCoutTempo = Nothing

                    Next
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Scales every unit cost in the given nodes by (1 + ajustement), so 0.10 raises costs by 10%
    ''' and -0.05 lowers them by 5%. It recomputes each line total, copies the result into the
    ''' activity's per-type columns and returns the number of cost lines changed. Example: unit 20,
    ''' quantity 5 and ajustement 0.10 give unit 22 and total 110.
    ''' </summary>
    Function changeCoutUniPourcentProj(ByRef fenetrePrin As MainBase, ByRef listeNoeuds() As Object, ByVal ajustement As Double) As Integer

        changeCoutUniPourcentProj = 0

        ' listeNoeuds holds UltraTreeNode objects whose Tag is the Node being edited; totNoeud is
        ' rebuilt from zero for each node.
        For Each noeudTemp In listeNoeuds

            Dim unite As UltraTreeNode = CType(noeudTemp, UltraTreeNode)
            Dim noeud As Node = CType(unite.Tag, Node)
            Dim totNoeud As New Cout

            For Each activiteTemp As activiteSimple In noeud.Activites

                For Each dataCoutTemp As StructCouts In activiteTemp.dataCouts
                    'Modif cout uni
                    dataCoutTemp.coutUnitaire = dataCoutTemp.coutUnitaire * (1 + ajustement)
                    dataCoutTemp.totalCout = dataCoutTemp.quantite * dataCoutTemp.coutUnitaire

                    'Modif cout uni dans toutes les colonnes
                    Dim typeCoutMaj As String = dataCoutTemp.typeCout.ToUpper
                    ' The line's type picks the column by prefix, ignoring case: MAIN D for
                    ' labour, MATÉR for material, anything else for miscellaneous. When an
                    ' activity has several lines of one type, the column keeps the last line's
                    ' values rather than their sum.
                    If typeCoutMaj.StartsWith("MAIN D") Then
                        activiteTemp.coutUniMD = dataCoutTemp.coutUnitaire
                        activiteTemp.totalMainDOeuvre = dataCoutTemp.totalCout
                    ElseIf typeCoutMaj.StartsWith("MATÉR") Then
                        activiteTemp.coutUniMat = dataCoutTemp.coutUnitaire
                        activiteTemp.totalMateriel = dataCoutTemp.totalCout
                    Else
                        activiteTemp.totalDivers = dataCoutTemp.totalCout
                    End If

                    ' totalTotal is recomputed after every line, so it always sums the three
                    ' columns as they currently stand.
                    activiteTemp.totalTotal = activiteTemp.totalDivers + activiteTemp.totalMateriel + activiteTemp.totalMainDOeuvre
                    noeud.dirty = True
                    changeCoutUniPourcentProj += 1
                Next


                'incrementer les totaux de noeud
                totNoeud.Mat += activiteTemp.totalMateriel
                ' Node totals add up every activity of the node, changed or not, using its columns
                ' after repricing.
                totNoeud.MD += activiteTemp.totalMainDOeuvre
                totNoeud.Div += activiteTemp.totalDivers

            Next

            'afficher les totaux de noeud
            If totNoeud <> noeud.CoutNoeud Then
                ' The main window is told only when the rebuilt total differs from the node's
                ' stored CoutNoeud.
                fenetrePrin.modifierCoutNoeud(totNoeud, unite)

            End If

        Next

    End Function

    ''' <summary>
    ''' Sets a new hourly labour rate on activities whose categItem is in listeCategs and returns
    ''' the number of labour lines updated. Only lines whose typeCout starts with MAIN D change.
    ''' Material and miscellaneous lines keep their costs but still feed the node totals.
    ''' </summary>
    Function changeCoutUniProj(ByRef fenetrePrin As MainBase, ByRef listeNumeroStarts As List(Of String), ByRef listeCategs As List(Of String), ByRef listeNoeuds() As Object, ByVal nouveauTaux As Double) As Integer

        changeCoutUniProj = 0

        For Each noeudTemp In listeNoeuds

            Dim unite As UltraTreeNode = CType(noeudTemp, UltraTreeNode)
            Dim noeud As Node = CType(unite.Tag, Node)
            Dim totNoeud As New Cout

            For Each activiteTemp As activiteSimple In noeud.Activites

                ' The update below runs once for each entry of listeNumeroStarts; an empty list
                ' leaves every activity unchanged.
                For Each numeroStart As String In listeNumeroStarts
                    If listeCategs.Contains(activiteTemp.categItem) Then


                        For Each dataCoutTemp As StructCouts In activiteTemp.dataCouts
                            'Modif cout uni
                            If dataCoutTemp.typeCout.ToUpper.StartsWith("MAIN D") Then

                                Dim properCalc As Boolean = False
                                ' Lines priced in hours, where the unit starts with HEUR, take the
                                ' rate as is.
                                If dataCoutTemp.unites.ToUpper.StartsWith("HEUR") Then
                                    'Met le nouveau taux si l'unité de coût est en heures
                                    dataCoutTemp.coutUnitaire = nouveauTaux
                                    dataCoutTemp.totalCout = dataCoutTemp.quantite * dataCoutTemp.coutUnitaire
                                    properCalc = True

                                ElseIf dataCoutTemp.unites = activiteTemp.tempsUnites And activiteTemp.tempsNbHeuresParUni <> 0 Then
                                    ' Sinon, ajuster le montant en multipliant le taux horaire par le montant de l'unité de temps de l'activité
                                    dataCoutTemp.coutUnitaire = nouveauTaux * activiteTemp.tempsNbHeuresParUni
                                    ' Lines in the activity's own time unit get the rate times the
                                    ' hours per unit. For example, rate 50 with 8 hours per jour
                                    ' gives 400 per jour, and quantity 3 gives 1200. A zero
                                    ' tempsNbHeuresParUni, or any other unit, leaves the line
                                    ' untouched.
                                    dataCoutTemp.totalCout = dataCoutTemp.quantite * dataCoutTemp.coutUnitaire
                                    properCalc = True

                                End If

                                ' Only a repriced line updates the labour columns, marks the node
                                ' dirty and counts toward the result.
                                If properCalc Then
                                    'Modif cout uni dans toutes les colonnes
                                    activiteTemp.coutUniMD = dataCoutTemp.coutUnitaire
                                    activiteTemp.totalMainDOeuvre = dataCoutTemp.totalCout
                                    activiteTemp.totalTotal = activiteTemp.totalDivers + activiteTemp.totalMateriel + activiteTemp.totalMainDOeuvre
                                    noeud.dirty = True
                                    changeCoutUniProj += 1
                                End If

                            End If
                        Next

                    End If

                Next

                'incrementer les totaux de noeud
                totNoeud.Mat += activiteTemp.totalMateriel
                ' Same node total rebuild and conditional window refresh as in
                ' changeCoutUniPourcentProj.
                totNoeud.MD += activiteTemp.totalMainDOeuvre
                totNoeud.Div += activiteTemp.totalDivers

            Next

            'afficher les totaux de noeud
            If totNoeud <> noeud.CoutNoeud Then
                fenetrePrin.modifierCoutNoeud(totNoeud, unite)

            End If

        Next

    End Function

    ''' <summary>
    ''' Clears verificationErreurs, then adds one row per problem found in the given nodes. Each row
    ''' holds {tree node, node text, activity index, description, cost line number or -1, message},
    ''' so the data source needs six columns in that order. Both checks skip nodes whose Tag.Type is
    ''' "Feuille de calcul".
    ''' </summary>
    Sub verifierprojet(ByRef verificationErreurs As UltraWinDataSource.UltraDataSource, ByRef listeNoeuds As ArrayList)
        verificationErreurs.Rows.Clear()

        Dim txtErreur As String = "Un des coûts engendrés par l'activité = 0 $"

        'Vérifier toutes les activités ayant un total de coût = 0
        For i As Integer = 0 To listeNoeuds.Count - 1

            For j As Integer = 0 To CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites.Count - 1
                For k As Integer = 0 To CType(CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites(j), activiteSimple).dataCouts.Count - 1
                    With CType(CType(CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites(j), activiteSimple).dataCouts(k), StructCouts)

                        ' Flags each individual cost line whose total is exactly zero, so an
                        ' activity with two zero lines gets two rows.
                        If .totalCout = 0 Then
                            If CType(listeNoeuds(i), UltraTreeNode).Tag.Type <> "Feuille de calcul" Then
                                verificationErreurs.Rows.Add(New Object() {listeNoeuds(i), CType(listeNoeuds(i), UltraTreeNode).Text, j, CType(CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites(j), activiteSimple).description, .noLigne, txtErreur})
                            End If

                        End If

                    End With
                Next
            Next
        Next

        'Vérifier toutes les activités de la même unité qui ont la même descrption (pas un enfant)
        txtErreur = "Deux activités du même nom dans une même division"
        ' Compares each activity only with the one just before it in the same node, exactly and
        ' case-sensitively, and flags the second of a pair with line -1. For example, descriptions
        ' A, A, B, A flag only index 1.
        For i As Integer = 0 To listeNoeuds.Count - 1
            Dim descriptionPareille As String = Nothing
            For j As Integer = 0 To CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites.Count - 1
                With CType(CType(CType(listeNoeuds(i), UltraTreeNode).Tag, Node).Activites(j), activiteSimple)
                    If descriptionPareille IsNot Nothing Then
                        If CType(listeNoeuds(i), UltraTreeNode).Tag.Type <> "Feuille de calcul" Then
                            If descriptionPareille = .description Then
                                'une activité est à la suite de l'autre avec la meme description
                                verificationErreurs.Rows.Add(New Object() {listeNoeuds(i), CType(listeNoeuds(i), UltraTreeNode).Text, j, .description, -1, txtErreur})
                            End If

                        End If
                    End If
                    ' Updated on every activity, so the next comparison always uses the immediate
                    ' predecessor.
                    descriptionPareille = .description
                End With

            Next
        Next


        ' A clean project still yields one row carrying the message, with a Nothing node and -1
        ' indexes.
        If verificationErreurs.Rows.Count = 0 Then 'aucune erreur détectée
            verificationErreurs.Rows.Add(New Object() {Nothing, "", -1, "", -1, "Aucune erreur détectée"})
        End If

    End Sub

    ''' <summary>
    ''' Runs the search as SQL against Activites and CoutsActivite rather than the tree, returning a
    ''' DataSet with a table named ResultatsRecherche. It returns Nothing when a numeric value is
    ''' rejected or when ChampRecherche is not one of the four handled names.
    ''' </summary>
    Public Function ANCIENrecherche(ByVal ChampRecherche As String, ByVal ValeurRecherchee As String, ByRef listeNoeuds As ArrayList) As DataSet
        Dim dtsResultats As DataSet = Nothing
        Dim adaRecherche As New SqliteDataAdapter

        Dim connection As New SqliteConnection("URI=file:" & currentDirectory & "\db\projet.db,version=3")
        connection.Open()
        Dim commande As SqliteCommand = connection.CreateCommand

        Select Case ChampRecherche

            Case "Coût unitaire"
                ' The comma is taken as decimal separator, e.g. "12,50" becomes "12.50". Only
                ' digits and a single dot pass, since the value goes into the SQL text unquoted;
                ' anything else, or nothing, returns Nothing.
                ValeurRecherchee = ValeurRecherchee.Replace(",", ".") 'séparateur de decimal
                If System.Text.RegularExpressions.Regex.IsMatch(ValeurRecherchee, "[^0-9\.]") = True Then
                    ANCIENrecherche = Nothing
                    Exit Function
                End If
                If System.Text.RegularExpressions.Regex.Matches(ValeurRecherchee, "\.").Count() > 1 Then
                    ANCIENrecherche = Nothing
                    Exit Function
                End If
                If ValeurRecherchee = "." Or ValeurRecherchee = "" Then
                    ANCIENrecherche = Nothing
                    Exit Function
                End If
                commande.CommandText = "Select c.CoutUnitaire, c.NoLigne, a.NoActivite, c.Quantite, a.NoPiece, a.Description, a.NomItem From Activites a Inner Join CoutsActivite c On a.NoActivite = c.NoActivite WHERE c.CoutUnitaire = " & ValeurRecherchee
                adaRecherche.SelectCommand = commande
                dtsResultats = New DataSet
                adaRecherche.Fill(dtsResultats, "ResultatsRecherche")

            ' Same validation as the unit cost case: "3,5" becomes 3.5, while "1.2.3" or "." is
            ' rejected.
            Case "Quantité"
                ValeurRecherchee = ValeurRecherchee.Replace(",", ".") 'séparateur de decimal
                If System.Text.RegularExpressions.Regex.IsMatch(ValeurRecherchee, "[^0-9\.]") = True Then 'caractères permis
                    ANCIENrecherche = Nothing
                    Exit Function
                End If
                If System.Text.RegularExpressions.Regex.Matches(ValeurRecherchee, "\.").Count() > 1 Then 'un seul "."
                    ANCIENrecherche = Nothing
                    Exit Function
                End If
                If ValeurRecherchee = "." Or ValeurRecherchee = "" Then
                    ANCIENrecherche = Nothing
                    Exit Function
                End If
                commande.CommandText = "Select c.CoutUnitaire, c.NoLigne, a.NoActivite, c.Quantite, a.NoPiece, a.Description, a.NomItem From Activites a Inner Join CoutsActivite c On a.NoActivite = c.NoActivite WHERE c.Quantite = " & ValeurRecherchee
                adaRecherche.SelectCommand = commande
                dtsResultats = New DataSet
                adaRecherche.Fill(dtsResultats, "ResultatsRecherche")

            Case "Description d'une activité"
                ' Substring match: the value sits between % wildcards, so any % or _ it contains
                ' also acts as a wildcard, and SQLite's LIKE ignores case only for ASCII letters.
                commande.CommandText = "SELECT a.NoActivite, a.NoPiece, a.Description, a.NomItem From Activites a WHERE a.Description LIKE '%" & ValeurRecherchee.Replace("'", "''") & "%'"
                adaRecherche.SelectCommand = commande
                dtsResultats = New DataSet
                adaRecherche.Fill(dtsResultats, "ResultatsRecherche")

            Case "Nom d'item"
                commande.CommandText = "SELECT a.NoActivite, a.NoPiece, a.Description, a.NomItem From Activites a WHERE a.NomItem LIKE '%" & ValeurRecherchee.Replace("'", "''") & "%'"
                adaRecherche.SelectCommand = commande
                dtsResultats = New DataSet
                adaRecherche.Fill(dtsResultats, "ResultatsRecherche")

        End Select

        adaRecherche.Dispose()
        connection.Close()
        commande.Dispose()
        connection.Dispose()

        ANCIENrecherche = dtsResultats
    End Function

    ''' <summary>
    ''' SQL counterpart of rechercheQte: exact description, exact TypeCout, and quantity and unit
    ''' cost each rounded to two decimals by SQL. Unlike rechercheQte, both numeric filters apply
    ''' together when both are given.
    ''' </summary>
    Function ANCIENrechercheQte(ByVal DescriptionActivite As String, ByVal ComboTypeCout As String, ByVal QteRecherchee As Object, ByVal CoutRecherche As Object) As DataSet

        Dim adaRecherche As New SqliteDataAdapter
        Dim commandeTexte As String

        commandeTexte = "Select c.CoutUnitaire, c.NoLigne, a.NoActivite, c.Quantite, a.NoPiece, a.Description, a.NomItem From Activites a Inner Join CoutsActivite c On a.NoActivite = c.NoActivite WHERE " _
        & "a.Description = '" & DescriptionActivite.Replace("'", "''") & "'" _
        & " AND"
        ' Every optional clause ends with AND, so the TypeCout clause always closes the chain.
        ' With only a quantity, the text reads WHERE a.Description = '...' AND round(c.Quantite,2)
        ' = value AND c.TypeCout = '...'. Numbers are written with formatBD, and only the column
        ' side is rounded.
        If QteRecherchee IsNot Nothing Then
            commandeTexte += " round(c.Quantite,2) = " & CDbl(QteRecherchee).ToString(formatBD) & " AND"
        End If
        If CoutRecherche IsNot Nothing Then
            commandeTexte += " round(c.CoutUnitaire,2) = " & CDbl(CoutRecherche).ToString(formatBD) & " AND"
        End If
        commandeTexte += " c.TypeCout = '" & ComboTypeCout.Replace("'", "''") & "'"

        Dim connection As New SqliteConnection("URI=file:" & currentDirectory & "\db\projet.db,version=3")
        connection.Open()
        Dim commande As SqliteCommand = connection.CreateCommand()
        commande.CommandText = commandeTexte
        adaRecherche.SelectCommand = commande
        ' The filled DataSet, with table ResultatsRecherche, is returned even when no row matches.
        ANCIENrechercheQte = New DataSet
        adaRecherche.Fill(ANCIENrechercheQte, "ResultatsRecherche")

        connection.Close()
        adaRecherche.Dispose()
        commande.Dispose()
        connection.Dispose()

    End Function

End Class
