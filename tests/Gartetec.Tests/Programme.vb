Imports Gartetec
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' The program as a user meets it: a new user's folders in a temp folder (%APPDATA% and My
''' Documents), the data laid there as on a first run, and the main window joined as MainProjet's
''' load handler joins it once the licence is valid.
''' </summary>
Public Class Programme
    Public Shared Racine As String

    ''' <summary>
    ''' A new user: empty folders, %APPDATA%\Gartetec made from the DevAppData that the build lays
    ''' beside the program, as MainProjet does on its first run.
    ''' </summary>
    Public Shared Sub NouvelUtilisateur()
        Racine = Path.Combine(Path.GetTempPath(), "gartetec-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Racine)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Racine, "config"))
        Environment.SetEnvironmentVariable("HOME", Racine)
        VarGlob.currentDirectory = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Gartetec")
        FileIO.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DevAppData", "Gartetec"), VarGlob.currentDirectory)
        VarGlob.autosaveFolderGlob = Path.Combine(Racine, "Sauvegardes")
        VarGlob.repertoireRecent = Racine
        ' One test process makes far more licence-service calls than a session of the program (every error
        ' it shows reports itself with logErrorAsync); Mono keeps two connections a host by default.
        Net.ServicePointManager.DefaultConnectionLimit = 50
    End Sub

    ''' <summary>
    ''' The program's main window, a MainProjet, begun behind the licence check: its load handler
    ''' (PfrmPrin_Load, which checks the licence first) is taken off before it is shown, and what that
    ''' handler joins past "licenceValide = True" is joined here, on a new project. Runs on the forms' thread.
    ''' </summary>
    Public Shared Function Demarrer() As MainProjet
        NouvelUtilisateur()
        ' The program sets fr-CA on its forms' thread; under Mono an Invoke runs with the caller's culture.
        Dim culture As New Globalization.CultureInfo("fr-ca")
        culture.NumberFormat.NumberDecimalDigits = 2
        Threading.Thread.CurrentThread.CurrentCulture = culture
        Dim fen As MainProjet = Nothing
        Ui.Executer(Sub()
                        ' As in a new process, no window of an earlier test is left open.
                        For Each ancienne As Form In Application.OpenForms.Cast(Of Form).ToList()
                            ancienne.Dispose()
                        Next
                        fen = New MainProjet()
                        GetType(Control).GetEvent("HandleCreated").RemoveEventHandler(fen, [Delegate].CreateDelegate(GetType(EventHandler), fen,
                            GetType(MainProjet).GetMethod("PfrmPrin_Load", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)))
                        VarGlob.pb = New Progres With {.Owner = fen}
                        VarGlob.calcuGlob = New Calcu()
                        fen.Show()
                        fen.ModeCombo.DataBind()
                        fen.ModeCombo.Rows(0).Activate()
                        fen.TaxesMDCombo.DataBind()
                        fen.TaxesMDCombo.Rows(0).Activate()
                        fen.facade = New FacadeControleur(VarGlob.currentDirectory & "\db\projet.db")
                        fen.facade.fenetrePrin = fen
                        ' From here on, as PfrmPrin_Load past the licence check.
                        VarGlob.calcuGlob.xMax = fen.Size.Width
                        VarGlob.calcuGlob.yMax = fen.Size.Height
                        fen.ModeCombo_AfterCloseUp(Nothing, Nothing)
                        fen.ChampRechercheCombo.DataBind()
                        fen.ChampRechercheCombo.Rows(0).Activate()
                        fen.FiltreCombo.DataBind()
                        fen.FiltreCombo.Rows(0).Activate()
                        fen.Pieces.DrawFilter = fen.UltraTree_DropHightLight_DrawFilter
                        Dim cultureHtCal As New Globalization.CultureInfo("fr-ca")
                        Dim cultureHtPo As New Globalization.CultureInfo("fr-ca")
                        cultureHtCal.NumberFormat.CurrencySymbol = "'"
                        cultureHtCal.NumberFormat.CurrencyPositivePattern = 1
                        cultureHtPo.NumberFormat.CurrencySymbol = Chr(34)
                        cultureHtPo.NumberFormat.CurrencyPositivePattern = 1
                        For Each mesure In {"Longueur", "Largeur", "Hauteur", "Murs int."}
                            fen.DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns(mesure & "Pi").FormatInfo = cultureHtCal
                            fen.DataGridDimensionsPiPo.DisplayLayout.Bands(0).Columns(mesure & "Po").FormatInfo = cultureHtPo
                        Next
                        fen.Pieces.Override.SortComparer = New NodeCompare()
                        For Each aju In {fen.aju_surfacePlancher, fen.aju_surfacePlafond, fen.aju_surfaceMurs, fen.aju_perimetre}
                            aju.Tag = 0
                            aju.Value = 0
                        Next
                        ValideEntree.ValideAjustement(fen.aju_surfacePlafond, fen.aju_surfacePlafond.Tag, fen.MoinsAjuPlafond, fen.PlusAjuPlafond, MainBase.UNITESSURFACE)
                        ValideEntree.ValideAjustement(fen.aju_surfacePlancher, fen.aju_surfacePlancher.Tag, fen.MoinsAjuPlancher, fen.PlusAjuPlancher, MainBase.UNITESSURFACE)
                        ValideEntree.ValideAjustement(fen.aju_surfaceMurs, fen.aju_surfaceMurs.Tag, fen.MoinsAjuMurs, fen.PlusAjuMurs, MainBase.UNITESSURFACE)
                        ValideEntree.ValideAjustement(fen.aju_perimetre, fen.aju_perimetre.Tag, fen.MoinsAjuPerimetre, fen.PlusAjuPerimetre, MainBase.UNITESLONG)
                        VarGlob.nomFichierGlob = ""
                        fen.UltraToolbarsManager1.Tools("Enregistrer sous...").SharedProps.Enabled = False
                        fen.UltraToolbarsManager1.Tools("InfoProjet").SharedProps.Enabled = False
                        For Each menu In {"Rapports", "Affichage", "Outils", "Édition"}
                            For Each item As ButtonTool In DirectCast(fen.UltraToolbarsManager1.Tools(menu), PopupMenuTool).Tools
                                item.SharedProps.Enabled = False
                            Next
                        Next
                        fen.Text = "Gartetec"
                        fen.fenetreProprietesPiece = New ProprietesPiece()
                        fen.fenetreProprietesPiece.MdiParent = fen
                        fen.fenetreProprietesPiece.facade = fen.facade
                        fen.fenetreProprietesPiece.fenetrePrin = fen
                        fen.facade.getCategories(fen.fenetreProprietesPiece.DataCategories)
                        For Each categorie In fen.fenetreProprietesPiece.DataCategories.Rows
                            categorie.SetCellValue("Icone", fen.IconesBarreItem.Images(Math.Min(CInt(categorie.GetCellValue("Numero")), fen.IconesBarreItem.Images.Count - 1)))
                            fen.FiltreData.Rows.Add(categorie.GetCellValue("Nom"), categorie.GetCellValue("Numero"), categorie.GetCellValue("Icone"))
                        Next
                        fen.fenetreAjoutItem = New AjoutItem2()
                        fen.fenetreAjoutItem.facade = fen.facade
                        fen.fenetreAjoutItem.fenetrePrin = fen
                        fen.fenetreAjoutItem.fenetreProprietesPiece = fen.fenetreProprietesPiece
                        fen.fenetreAjoutItem.Owner = fen
                        fen.fenetreAjoutItem.loadCategories()
                        fen.fenOuverture = New OuvertureProjet()
                        fen.fenImages = New Images() With {.typeImages = "Division", .facade = fen.facade, .fenetrePrin = fen, .Owner = fen,
                            .FormBorderStyle = FormBorderStyle.FixedToolWindow, .StartPosition = FormStartPosition.Manual, .Location = New Point(205, 75)}
                        fen.fenNotes = New Notes() With {.typeImages = "Division", .facade = fen.facade, .Owner = fen,
                            .StartPosition = FormStartPosition.Manual, .Location = New Point(205, 75)}
                        fen.ComboTypeCout.Text = "Matériel"
                        fen.ComboGardeRobe.Text = ""
                        fen.fenetreWiz = New MainFCalcul()
                        fen.fenetreWiz.vraieFenetrePrin = fen
                        fen.fenetreWiz.vraieFenetreProprietesPiece = fen.fenetreProprietesPiece
                        fen.fenetreWiz.Show()
                        fen.fenetreWiz.Close()
                        AddHandler fen.aju_surfacePlancher.EditorButtonClick, AddressOf fen.aju_EditorButtonClick
                        AddHandler fen.aju_perimetre.EditorButtonClick, AddressOf fen.aju_EditorButtonClick
                        AddHandler fen.aju_surfaceMurs.EditorButtonClick, AddressOf fen.aju_EditorButtonClick
                        AddHandler fen.aju_surfacePlafond.EditorButtonClick, AddressOf fen.aju_EditorButtonClick
                        fen.nouveauProjet(False)
                        fen.updateStatusBar()
                    End Sub)
        Return fen
    End Function

    ''' <summary>
    ''' Clicks a tool of the menus or toolbars, as the user does.
    ''' </summary>
    Public Shared Sub Cliquer(ByVal fen As MainBase, ByVal cle As String, ByVal ParamArray reponses() As Action(Of Form))
        Ui.Executer(Sub() fen.UltraToolbarsManager1_ToolClick(fen.UltraToolbarsManager1, New ToolClickEventArgs(fen.UltraToolbarsManager1.Tools(cle), Nothing)), reponses)
    End Sub
    ''' <summary>
    ''' One value read by plain SQL from a data file (the working copy's projet.db when none is named).
    ''' </summary>
    Public Shared Function Lire(ByVal fichier As String, ByVal sql As String) As Object
        Using cnt As New Mono.Data.SqliteClient.SqliteConnection("URI=file:" & fichier & ",version=3")
            cnt.Open()
            Using cmd = cnt.CreateCommand()
                cmd.CommandText = sql
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Shared Function Lire(ByVal sql As String) As Object
        Return Lire(Path.Combine(VarGlob.currentDirectory, "db", "projet.db"), sql)
    End Function
End Class
