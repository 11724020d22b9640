Imports System.IO
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


''' <summary>
''' Prepares one report of the given type, either for the viewer window or for direct PDF export.
''' </summary>
Public Class Rapport

    Private typeRapport As String
    Public Declare Auto Function AssocQueryString Lib "Shlwapi.dll" (ByVal flags As Integer, ByVal str As Integer, ByVal pszAssoc As String, ByVal pszExtra As String, ByVal pszOut As StringBuilder, ByRef pcchOut As Integer) As Integer
    Private directExportPdf As Boolean
    Private directExportFilename As String
    Private rtfFilename As String
    Private WithEvents rpt As RptDetails
    Private WithEvents rptNotes As RptNotes
    Private WithEvents rptSansCouts As RptDetailsSansCouts
    Private WithEvents rptSansCoutsNiQt As RptDetailsSansCoutsNiQt
    Private WithEvents rptResume As ReportClass
    Private WithEvents rptCoutPC As RptCoutPC
    Private WithEvents rptCategories As RptCategs
    Private WithEvents rptCategsDivs As RptCategsDivs
    Private WithEvents rptCategsDivsTotauxSeulement As RptCategsDivsTotauxSeulement
    Private WithEvents rptCouv As RptCouverture
    Private useIGReportEngine As Boolean = False
    Private igReportFilename As String
    Public fenetrePrin As MainBase
    Private positionX As Integer
    Private positionY As Integer
    Private centreX As Integer
    Private noPage As Integer
    Private viewerform As Form1


    ''' <summary>
    ''' The progress form is shown and messages are pumped before any work starts, so it is painted
    ''' while the report is being prepared.
    ''' </summary>
    Public Sub New(ByVal typeRapportVal As String, ByVal nomFichier As String, ByVal exportToPdf As Boolean, ByVal pdfFile As String, ByVal rtfFile As String)
        VarGlob.pb.Message.Text = "Préparation du rapport en cours..."
        VarGlob.pb.UltraProgressBar1.Value = 0
        VarGlob.pb.Show()
        Application.DoEvents()
        viewerform = New Form1
        typeRapport = typeRapportVal
        Me.directExportPdf = exportToPdf
        Me.directExportFilename = pdfFile
        Me.rtfFilename = rtfFile
        positionX = 60
        positionY = 60
        centreX = 225
        noPage = 5
    End Sub

    ''' <summary>
    ''' Opens the file with whatever program the shell associates with its extension.
    ''' </summary>
    Public Shared Sub viewPDF(ByVal filename As String)
        Process.Start(filename)
    End Sub

    Private Shared Function GetAcroreadPath() As String
        Dim [default] As String
        Dim pathSize As Integer
        [default] = ".pdf"
        ' The first call passes no buffer and only writes the required length into pathSize. The
        ' second call fills a buffer of that size.
        AssocQueryString(&H40, 2, [default], Nothing, Nothing, pathSize)
        Dim path As New StringBuilder(pathSize)
        AssocQueryString(&H40, 2, ".pdf", Nothing, path, pathSize)
        Return path.ToString
    End Function

    Private Function GetImageData(ByVal fileName As String) As Byte()
        Dim stream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
        Dim reader As BinaryReader = New BinaryReader(stream)
        ' The stream length is converted to Int32, so a file over 2 GB raises an
        ' OverflowException.
        Return reader.ReadBytes(Convert.ToInt32(reader.BaseStream.Length))
    End Function

    ''' <summary>
    ''' Loads the layout for this report type from mise_en_page.xml and binds its logo to the
    ''' report. On failure it hides the progress form, shows a message and returns False. The report
    ''' must contain a table named LogoTable.
    ''' </summary>
    Private Function ajusteMiseEnPage(ByRef rpt As ReportDocument, ByVal type As String) As Boolean
        ' -------------------------Récupération des informations de mise en page
        Dim ajustementMiseEnPage As String
        Dim gestionLicence As New Licence
        Dim logoImageContent As Byte() = Nothing
        ajustementMiseEnPage = VarGlob.currentDirectory & "/mises_en_page/mise_en_page.xml"
        If Not gestionLicence.loadMiseEnPage(ajustementMiseEnPage, type, logoImageContent) Then
            VarGlob.pb.Hide()
            MessageBox.Show("Erreur lors du chargement de la mise en page")
            Return False
        End If
        Dim rptlogo As New DatasetLogo
        ' LogoTable receives exactly one row that holds the logo bytes.
        rptlogo.Tables(0).Rows.Add(New Object() {logoImageContent})
        rpt.Database.Tables("LogoTable").SetDataSource(rptlogo.Tables(0))
        Return True
    End Function


End Class
