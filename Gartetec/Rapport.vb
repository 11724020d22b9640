' Builds one Crystal report chosen by a text key, then exports it to PDF or shows it in a viewer
' window. The constructor records the key and output choices and shows the progress window.
' afficherRapport runs three steps in order. choisirRapport picks the report class and may change
' the table list, the logo type and the data file. ajusteMiseEnPage binds the logo from the layout
' file. remplirEtAfficher loads each listed table from SQLite, binds the data, and exports or
' displays the report.
Imports System.IO
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Mono.Data.SqliteClient


Public Class Rapport

    Private typeRapport As String
    ''' <summary>
    ''' This is the Shlwapi file-association query; GetAcroreadPath uses it to find the program
    ''' registered for .pdf.
    ''' </summary>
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
    ''' These are the tables remplirEtAfficher reads. Several cases in choisirRapport replace the
    ''' list; the cost, category and summary reports keep it.
    ''' </summary>
    Private tables() As String = {"PiecesEtNiveaux", "Activites", "CoutsActivite", "InfosGenerales", "AutresProprietes"}
    ''' <summary>
    ''' This layout type is passed to ajusteMiseEnPage; only "Page couverture" changes it to
    ''' "couverture".
    ''' </summary>
    Private typeLogo As String = "entete"
    ''' <summary>
    ''' This is the SQLite file remplirEtAfficher opens; only "BDItems" points it at items.bdi.
    ''' choisirRapport changes these three fields, so one instance should serve one report.
    ''' </summary>
    Private baseDonnees As String = VarGlob.currentDirectory & "\db\projet.db"


    Public Sub New(ByVal typeRapportVal As String, ByVal nomFichier As String, ByVal exportToPdf As Boolean, ByVal pdfFile As String, ByVal rtfFile As String)
        VarGlob.pb.Message.Text = "Préparation du rapport en cours..."
        VarGlob.pb.UltraProgressBar1.Value = 0
        VarGlob.pb.Show()
        ' DoEvents lets the progress window paint before the report work blocks the UI thread.
        Application.DoEvents()
        ' The viewer is created even for direct PDF export; remplirEtAfficher decides whether it
        ' is shown.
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

    Public Shared Sub viewPDF(ByVal filename As String)
        Util.ouvrirLien(filename)
    End Sub

    Private Shared Function GetAcroreadPath() As String
        Dim [default] As String
        Dim pathSize As Integer
        [default] = ".pdf"
        ' The first call passes no buffer, so it only writes the needed length into pathSize. The
        ' second call fills a StringBuilder of that capacity.
        AssocQueryString(&H40, 2, [default], Nothing, Nothing, pathSize)
        Dim path As New StringBuilder(pathSize)
        AssocQueryString(&H40, 2, ".pdf", Nothing, path, pathSize)
        Return path.ToString
    End Function

    Private Function GetImageData(ByVal fileName As String) As Byte()
        Using stream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
            Using reader As BinaryReader = New BinaryReader(stream)
                ' The whole file is read in one call; Convert.ToInt32 throws OverflowException for
                ' a file of 2 GB or more.
                Return reader.ReadBytes(Convert.ToInt32(reader.BaseStream.Length))
            End Using
        End Using
    End Function

    Private Function ajusteMiseEnPage(ByRef rpt As ReportDocument, ByVal type As String) As Boolean
        ' -------------------------Récupération des informations de mise en page
        Dim ajustementMiseEnPage As String
        Dim gestionLicence As New Licence
        Dim logoImageContent As Byte() = Nothing
        ajustementMiseEnPage = VarGlob.currentDirectory & "/mises_en_page/mise_en_page.xml"
        ' loadMiseEnPage returns the logo bytes through its ByRef argument. On failure the
        ' progress window is hidden before the message appears, and the caller stops.
        If Not gestionLicence.loadMiseEnPage(ajustementMiseEnPage, type, logoImageContent) Then
            VarGlob.pb.Hide()
            MessageBox.Show("Erreur lors du chargement de la mise en page")
            Return False
        End If
        Dim rptlogo As New DatasetLogo
        ' A single row holds the logo bytes and is bound to the report's LogoTable, so the .rpt
        ' must contain a table of that name.
        rptlogo.Tables(0).Rows.Add(New Object() {logoImageContent})
        rpt.Database.Tables("LogoTable").SetDataSource(rptlogo.Tables(0))
        Return True
    End Function


    ''' <summary>
    ''' Chooses the report of typeRapport, binds the layout's logo, then fills it and writes it to
    ''' directExportFilename as PDF (direct export) or shows it in the viewer window.
    ''' Nothing is shown when the layout cannot be loaded: ajusteMiseEnPage has said why.
    ''' </summary>
    Public Sub afficherRapport()
        Dim rapport As ReportDocument = choisirRapport()
        If rapport Is Nothing Then Exit Sub

        If Not ajusteMiseEnPage(rapport, typeLogo) Then
            Exit Sub
        End If

        remplirEtAfficher(rapport)
    End Sub

    ''' <summary>
    ''' The report of typeRapport, with the tables it reads, its logo type and its data file;
    ''' Nothing for a key it does not know.
    ''' </summary>
    Public Function choisirRapport() As ReportDocument
        Dim rapport As ReportDocument

        Select Case typeRapport
            Case "EvalCouts", "EvalCoutsSansQt", "EvalCoutsSousTotal"
                rpt = New RptDetails
                rapport = rpt
                ' Only "EvalCoutsSansQt" hides quantities, and only "EvalCoutsSousTotal" turns on
                ' subtotals. For example, "EvalCouts" gives montrerQte True and montrerSousTotal
                ' False.
                rapport.SetParameterValue("montrerQte", typeRapport <> "EvalCoutsSansQt")
                rapport.SetParameterValue("montrerPrix", True)
                rapport.SetParameterValue("montrerSousTotal", typeRapport = "EvalCoutsSousTotal")
            Case "EvalCoutsSansCouts"
                rptSansCouts = New RptDetailsSansCouts
                rapport = rptSansCouts
            Case "EvalCoutsSansCoutsNiQt"
                rptSansCoutsNiQt = New RptDetailsSansCoutsNiQt
                rapport = rptSansCoutsNiQt
            Case "CoutPC"
                rptCoutPC = New RptCoutPC
                rapport = rptCoutPC
            Case "Categ", "CategPaquet", "CategResume"
                rptCategories = New RptCategs
                rapport = rptCategories
            Case "CategDivRpt"
                rptCategsDivs = New RptCategsDivs
                rapport = rptCategsDivs
            Case "RptCategsDivsTotauxSeulement"
                rptCategsDivsTotauxSeulement = New RptCategsDivsTotauxSeulement
                rapport = rptCategsDivsTotauxSeulement
            Case "Resume", "ResumeSansDetails", "ResumeContrat"
                rptResume = New ReportClass With {.ResourceName = typeRapport & ".rpt"}
                rapport = rptResume
                ' One Resume row: the project's sums, taken as updateStatusBar takes them, and its rates.
                Dim noeud As Node
                Dim coutTotal As New Cout
                ' Only the top-level nodes of Pieces are walked; each adds its CoutNoeud plus its
                ' CoutEnfants to the total.
                For i As Integer = 0 To fenetrePrin.Pieces.Nodes.Count - 1
                    noeud = fenetrePrin.Pieces.Nodes(i).Tag
                    coutTotal += noeud.CoutNoeud + noeud.CoutEnfants
                Next
                Dim pourcentTPS, pourcentTVQ, pourcentTaxes, pourcentSignature, pourcentMiTravaux As Double
                Dim ancienneMethode As Boolean
                Dim numeroTPS As String = "", numeroTVQ As String = ""
                ' The tax rates, method flag and registration numbers all come back through ByRef
                ' arguments.
                fenetrePrin.facade.getTaxes(pourcentTPS, pourcentTVQ, pourcentTaxes, ancienneMethode, numeroTPS, numeroTVQ)
                fenetrePrin.facade.getVersements(pourcentSignature, pourcentMiTravaux)
                Dim donneesResume As New DatasetResume
                donneesResume._Resume.AddResumeRow(coutTotal.Mat, coutTotal.MD, coutTotal.Div, coutTotal.Total, fenetrePrin.pourcentAdmin, fenetrePrin.pourcentProfit, pourcentTPS, pourcentTVQ,
                                                   ancienneMethode, fenetrePrin.pourcentDepr, fenetrePrin.pourcentFrais, numeroTPS, numeroTVQ, pourcentSignature, pourcentMiTravaux)
                rapport.SetDataSource(donneesResume._Resume)
            Case "RapportNotes"
                rptNotes = New RptNotes
                rapport = rptNotes
                ' From here on, each case sets its own table list, so remplirEtAfficher queries
                ' only those tables.
                tables = {"PiecesEtNiveaux", "Notes", "InfosGenerales"}
            Case "Photos"
                rapport = New RptImages
                tables = {"PiecesEtNiveaux", "Images", "InfosGenerales"}
            Case "Page couverture"
                rptCouv = New RptCouverture
                rapport = rptCouv
                tables = {"InfosGenerales", "Contacts"}
                typeLogo = "couverture"
            Case "RapportContacts"
                rapport = New ReportClass With {.ResourceName = "RapportContacts.rpt"}
                tables = {"InfosGenerales", "Contacts"}
            Case "Formes"
                rapport = New ReportClass With {.ResourceName = "Formes.rpt"}
                tables = {"PiecesEtNiveaux", "ResultatsEtAjustements", "Murs", "Dimensions"}
            Case "BDItems"
                rapport = New RptBdItems
                tables = {"Categories", "SousCategories", "Items", "CoutsItems", "TempsItems"}
                ' This changes the data file for this instance only; later calls on the same
                ' instance keep reading items.bdi.
                baseDonnees = VarGlob.currentDirectory & "\db\items.bdi"
            Case "rtffile"
                ' A Word file chosen for the combined PDF: its text becomes the report's one table.
                rapport = New ReportClass With {.ResourceName = Path.GetFileName(rtfFilename)}
                ' With an empty list, remplirEtAfficher opens the data file but runs no query.
                tables = {}
                Dim texte As New DataTable("Texte")
                texte.Columns.Add("Texte")
                Using rtf As New RichTextBox
                    ' LoadFile reads the file as RTF, and each line of the control's text becomes
                    ' one row.
                    rtf.LoadFile(rtfFilename)
                    For Each ligne As String In rtf.Lines
                        texte.Rows.Add(ligne)
                    Next
                End Using
                rapport.SetDataSource(texte)
            Case Else
                ' No report will follow, so the progress window is hidden here; afficherRapport
                ' stops when it gets Nothing.
                VarGlob.pb.Hide()
                Return Nothing
        End Select
        Return rapport
    End Function

    ''' <summary>
    ''' What follows the layout check: fills the report's tables from the data file, then writes it
    ''' to directExportFilename as PDF (direct export) or shows it in the viewer window.
    ''' </summary>
    Public Sub remplirEtAfficher(ByVal rapport As ReportDocument)
        Dim donnees As New DataSet
        ' This connection string uses the Mono SQLite provider's format, with the file path taken
        ' from baseDonnees.
        Dim connexion As New SqliteConnection("URI=file:" & baseDonnees & ",version=3")
        connexion.Open()
        For Each table As String In tables
            Dim adaptateur As New SqliteDataAdapter
            adaptateur.SelectCommand = connexion.CreateCommand
            ' Table names come only from the tables array. Each result fills a DataTable under its
            ' own name in donnees.
            adaptateur.SelectCommand.CommandText = "SELECT * FROM " & table
            adaptateur.Fill(donnees, table)
            adaptateur.Dispose()
        Next
        ' The rows are now in memory, so the connection is closed before the data is bound.
        connexion.Close()
        connexion.Dispose()
        rapport.SetDataSource(donnees)
        VarGlob.pb.Hide()

        If directExportPdf Then
            rapport.ExportToDisk(ExportFormatType.PortableDocFormat, directExportFilename)
            ' After export the report is closed. In the viewer path it stays open, and Form1's
            ' Closing handler disposes it.
            rapport.Close()
        Else
            viewerform.CrystalReportViewer1.ReportSource = rapport
            viewerform.Text = typeRapport
            viewerform.Show()
        End If
    End Sub

End Class
