''' <summary>
''' Plain data record for one estimate activity; no field is validated or derived here.
''' </summary>
Public Class activiteSimple

    Public noActivite As Integer
    ''' <summary>
    ''' String fields start as Nothing, not an empty string, until assigned.
    ''' </summary>
    Public description As String
    Public totalMateriel As Double
    Public totalMainDOeuvre As Double
    Public totalDivers As Double
    ''' <summary>
    ''' Stored, not computed: nothing here keeps it equal to the sum of the three totals above.
    ''' </summary>
    Public totalTotal As Double

    Public typeActivite As String 'BT-item ou BTM-manuel
    Public noItem As String
    Public nomItem As String

    Public plancher As Integer
    Public plafond As Integer
    Public murs As Integer
    ' AJOUT AUTOMNE 2010 - pour ajouter les "perimètre" et "autre" dans les surfaces/propriétés des items 
    Public perimetre As Integer
    Public autre As String

    'Attention! Si on ajoute un item à cette page. Voir le "généréRapportEnString.vb" et "GénéréTempsEnJours" pour mettre les listes de données dans le bon ordre!!!!
    'Attention! Si on ajoute un item à cette page. Voir le "généréRapportEnString.vb" et "GénéréTempsEnJours" pour mettre les listes de données dans le bon ordre!!!!


    Public qteMat As Double
    Public unitesMat As String
    Public coutUniMat As Double
    Public qteMD As Double
    Public unitesMD As String
    Public coutUniMD As Double

    Public genererDesc As Boolean
    Public categItem As String
    Public ordre As Integer 'utilisée pour établire un ordre d'insertion
    'AJOUT Aout 2010, sous-catégorie d'item utilisée surtout pour les tableaux des soumissions
    Public sousCategItem As String

    Public ST As Boolean

    Public pourcentPlancher As Double
    Public pourcentPlafond As Double
    Public pourcentMurs As Double
    Public pourcentPerimetre As Double

    Public separateur As Boolean

    'Estimation des temps par item (jours ou heures)
    Public tempsNbHeuresParUni As Double
    Public tempsUnites As String
    Public tempsQuantite As Double
    Public tempsNbHeures As Double
    Public tempsQuantiteAuto As Boolean
    Public tempsCoutHoraire As Double

    ''' <summary>
    ''' Starts as Nothing, so callers must create the ArrayList before adding entries.
    ''' </summary>
    Public dataCouts As ArrayList

    Public indexMursSelectionnes As String

    Public surfaceSelectionneeBool As Boolean


    Public formule As String
    Public formuleResultat As Double
    Public formuleUnites As String

    Public fournitQte As Double

    Public fournitUnites As String

    Public insertCommeUnites As Boolean

    Public unitesAlloc As String


    Public transferer As Boolean

End Class
