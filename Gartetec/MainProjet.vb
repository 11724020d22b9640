' Starts the estimating application's main window, enforces a single running copy and a valid
' licence, and builds the shared child windows before opening a recovered, command-line or new
' project. A 15-minute timer hands work to a background task that copies the working database into
' a dated backup folder and trims old backups. Preferences and the recent-file list travel through
' prefs.xml, which lectureFichierIni reads at startup and the Closing handler writes back with the
' same element names. The statelastexec file holds "0" while a session runs and "1" after a normal
' close, so a "0" found at the next start offers to recover the last project.
Imports System.IO
Imports System.Xml.XPath
Imports System.Xml
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinStatusBar
Imports Microsoft.Win32
Imports System.Globalization
Imports Infragistics.Win.UltraWinToolbars
Imports System.Timers

Partial Public Class MainProjet
    Inherits Gartetec.MainBase

    ''' <summary>
    ''' Splash window shown during startup; the Closing path of lectureFichierIni also closes it, so
    ''' it must exist before that function runs.
    ''' </summary>
    Private spl As Splash
    ''' <summary>
    ''' Set only after the licence check; when False the Closing handler skips writing prefs.xml and
    ''' the other shutdown steps.
    ''' </summary>
    Private licenceValide As Boolean
    ''' <summary>
    ''' Updated at startup and after each autosave that completes without an exception.
    ''' </summary>
    Private lastAutoSave As Date
    Private autosaveTimer As System.Timers.Timer

    ''' <summary>
    ''' Runs on a thread-pool task started by AutosaveTimerElapsed, not on the UI thread. Any
    ''' exception is swallowed, so a failed backup leaves lastAutoSave unchanged and nothing is
    ''' shown to the user.
    ''' </summary>
    Sub autosave()
        Try
            dumpHD()

            ' Création du répertoire d'accueil pour aujourd'hui
            Dim nomDossier As String = autosaveFolderGlob & "/" & Date.Now.ToString("yyyy-MM-dd")
            ' One subfolder per calendar day, so all backups taken on the same day land together.
            If Not System.IO.Directory.Exists(nomDossier) Then
                System.IO.Directory.CreateDirectory(nomDossier)
            End If

            ' Sauvegarde du fichier
            Dim nomFichier As String = "backup_" & Date.Now.ToString("yyyy-MM-dd HH_mm_ss") & "_" & nomFichierGlob
            Dim filePath As String = nomDossier & "/" & nomFichier
            Dim newPath = filePath & ".bfx"
            If nomFichierGlob.EndsWith(".bfx") Then
                newPath = filePath
            End If
            ' The copy below uses a relative path, so the process-wide current directory is reset
            ' to currentDirectory first. This is the same database that the facade opens as
            ' currentDirectory\db\projet.db.
            System.IO.Directory.SetCurrentDirectory(currentDirectory)
            System.IO.File.Copy("db\projet.db", newPath, True)

            ' Faire du ménage si les sauvegardes sont trop vieilles
            Dim d As DirectoryInfo = New DirectoryInfo(autosaveFolderGlob)
            ' Counts files in every dated subfolder, not just today's.
            Dim files() As FileInfo = d.GetFiles("*", SearchOption.AllDirectories)
            Dim orderedFiles As IOrderedEnumerable(Of FileInfo) = files.OrderBy(Function(f)
                                                                                    Return f.CreationTime
                                                                                End Function)
            ' Only the single oldest file by creation time is deleted per run. With 13 backups
            ' present, one is removed, leaving 12. Emptied day folders are left in place.
            If orderedFiles.Count > 10 Then
                For Each f In orderedFiles
                    f.Delete()
                    Exit For
                Next
            End If

            lastAutoSave = Date.Now
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Native kernel32 entry point, overloaded by the managed wrapper below. Windows writes the
    ''' short (8.3) form of the path into the StringBuilder, up to the given size.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("kernel32.dll", CharSet:=Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Private Shared Function GetShortPathName(<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> ByRef strLongPath As String, _
                 ByVal objStringBuilder As System.Text.StringBuilder, _
                ByVal intBufferSize As Integer) As Integer
    End Function 'Código de API GetShortPathName

    ''' <summary>
    ''' 256 is used both as the StringBuilder capacity and as the buffer size passed to the native
    ''' call.
    ''' </summary>
    Enum DirectoryPathLength
        WindowsXP = CInt(256)
    End Enum

    ''' <summary>
    ''' Used to turn the ApplicationData path into its short form before building currentDirectory.
    ''' The result is whatever the native call wrote into the buffer, so if it writes nothing, an
    ''' empty string is returned.
    ''' </summary>
    Public Function GetShortPathName(ByVal strPath As String, Optional ByVal enumDirectoryPathLength As DirectoryPathLength = DirectoryPathLength.WindowsXP) As String
        Dim BufferStringBuilder As New System.Text.StringBuilder(CInt(enumDirectoryPathLength))
        Try
            GetShortPathName(strPath, BufferStringBuilder, enumDirectoryPathLength)
        Catch ex As TypeLoadException
            ' No kernel32 off Windows: the long path stands for its short form.
            Return strPath
        End Try
        Return BufferStringBuilder.ToString
    End Function  'Utilizando a API GetShortPathName

    Public Sub New()
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Raised on a timer thread; the autosave itself is pushed onto a separate task so this handler
    ''' returns at once.
    ''' </summary>
    Private Sub AutosaveTimerElapsed(ByVal sender As Object, ByVal e As System.EventArgs)
        Task.Factory.StartNew(New Action(AddressOf autosave))
    End Sub

    <STAThread()> Public Shared Sub Main()
        Application.Run(New MainProjet)
    End Sub

    ''' <summary>
    ''' Tied to HandleCreated rather than Load, so it runs when the window handle exists. The steps
    ''' are ordered: currentDirectory must be set before lectureFichierIni and the facade use it,
    ''' and the splash must exist before lectureFichierIni may close it.
    ''' </summary>
    Private Sub PfrmPrin_Load(ByVal sender As Object, e As System.EventArgs) Handles Me.HandleCreated
        AddHandler Application.ThreadException, AddressOf CatchException ' Catch dialog

        ' Ne pas ouvrir l'application plus d'une fois
        Dim runningProcess As Process = Process.GetCurrentProcess

        ' Matches any process with the same name, not only this executable. Off Windows another managed
        ' program shows under Mono's name, so the processes that Mono runs on Gartetec.exe are taken.
        Dim copies As Process() = If(Environment.OSVersion.Platform = PlatformID.Win32NT, Process.GetProcessesByName(runningProcess.ProcessName), Process.GetProcesses().Where(Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Split(ChrW(0)).ElementAtOrDefault(1) Like "*Gartetec.exe").ToArray())
        ' The returned array includes this process, so more than one entry means another copy is
        ' running. That copy is brought to the front, and this one exits with code -2.
        If copies.Length > 1 Then
            AppActivate(Array.Find(copies, Function(p) p.Id <> runningProcess.Id).Id)
            Environment.Exit(-2)
            Return
        End If

        'init autosave timer
        lastAutoSave = Date.Now
        ' 15 × 60 × 1000 = 900000 ms, so Elapsed fires every 15 minutes. autosaveFolderGlob is set
        ' just below, well before the first tick.
        autosaveTimer = New Timers.Timer(15 * 60 * 1000)
        AddHandler autosaveTimer.Elapsed, AddressOf AutosaveTimerElapsed
        autosaveTimer.Start()
        autosaveFolderGlob = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Estimations Gartetec\Sauvegardes Automatiques"
        If Not System.IO.Directory.Exists(autosaveFolderGlob) Then
            Try
                System.IO.Directory.CreateDirectory(autosaveFolderGlob)
            Catch ex As Exception
                ' The failure is only reported. The timer keeps running, and the swallowed
                ' exceptions in autosave make each later attempt fail silently.
                MessageBox.Show("Impossible de créer le répertoire de sauvegarde automatique. Les projets ne seront pas sauvegardés automatiquement")
            End Try
        End If

        pb = New Progres
        pb.Owner = Me
        pb.TopMost = False
        calcuGlob = New Calcu()


        ' rideau is stretched over the whole form during startup. At the end of this handler it is
        ' shrunk to zero and disposed.
        rideau.Location = New Point(0, 0)
        rideau.Size = New Size(New Point(Me.Size.Width, Me.Size.Height))

        ' Makes the first dock area as wide as ScreenShotShape while keeping its height.
        Dim taille As Size = UltraDockManager1.DockAreas(0).Size
        taille.Width = ScreenShotShape.Width
        UltraDockManager1.DockAreas(0).Size = taille

        ' Scale factor relative to 96 DPI. At 144 DPI it is 1.5, so each status-bar panel below
        ' becomes 1.5 times wider.
        dpiScaleGlob = rideau.CreateGraphics.DpiX / 96
        ' Registry.GetValue returns the default 0 when the value name is missing under an existing
        ' key.
        isTabletModeGlob = Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\Microsoft\Windows\CurrentVersion\ImmersiveShell", "TabletMode", CInt(0))

        spl = New Splash()
        spl.Owner = Me
        ' DoEvents before and after Show lets the splash paint while this handler keeps the UI
        ' thread busy. The same pattern follows each status update.
        Application.DoEvents()
        spl.Show()
        Application.DoEvents()

        ModeCombo.DataBind()
        ModeCombo.Rows(0).Activate()

        TaxesMDCombo.DataBind()
        TaxesMDCombo.Rows(0).Activate()

        ' Determine current directory
        Dim devApplicationDataDirectoryPath = (Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location)) & "\DevAppData\Gartetec"
        ' The short form of the ApplicationData path is used as the base. On first run the folder
        ' is filled by copying DevAppData\Gartetec from beside the executable, which is where the
        ' database, prefs.xml and statelastexec are then read.
        currentDirectory = GetShortPathName(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)) & "\Gartetec"
        If Not IO.Directory.Exists(currentDirectory) Then
            FileIO.FileSystem.CopyDirectory(devApplicationDataDirectoryPath, currentDirectory)
        End If

        ' Lecture du fichier .ini et vérification s'il faut récupérer un projet
        Dim recupererProjets As Boolean = lectureFichierIni()

        ' Valider la licence

        spl.Status.Text = "Validation de la licence..."
        Application.DoEvents()
        repertoirePhotos = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\Estimations Gartetec"
        facade = New FacadeControleur(currentDirectory & "\db\projet.db")
        facade.fenetrePrin = Me
        Dim bLicence As Licence = New Licence
        Dim fini As String = ""
        ' Downloading is attempted only when no licence is present. verifieValide then decides in
        ' every case.
        If Not bLicence.licenceExiste() Then
            bLicence.downloadLicenceEtValide("", "", fini, True, False)
        End If
        If Not bLicence.verifieValide("", True) Then
            licenceValide = False
            ' Closing is posted with BeginInvoke so it runs after this handler returns. With
            ' licenceValide False, the Closing handler skips the prefs and shutdown work but still
            ' writes statelastexec.
            Me.BeginInvoke(New MethodInvoker(AddressOf CloseIt))
            Return
        End If
        licenceValide = True
        spl.afficheLicenceInfo()

        spl.Status.Text = "Initialisation des unités de mesure..."
        Application.DoEvents()

        calcuGlob.xMax = Me.Size.Width
        calcuGlob.yMax = Me.Size.Height
        
        ' Calls the event handler directly with Nothing for both sender and args, so that handler
        ' must not rely on them.
        ModeCombo_AfterCloseUp(Nothing, Nothing)
        ChampRechercheCombo.DataBind()
        ChampRechercheCombo.Rows(0).Activate()
        FiltreCombo.DataBind()
        FiltreCombo.Rows(0).Activate()

        'Masquer la ligne pointillé avec la souris

        Pieces.DrawFilter = UltraTree_DropHightLight_DrawFilter

        ' Appliques les formats de nombre pour les custom cells (Datagrids)
        Dim cultureHtCal As CultureInfo = New CultureInfo("fr-ca")
        ' Two separate fr-CA cultures are needed because each carries its own currency symbol.
        ' Columns ending in Pi get an apostrophe and those ending in Po get a double quote.
        ' Pattern 1 puts the symbol right after the number with no space when a value is formatted
        ' as currency, giving 12' or 5".
        Dim cultureHtPo As CultureInfo = New CultureInfo("fr-ca")
        cultureHtCal.NumberFormat.CurrencySymbol = "'"
        cultureHtCal.NumberFormat.CurrencyPositivePattern = 1
        cultureHtPo.NumberFormat.CurrencySymbol = Chr(34)
        cultureHtPo.NumberFormat.CurrencyPositivePattern = 1
        DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns("LongueurPi").FormatInfo = cultureHtCal
        DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns("LongueurPo").FormatInfo = cultureHtPo
        DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns("LargeurPi").FormatInfo = cultureHtCal
        DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns("LargeurPo").FormatInfo = cultureHtPo
        DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns("HauteurPi").FormatInfo = cultureHtCal
        DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns("HauteurPo").FormatInfo = cultureHtPo
        DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns("Murs int.Pi").FormatInfo = cultureHtCal
        DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns("Murs int.Po").FormatInfo = cultureHtPo

        ' Set after the grid formats, so from here on every number formatted on the UI thread uses
        ' fr-CA rules with 2 decimal digits. The fresh CultureInfo is writable, which is why
        ' NumberDecimalDigits can be changed.
        System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-ca")
        System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalDigits = 2



        ' Trier les arbres par numéro (ordre d'ajout)
        Pieces.Override.SortComparer = New NodeCompare()

        ' Initialisation à 0 pour les textEditor
        aju_surfacePlancher.Tag = 0
        ' The Tags are set before ValideEntree.ValideAjustement, which receives each Tag as an
        ' argument.
        aju_surfacePlafond.Tag = 0
        aju_surfaceMurs.Tag = 0
        aju_perimetre.Tag = 0

        PlancherVal = 0.0
        PlafondVal = 0.0
        MursVal = 0.0
        PerimetreVal = 0.0
        VolumeVal = 0.0

        aju_surfacePlancher.Value = 0
        aju_surfaceMurs.Value = 0
        aju_surfacePlafond.Value = 0
        aju_perimetre.Value = 0

        ' Valider les entrées
        ValideEntree.ValideAjustement(aju_surfacePlafond, aju_surfacePlafond.Tag, MoinsAjuPlafond, PlusAjuPlafond, UNITESSURFACE)
        ValideEntree.ValideAjustement(aju_surfacePlancher, aju_surfacePlancher.Tag, MoinsAjuPlancher, PlusAjuPlancher, UNITESSURFACE)
        ValideEntree.ValideAjustement(aju_surfaceMurs, aju_surfaceMurs.Tag, MoinsAjuMurs, PlusAjuMurs, UNITESSURFACE)
        ValideEntree.ValideAjustement(aju_perimetre, aju_perimetre.Tag, MoinsAjuPerimetre, PlusAjuPerimetre, UNITESLONG)

        ' Pour voir s'il s'agit d'un fichier qui doit être sauvegardé sous un nom
        nomFichierGlob = ""

        spl.Status.Text = "Préparation des outils..."
        Application.DoEvents()

        'Désactivation de la fonctionnalité "Enregistrer" au démarrage
        UltraToolbarsManager1.Tools.Item("Enregistrer sous...").SharedProps.Enabled = False
        'Désactivation de la fonctionnalité "InfoProjet" au démarrage
        UltraToolbarsManager1.Tools.Item("InfoProjet").SharedProps.Enabled = False

        'Désactivation du menu Rapports au démarrage
        For Each item As ButtonTool In DirectCast(UltraToolbarsManager1.Tools("Rapports"), PopupMenuTool).Tools
            ' Each menu entry is cast to ButtonTool by the loop variable, so any other tool type
            ' in these menus would raise InvalidCastException.
            item.SharedProps.Enabled = False
        Next

        'Désactivation du menu Affichage au démarrage
        For Each item As ButtonTool In DirectCast(UltraToolbarsManager1.Tools("Affichage"), PopupMenuTool).Tools
            item.SharedProps.Enabled = False
        Next

        'Désactivation du menu Outils au démarrage
        For Each item As ButtonTool In DirectCast(UltraToolbarsManager1.Tools("Outils"), PopupMenuTool).Tools
            item.SharedProps.Enabled = False
        Next

        'Désactivation du menu Édition au démarrage
        For Each item As ButtonTool In DirectCast(UltraToolbarsManager1.Tools("Édition"), PopupMenuTool).Tools
            item.SharedProps.Enabled = False
        Next

        'Renommer la barre de titre au démarrage
        Me.Text = "Gartetec"
        ' The window title and nomFichierGlob are reset together.
        nomFichierGlob = ""

        fenetreProprietesPiece = New ProprietesPiece()
        fenetreProprietesPiece.MdiParent = Me
        fenetreProprietesPiece.facade = facade
        fenetreProprietesPiece.fenetrePrin = Me
        facade.getCategories(fenetreProprietesPiece.DataCategories)
        For rowNumber As Integer = 0 To fenetreProprietesPiece.DataCategories.Rows.Count - 1
            ' The icon index is capped at the last image. With Numero 12 and 8 images, image 7 is
            ' used.
            Dim imageNo As Integer = Math.Min(CInt(fenetreProprietesPiece.DataCategories.Rows(rowNumber).GetCellValue("Numero")), IconesBarreItem.Images.Count - 1)
            fenetreProprietesPiece.DataCategories.Rows(rowNumber).SetCellValue("Icone", IconesBarreItem.Images(imageNo))
        Next
        ' Copies each category's name, number and freshly assigned icon into FiltreData, so this
        ' must run after the icon loop.
        For rowNumber As Integer = 0 To fenetreProprietesPiece.DataCategories.Rows.Count - 1
            FiltreData.Rows.Add(fenetreProprietesPiece.DataCategories.Rows(rowNumber).GetCellValue("Nom"),
                                fenetreProprietesPiece.DataCategories.Rows(rowNumber).GetCellValue("Numero"),
                                fenetreProprietesPiece.DataCategories.Rows(rowNumber).GetCellValue("Icone"))
        Next

        spl.Status.Text = "Préparation de la base de données d'items..."
        Application.DoEvents()

        ' Création des fenêtres MdiChild qui vont être partagés entre les fenêtres de déparements
        fenetreAjoutItem = New AjoutItem2()
        fenetreAjoutItem.facade = facade
        fenetreAjoutItem.fenetrePrin = Me
        fenetreAjoutItem.fenetreProprietesPiece = fenetreProprietesPiece
        fenetreAjoutItem.Owner = Me
        ' The add-item window is shared and owned by the main form. It must be wired to the facade
        ' and the properties window before loadCategories.
        fenetreAjoutItem.loadCategories()

        fenOuverture = New OuvertureProjet()

        fenImages = New Images()
        fenImages.typeImages = "Division"
        fenImages.facade = facade
        fenImages.fenetrePrin = Me
        fenImages.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        fenImages.StartPosition = FormStartPosition.Manual
        fenImages.Location = New Point(205, 75)
        fenImages.Owner = Me

        fenNotes = New Notes()
        fenNotes.typeImages = "Division"
        fenNotes.facade = facade
        fenNotes.StartPosition = FormStartPosition.Manual
        fenNotes.Location = New Point(205, 75)
        fenNotes.Owner = Me

        For Each panel As UltraStatusPanel In UltraStatusBar1.Panels
            ' Panel widths are multiplied by dpiScaleGlob, which is computed earlier in this
            ' handler.
            panel.Width = panel.Width * dpiScaleGlob
        Next
        ComboTypeCout.Text = "Matériel"
        ComboGardeRobe.Text = ""

        fenetreWiz = New MainFCalcul()
        fenetreWiz.vraieFenetrePrin = Me
        fenetreWiz.vraieFenetreProprietesPiece = fenetreProprietesPiece
        ' The window is shown and closed at once. The object stays referenced, and the Closing
        ' handler later calls its dumpHD and facade.
        fenetreWiz.Show()
        fenetreWiz.Close()

        'Set Wizard handlers
        AddHandler aju_surfacePlancher.EditorButtonClick, AddressOf aju_EditorButtonClick
        AddHandler aju_perimetre.EditorButtonClick, AddressOf aju_EditorButtonClick
        AddHandler aju_surfaceMurs.EditorButtonClick, AddressOf aju_EditorButtonClick
        AddHandler aju_surfacePlafond.EditorButtonClick, AddressOf aju_EditorButtonClick

        ' Si on doit récupérer un projet, récupérer, sinon, on démarre un nouveau projet
        spl.Status.Text = "Lecture de l'état de la dernière session..."
        Application.DoEvents()

        Dim args() As String = System.Environment.GetCommandLineArgs

        ' A requested recovery takes priority over a file given on the command line. Otherwise
        ' args(1) is opened only if "bfx" appears after its first character: "C:\p\maison.bfx"
        ' opens, while a path starting with "bfx" or any other argument starts a new project.
        If recupererProjets Then
            recupererProjet()
        ElseIf System.Environment.GetCommandLineArgs().Length > 1 Then
            If System.Environment.GetCommandLineArgs()(1).IndexOf("bfx") > 0 Then
                ouvrirProjetRecent(System.Environment.GetCommandLineArgs()(1))
            Else
                nouveauProjet(False)
            End If
        Else
            nouveauProjet(False)
        End If

        updateStatusBar()

        spl.Status.Text = "Ouverture d'un nouveau projet..."
        Application.DoEvents()

        If spl.Visible Then
            spl.Close()
        End If

        ' Startup is finished, so the cover is removed and the progress window may stay on top
        ' again.
        rideau.Size = New Size(0, 0)
        rideau.Dispose()
        pb.TopMost = True
    End Sub

    Private Sub CloseIt()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when the user agrees to recover after an abnormal end. Along the way it
    ''' loads the recent directory, licence credentials, filter mode and up to four recent files,
    ''' and marks the session as running.
    ''' </summary>
    Public Function lectureFichierIni() As Boolean
        If System.IO.File.Exists(currentDirectory & "\prefs.xml") Then
            Try
                Dim prefs As XmlDocument = New XmlDocument
                ' Without a resolver, external DTDs or entities referenced by prefs.xml are not
                ' fetched.
                prefs.XmlResolver = Nothing
                prefs.Load(currentDirectory & "\prefs.xml")

                ' A missing RepertoireRecent element makes (0) return Nothing, and the resulting
                ' exception sends control to the Catch. Settings read before a failure stay
                ' applied; later ones are skipped.
                repertoireRecent = prefs.GetElementsByTagName("RepertoireRecent")(0).InnerText
                Dim listRep As System.Xml.XmlNodeList = prefs.GetElementsByTagName("LicenceU")
                If Not listRep Is Nothing And listRep.Count > 0 Then
                    licenceUserGlob = listRep(0).InnerText
                End If
                listRep = prefs.GetElementsByTagName("LicenceP")
                If Not listRep Is Nothing And listRep.Count > 0 Then
                    licencePassMd5Glob = listRep(0).InnerText
                End If
                listRep = prefs.GetElementsByTagName("FiltreMode")
                If Not listRep Is Nothing And listRep.Count > 0 Then
                    ModeCombo.Value = listRep(0).InnerText
                End If

                Dim navig As XPathNavigator = prefs.CreateNavigator
                Dim exprPath As XPathExpression = navig.Compile("/Preferences/FichiersRecents/FichierRecent")
                ' Trie par ordre décroissant de la date
                exprPath.AddSort("@Date", XmlSortOrder.Descending, XmlCaseOrder.None, "", XmlDataType.Number)
                Dim nodIter As XPathNodeIterator
                nodIter = navig.Select(exprPath)

                Dim nom As String
                Dim chemin As String
                Dim [date] As Long
                Dim pos As Integer = 0
                While nodIter.MoveNext
                    chemin = nodIter.Current.GetAttribute("PathFichier", "")
                    nom = nodIter.Current.GetAttribute("NomFichier", "")
                    ' The attribute is converted implicitly to Long; a non-numeric value throws
                    ' and ends the loop through the Catch.
                    [date] = nodIter.Current.GetAttribute("Date", "")
                    DirectCast(UltraToolbarsManager1.Tools.Item("FichiersRecents"), ListTool).ListToolItems.Add(chemin, nom)
                    ' The item is keyed by full path and carries the date as its Value, which the
                    ' Closing handler writes back as a Long.
                    DirectCast(UltraToolbarsManager1.Tools.Item("FichiersRecents"), ListTool).ListToolItems.Item(chemin).Value = [date]
                    pos += 1
                    ' pos reaches 4 after the fourth item, so at most four recent files are
                    ' listed.
                    If pos > 3 Then
                        Exit While
                    End If
                End While

            Catch
                repertoireRecent = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Estimations Gartetec"
            End Try
        Else
            repertoireRecent = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Estimations Gartetec"
        End If

        ' If reading statelastexec fails, state stays Nothing, so no recovery is offered for that
        ' run.
        Dim state As String
        Try ' Valider si c'est pas déjà ouvert
            Dim reader As New IO.StreamReader(currentDirectory & "\statelastexec")
            state = reader.ReadLine
            reader.Close()
        Catch ex As Exception
            MessageBox.Show("Le logiciel est déjà ouvert dans une autre fenêtre")
            Me.Close()
        End Try
        ' Writes "0" to mark a running session. Only the Closing handler writes "1", so a crash
        ' leaves "0" for the next start.
        Dim writer As New IO.StreamWriter(currentDirectory & "\statelastexec")
        writer.Write("0")
        writer.Close()
        ' "0" here means the previous run never reached a normal close.
        If state = "0" Then
            ' Il y a une erreur avec la lecture du fichier INI. Activation du dernier projet.
            If spl.Visible Then
                spl.Close()
            End If
            Dim mCustomDialog As CustomDialog = New CustomDialog()
            mCustomDialog.Xpic.Visible = False
            mCustomDialog.Message.Text = "Le programme s'est terminé anormalement lors de la dernière exécution, voulez-vous récupérer le projet?"
            mCustomDialog.Text = "Récupérer le dernier projet?"
            mCustomDialog.timerNon = True
            mCustomDialog.ShowDialog()
            If mCustomDialog.DialogResult = DialogResult.Yes Then
                Return True
            End If

        End If
        Return False
    End Function

    ''' <summary>
    ''' Cancelling the save prompt cancels the close entirely. statelastexec is set to "1" only when
    ''' the close goes ahead, whether or not the licence was valid.
    ''' </summary>
    Private Sub frmPrin_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyClass.Closing
        If Not demanderPourSauver() Then
            e.Cancel = True
            Exit Sub
        End If
        If licenceValide Then
            If fenetreWiz IsNot Nothing Then
                fenetreWiz.dumpHD()
            End If
            If repertoirePhotosW <> "" Then
                fenetreWiz.facade.setRepertoirePhotos(repertoirePhotosW)
            End If

            ' Sauvegarde changes
            Dim writer As New XmlTextWriter(currentDirectory & "\prefs.xml", Nothing)
            writer.WriteStartDocument(True)
            writer.WriteStartElement("Preferences")
            writer.WriteElementString("RepertoireRecent", repertoireRecent)
            writer.WriteElementString("LicenceU", licenceUserGlob)
            writer.WriteElementString("LicenceP", licencePassMd5Glob)
            writer.WriteElementString("FiltreMode", CStr(ModeCombo.Value))

            writer.WriteStartElement("FichiersRecents")

            For Each item As ListToolItem In DirectCast(UltraToolbarsManager1.Tools.Item("FichiersRecents"), ListTool).ListToolItems
                writer.WriteStartElement("FichierRecent")
                writer.WriteAttributeString("PathFichier", item.Key)
                writer.WriteAttributeString("NomFichier", item.Text)
                ' The Value stored at load time, a Long date, is written back unchanged so the
                ' descending sort works on the next read.
                writer.WriteAttributeString("Date", CStr(CLng(item.Value)))
                writer.WriteEndElement()
            Next
            writer.WriteEndDocument()
            writer.Close()
            ' The flag is set before Close and Dispose so the calculator window can tell a real
            ' shutdown apart from an ordinary close.
            calcuGlob.fermePourVrai = True

            If calcuGlob.Visible Then
                calcuGlob.Close()
            End If
            calcuGlob.Dispose()
        End If

        ' Marks a normal shutdown so the next lectureFichierIni does not offer recovery.
        Dim writer2 As New IO.StreamWriter(currentDirectory & "\statelastexec")
        writer2.Write("1")
        writer2.Close()
    End Sub

End Class
