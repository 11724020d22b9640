' Holds application-wide state in a module: file and folder paths, unit settings, the cultures
' used for number parsing, licence details and display-scaling flags. ValideEntree reads
' frLocaleGlob for every decimal conversion.
Imports System.Globalization

Module VarGlob
#Region "Variables globales"
    Public nomFichierGlob As String
    Public pathFichierGlob As String
    Public pathFichierExterneGlob As String = ""
    Public descFichierExterneGlob As String = ""
    Public repertoirePhotos As String = ""
    Public repertoirePhotosW As String = "" 'Photos des soumissions retravaillées
    Public repertoireRTF As String = ""
    Public currentDirectory As String
    Public repertoireRecent As String
    Public unitesLongGlob As String
    Public unitesSurfGlob As String
    Public metricGlob As Boolean = False
    ''' <summary>
    ''' Built with useUserOverride set to False, so the user's regional settings cannot replace the
    ''' comma decimal separator that the parsers turn dots into.
    ''' </summary>
    Public frLocaleGlob As CultureInfo = New CultureInfo("fr-CA", False)
    ''' <summary>
    ''' The invariant culture, which does not depend on user or machine settings.
    ''' </summary>
    Public enLocaleGlob As CultureInfo = CultureInfo.InvariantCulture
    Public pb As Progres
    Public licenceUserGlob As String = ""
    Public licencePassMd5Glob As String = ""
    Public heureOuverture As Long
    Public calcuGlob As Calcu
    Public autosaveFolderGlob As String = ""
#End Region

#Region "Variables globales de la licence"
    Public nomUsagerGlob As String
    Public nomCompagnieGlob As String
    Public dateExpirationGlob As Long
    Public IDOrdiGlob As String
    Public versionDemoGlob As Boolean = False
#End Region

#Region "Variables du demarrage de la réponse"
    Public dpiScaleGlob As Double = 1
    Public isTabletModeGlob As Boolean = False
#End Region

End Module
