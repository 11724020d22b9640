' These MainBase form handlers work on the Pieces tree, whose nodes carry a Node object in their
' Tag, and on the active node's activity grid in fenetreProprietesPiece, mostly through the facade
' object. They replace a unit cost across checked activities, switch the active node between
' graphic and text mode, and copy one node's activities into the active node from the BarreCalcul
' explorer bar or delete that node while delete mode is on. They also start or restore a separate
' contacts process over a loopback TCP socket, and import or export the item, contacts and
' calculation-sheet database files under the db folder. Each import or export borrows
' OpenFileDialog1 or SaveFileDialog1 and then puts back the project-file settings, because those
' dialogs are shared with project opening and saving.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinDataSource
Imports System.Net.Sockets
Imports System.Text
Imports System.Net
Imports System.Threading
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports System.Globalization
Imports Infragistics.Win
Imports System.IO
Imports Infragistics.Win.UltraWinEditors
Imports System.Reflection
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinCalcManager
Imports Infragistics.Win.UltraWinCalcManager.FormulaBuilder
Imports Infragistics.Documents.Excel

Partial Public Class MainBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks up to three levels of itemsData rows and builds dotted activity numbers. A checked top
    ''' row adds its own Numero and its children are skipped. Under an unchecked top row, a checked
    ''' child adds "Numero.NumeroSansPrefixe", and an unchecked child adds its checked
    ''' grandchildren. For example, unchecked top 3 with unchecked child 2 and checked grandchild 5
    ''' gives "3.2.5". Returns 0 when nothing is checked, otherwise the value from
    ''' facade.changeCoutUniProj.
    ''' </summary>
    Friend Function RemplacerToutCoutMD(ByRef itemsData As UltraDataSource, ByVal nouveauTaux As Double) As Integer
        ' A NumberFormatInfo built with New has invariant settings, so the number parts are
        ' written the same way whatever the user's culture is.
        Dim nfi As New System.Globalization.NumberFormatInfo()
        Dim numerosActivite As New List(Of String)
        Dim descriptionsActivite As New List(Of String)
        Dim nbItems = 0
        For Each ultraDataRow As UltraDataRow In itemsData.Rows()
            If Not ultraDataRow.GetCellValue("Checked") Then
                ' The nonzero child band count works as True here; GetChildRows(0) reads the first
                ' child band.
                If ultraDataRow.Band.ChildBands.Count Then
                    For Each ultraDataRow2 As UltraDataRow In ultraDataRow.GetChildRows(0)
                        If Not ultraDataRow2.GetCellValue("Checked") Then
                            ' Only this third level is read: grandchildren are taken only when
                            ' checked, and the code goes no deeper.
                            For Each ultraDataRow1 As UltraDataRow In ultraDataRow2.GetChildRows(0)
                                If CBool(ultraDataRow1.GetCellValue("Checked")) Then
                                    numerosActivite.Add(CInt(ultraDataRow.GetCellValue("Numero")).ToString(nfi) & "." & CInt(ultraDataRow2.GetCellValue("NumeroSansPrefixe")).ToString(nfi) & "." & CInt(ultraDataRow1.GetCellValue("NumeroSansPrefixe")).ToString(nfi))
                                    nbItems += 1
                                End If
                            Next
                        Else
                            numerosActivite.Add(CInt(ultraDataRow.GetCellValue("Numero")).ToString(nfi) & "." & CInt(ultraDataRow2.GetCellValue("NumeroSansPrefixe")).ToString(nfi))
                            nbItems += 1

                        End If

                    Next
                End If
            Else
                numerosActivite.Add(CInt(ultraDataRow.GetCellValue("Numero")).ToString(nfi))
                ' Descriptions are added only for checked top-level rows, so descriptionsActivite
                ' can be shorter than numerosActivite and the two lists don't match index for
                ' index.
                descriptionsActivite.Add(CStr(ultraDataRow.GetCellValue("Nom")))
                nbItems += 1
            End If
        Next

        ' With nothing checked, the facade is never called and the active node's activities stay
        ' as they are.
        If nbItems = 0 Then
            Return 0
        Else
            ' setListeActivites before the change and getListeActivites after it wrap the cost
            ' replacement on the active node's Activites list and the properties grid.
            facade.setListeActivites(CType(Pieces.ActiveNode.Tag, Node).Activites, fenetreProprietesPiece.TableauActivites)
            ' Flattens the whole tree: each root node is added, then toutesLesNodes adds its
            ' descendants to the same list, which is handed to the facade as an array.
            Dim listeDups As New ArrayList
            Dim noeud As UltraTreeNode
            For Each noeud In Pieces.Nodes
                listeDups.Add(noeud)
                toutesLesNodes(noeud, listeDups)
            Next
            ' Assigning to the function name sets the return value, and the grid refresh and total
            ' adjustment below still run before the function returns.
            RemplacerToutCoutMD = facade.changeCoutUniProj(Me, numerosActivite, descriptionsActivite, listeDups.ToArray, nouveauTaux)
            facade.getListeActivites(fenetreProprietesPiece.DataActivites, CType(Pieces.ActiveNode.Tag, Node).Activites)
            fenetreProprietesPiece.AjusteTotalActivites()
        End If
    End Function


    ''' <summary>
    ''' BeforeCheckStateChanged fires before the check flips, so the requested state is the negation
    ''' of the current Checked. Setting e.Cancel keeps the checkbox as it was.
    ''' </summary>
    Friend Sub ModeGraphique_BeforeCheckStateChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ModeGraphique.BeforeCheckStateChanged
        If Pieces.ActiveNode IsNot Nothing Then

            Dim nouvelleValeur As Boolean = Not (ModeGraphique.Checked)

            ' Nothing happens when the active node already holds the requested mode.
            If CType(Pieces.ActiveNode.Tag, Node).ModeGraphique <> nouvelleValeur Then

                If nouvelleValeur Then
                    ScreenShotShape.Visible = True
                    CType(Pieces.ActiveNode.Tag, Node).ModeGraphique = True
                    ' Entering graphic mode drops the node's dimensions and empties both dimension
                    ' grids, then recomputes the results and the window title.
                    CType(Pieces.ActiveNode.Tag, Node).Dimensions.Clear()
                    Me.Dimensions.Rows.Clear()
                    Me.DimensionsPiPo.Rows.Clear()
                    calculeResultats()
                    Me.updateResultatsEtAju()
                    ajusteTitreFenProp(Pieces.ActiveNode)
                    fenetreProprietesPiece.LieuGraphique.Enabled = True
                Else
                    Dim boiteDialogue = New CustomDialog
                    boiteDialogue.Xpic.Visible = False
                    boiteDialogue.Message.Text = "Si vous basculez vers le mode textuel, les changements faits en mode graphique seront perdus. Continuer?"
                    ' Any answer other than Yes cancels the switch, so the node keeps its
                    ' screenshots and walls.
                    If boiteDialogue.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                        ScreenShotShape.Visible = False
                        CType(Pieces.ActiveNode.Tag, Node).ModeGraphique = False
                        CType(Pieces.ActiveNode.Tag, Node).ScreenShotForme = Nothing
                        CType(Pieces.ActiveNode.Tag, Node).ScreenShotFormeBW = Nothing
                        ' Leaving graphic mode discards both screenshots and replaces the wall
                        ' list with a new empty ArrayList.
                        CType(Pieces.ActiveNode.Tag, Node).listeMurs = New ArrayList
                        ScreenShotShape.Image = Nothing
                        fenetreProprietesPiece.LieuGraphique.Enabled = False
                        calculeResultats()
                        Me.updateResultatsEtAju()
                    Else
                        e.Cancel = True
                    End If
                End If
                ' Quantities are adjusted only when the switch actually happened.
                If Not e.Cancel Then
                    fenetreProprietesPiece.ajusterQuantitePiece(True)
                End If
            End If

        End If
    End Sub


    ''' <summary>
    ''' Passes Nothing for both arguments, so FeuilleCalcul_Click has to work without a sender or
    ''' event args.
    ''' </summary>
    Friend Sub AjoutPorteBarreBouton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AjoutPorteBarreBouton.Click
        FeuilleCalcul_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' BarreCalcul_ItemClick looks up each item key as a Pieces node key, so the items loaded here
    ''' must use tree node keys.
    ''' </summary>
    Public Sub loadPortesEtFenetres()
        facade.loadPortesEtFenetres(BarreCalcul)
    End Sub


    ''' <summary>
    ''' The mode is read from the toggle button's colour. SupprimerPorte_Click sets Color.Red (R =
    ''' 255) for delete mode and otherwise sets the system control colour.
    ''' </summary>
    Friend Sub BarreCalcul_ItemClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles BarreCalcul.ItemClick


        If SupprimerPorte.Appearance.BackColor.R = 255 Then
            ' Delete mode removes the tree node, records its key in nodesDeletees and drops the
            ' bar item, then enables Enregistrer so the deletion can be saved.
            Pieces.GetNodeByKey(e.Item.Key).Remove()
            nodesDeletees.Add(e.Item.Key)
            Me.BarreCalcul.Groups(0).Items.Remove(e.Item)

            Me.UltraToolbarsManager1.Tools("Enregistrer").SharedProps.Enabled = True

        Else
            resetFiltre()

            facade.setListeActivites( _
                CType(Pieces.ActiveNode.Tag, Node).Activites, _
                    fenetreProprietesPiece.TableauActivites)
            ' The source activities come from the tree node whose key matches the clicked item,
            ' and they are inserted into the active node.
            Dim activitesAImporter As ArrayList = CType(Pieces.GetNodeByKey(CStr(e.Item.Key)).Tag, Node).Activites

            Dim nbActivitesImportees As Integer = 0
            pb.Message.Text = "Importation en cours..."
            pb.UltraProgressBar1.Value = 0
            pb.Show()
            ' DoEvents lets the progress window paint before the loop, which runs on the UI
            ' thread.
            Application.DoEvents()
            pb.UltraProgressBar1.Value = 0

            Dim indexActivite As Integer = 0

            ' Insertion starts just after the active grid row, or at position 0 when no row is
            ' active.
            If fenetreProprietesPiece.TableauActivites.ActiveRow IsNot Nothing Then
                indexActivite = fenetreProprietesPiece.TableauActivites.ActiveRow.Index + 1
            End If


            Dim cpt As Integer
            For cpt = 0 To activitesAImporter.Count - 1
                ' The bar advances by 100 / count each time, and the Integer assignment rounds the
                ' result. With 3 activities it goes 33, then 66.33 → 66, then 99.33 → 99, which is
                ' capped to 91.
                Dim valeur As Integer = System.Convert.ToDouble(pb.UltraProgressBar1.Value) + (100 / System.Convert.ToDouble(activitesAImporter.Count))
                If valeur > 91 Then
                    valeur = 91
                End If
                pb.UltraProgressBar1.Value = valeur
                ' Each activity goes in at indexActivite with number nextNoActivite. Both are then
                ' advanced, so the next one lands right after it with a fresh number.
                facade.importerActivite(CType(Pieces.ActiveNode.Tag, Node).Activites, indexActivite, _
                    activitesAImporter(cpt), nextNoActivite)
                ajusteFiltre(CType(activitesAImporter(cpt), activiteSimple).categItem, 1)
                nextNoActivite += 1
                indexActivite += 1
                nbActivitesImportees += 1
            Next
            pb.Hide()
            ' An empty source node imports nothing, and the quantity adjustment is skipped.
            If nbActivitesImportees > 0 Then
                fenetreProprietesPiece.ajusterQuantitePiece(False)
            End If
            ' Clears the current selection so that only the last imported row is selected below.
            For I As Integer = 0 To Me.fenetreProprietesPiece.TableauActivites.Selected.Rows.Count - 1
                Me.fenetreProprietesPiece.TableauActivites.Selected.Rows(I).Selected = False
            Next
            ' indexActivite - 1 is the last inserted row. It is skipped when indexActivite is 0,
            ' which happens when no row was active and nothing was imported, and the row count
            ' check keeps the index in range.
            If indexActivite <> 0 And (indexActivite - 1) < fenetreProprietesPiece.TableauActivites.Rows.Count Then


                Me.fenetreProprietesPiece.TableauActivites.Rows(indexActivite - 1).Activate()
                Me.fenetreProprietesPiece.TableauActivites.Rows(indexActivite - 1).Selected = True


            End If


        End If

    End Sub


    Friend Sub SupprimerPorte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SupprimerPorte.Click


        ' Toggles delete mode. The red colour set here is what BarreCalcul_ItemClick tests, and
        ' the label shows while the mode is on.
        If SupprimerPorte.Appearance.BackColor.R = 255 Then
            SupprimerPorte.Appearance.BackColor = System.Drawing.SystemColors.Control
            ModeSuppressionPorte.Visible = False
        Else
            SupprimerPorte.Appearance.BackColor = Color.Red
            ModeSuppressionPorte.Visible = True
            ModeSuppressionPorte.Text = "Mode suppression actif"
        End If
    End Sub
    ''' <summary>
    ''' The running address books. Off Windows Mono runs a managed program under its own name, so the
    ''' processes whose command line names GartetecTask.exe are taken.
    ''' </summary>
    Private Function processusContacts() As System.Diagnostics.Process()
        ' On Windows the process name is matched without its extension.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then Return System.Diagnostics.Process.GetProcessesByName("GartetecTask")
        Return System.Diagnostics.Process.GetProcesses().Where(Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("GartetecTask.exe")).ToArray()
    End Function
    ''' <summary>
    ''' Starts the contacts executable from the application folder when none is running. The process
    ''' list is then read again, so a process just started counts. With exactly one running, a
    ''' connection is made to loopback port 8000 and "RestoreWindow" is sent. With two or more
    ''' running, nothing is sent.
    ''' </summary>
    Public Sub ouvrirFenetreContact()
        If (processusContacts().Length = 0) Then
            System.Diagnostics.Process.Start(Path.Combine(Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location), "GartetecTask.exe"))
        End If
        If (processusContacts().Length = 1) Then
            ' Waits for the helper's message loop to become idle before trying to connect.
            processusContacts()(0).WaitForInputIdle()
            Dim ownClient As TcpClient = New TcpClient
            Dim connected As Boolean = False
            ' There is no retry limit: the connection is tried every 2 seconds until the helper's
            ' listener accepts it.
            Do While connected = False
                Try
                    ownClient.Connect(IPAddress.Loopback, 8000)
                    connected = True
                Catch ex As Exception
                    Thread.Sleep(2000)
                End Try
            Loop
            Dim renetStream As NetworkStream
            renetStream = ownClient.GetStream()
            Dim command As Byte()
            Dim howToSayThings As New ASCIIEncoding()
            ' The command is sent as plain ASCII with no terminator or length prefix, and closing
            ' the stream ends the message.
            command = howToSayThings.GetBytes("RestoreWindow")
            renetStream.Write(command, 0, command.Length)
            renetStream.Close()
            ownClient.Close()
        End If
    End Sub

    ''' <summary>
    ''' Places the shared calculator at the editor's bottom-right corner in screen coordinates. Its
    ''' position, editor and editor type must all be set before boutonClick.
    ''' </summary>
    Friend Sub aju_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Dim aju As Infragistics.Win.UltraWinEditors.UltraTextEditor
        aju = CType(sender, UltraTextEditor)
        calcuGlob.locationVoulue = aju.PointToScreen(New Point(aju.Width, aju.Height))
        calcuGlob.editeur = aju
        calcuGlob.typeEditeur = "Text"
        calcuGlob.boutonClick()

    End Sub

    ''' <summary>
    ''' Ctrl+Shift+R opens the notebook dialog with the shared facade, and Ctrl+Shift+D resets the
    ''' costs of every tree node. e.Handled stays False so the key still reaches other handlers.
    ''' </summary>
    Friend Sub frmPrin_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        If e.KeyCode = Keys.R And e.Control And e.Shift Then
            Dim noteBook As New BlocNote
            noteBook.facade = facade
            noteBook.ShowDialog()
        ElseIf e.KeyCode = Keys.D And e.Control And e.Shift Then
            'Efface tous les couts des nodes
            Dim listeDups As New ArrayList
            Dim noeud As UltraTreeNode
            For Each noeud In Pieces.Nodes
                listeDups.Add(noeud)
                toutesLesNodes(noeud, listeDups)
            Next

            ' Every node, nested ones included, gets new Cout objects for its own and its
            ' children's costs and is marked dirty so the reset is saved.
            For Each node2 As UltraTreeNode In listeDups
                CType(node2.Tag, Node).CoutEnfants = New Cout
                CType(node2.Tag, Node).CoutNoeud = New Cout
                CType(node2.Tag, Node).dirty = True
            Next
            MessageBox.Show("Le cout des nodes a été mis à zéro")
        End If
        e.Handled = False
    End Sub

    ''' <summary>
    ''' After confirmation, reads the first 40 characters of the chosen file. An SQLite header with
    ''' a .bdi name replaces db\items.bdi. A .csv name with "Categorie" in those characters goes to
    ''' facade.importItemsAsExcel. Anything else is refused.
    ''' </summary>
    Public Sub importeBD()
        Dim boiteDialogue = New CustomDialog
        boiteDialogue.Xpic.Visible = False
        boiteDialogue.Message.Text = "Attention: La base de données d'items actuelle sera écrasée, voulez-vous continuer?"
        boiteDialogue.ShowDialog()
        If boiteDialogue.DialogResult = Windows.Forms.DialogResult.Yes Then
            Me.OpenFileDialog1.DefaultExt = "bdi"
            Me.OpenFileDialog1.Filter = "Bases de données Bâtisoft (*.bdi)|*.bdi|Tous les fichiers (*.*)|*.*"
            Me.OpenFileDialog1.Title = "Importer une base de données d'items..."

            If Me.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Try
                    ' ISO-8859-1 maps each byte to one character, so the binary SQLite header
                    ' reads as its literal text "SQLite format 3".
                    Dim reader As New StreamReader(Me.OpenFileDialog1.FileName, System.Text.Encoding.GetEncoding("ISO-8859-1"))
                    ' The array holds 41 characters and at most 40 are read; unread slots stay as
                    ' null characters, which doesn't affect StartsWith.
                    Dim buffer(40) As Char
                    Dim newString As String
                    reader.Read(buffer, 0, 40)
                    newString = New String(buffer)
                    reader.Close()

                    ' The item-adding window is hidden before its database may be replaced.
                    If fenetreAjoutItem.Visible Then
                        fenetreAjoutItem.Hide()
                    End If
                    ' Both tests must pass, and EndsWith here compares case-sensitively, so the
                    ' extension must be lower-case.
                    If newString.StartsWith("SQLite format 3") And OpenFileDialog1.FileName.EndsWith(".bdi") Then
                        ' Overwrite is True, so the current item database is replaced in place.
                        File.Copy((OpenFileDialog1.FileName), VarGlob.currentDirectory & "\db\items.bdi", True)
                        MessageBox.Show("L'importation s'est terminée avec succès", "Importation terminée")

                    ElseIf OpenFileDialog1.FileName.EndsWith(".csv") And newString.Trim.Contains("Categorie") Then
                        facade.importItemsAsExcel(Me.OpenFileDialog1.FileName)
                        Windows.Forms.MessageBox.Show("L'importation s'est terminée avec succès", "Importation terminée")

                    Else : Windows.Forms.MessageBox.Show("Erreur lors de l'ouverture du fichier - Ce fichier n'est pas une base de données d'items", "Erreur")
                    End If

                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Erreur lors de l'ouverture du fichier. Si le fichier est ouvert dans Excel, vous devez le fermer. " & ex.Message, "Erreur")

                End Try


            End If

            ' Restored only when the user confirmed, but whether or not a file was chosen or the
            ' import succeeded.
            Me.OpenFileDialog1.DefaultExt = "bfx"
            Me.OpenFileDialog1.Filter = "Projets Bâtisoft (*.bfx)|*.bfx|Tous les fichiers (*.*)|*.*"
            Me.OpenFileDialog1.Title = "Ouvrir un projet..."
            ' Categories are reloaded after either import path, and also after a refused file.
            fenetreAjoutItem.loadCategories()
        End If

    End Sub
    Public Sub exporteBD()
        Me.SaveFileDialog1.DefaultExt = "bdi"
        Me.SaveFileDialog1.Filter = "Bases de données Bâtisoft (*.bdi)|*.bdi|Tous les fichiers (*.*)|*.*"
        Me.SaveFileDialog1.Title = "Enregistrer la base de données d'items sous..."


        If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The test has no dot, so any name ending in "csv" goes to the facade export and every
            ' other name gets a raw copy of db\items.bdi.
            If Me.SaveFileDialog1.FileName.EndsWith("csv") Then
                facade.exportItemsAsExcel(Me.SaveFileDialog1.FileName)
                Windows.Forms.MessageBox.Show("La base de données a été exportée avec succès", "Exportation terminée")
            Else
                Try
                    File.Copy(VarGlob.currentDirectory & "\db\items.bdi", (Me.SaveFileDialog1.FileName), True)
                    Windows.Forms.MessageBox.Show("La base de données a été exportée avec succès", "Exportation terminée")
                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Erreur lors de l'enregistrement", "Erreur")

                End Try
            End If
        End If

        Me.SaveFileDialog1.DefaultExt = "bfx"
        ' The project save filter is restored without the all-files entry, as in the other export
        ' methods.
        Me.SaveFileDialog1.Filter = "Projets Bâtisoft (*.bfx)|*.bfx"
        Me.SaveFileDialog1.Title = "Enregistrer sous..."

    End Sub

    ''' <summary>
    ''' Confirms, then stops the running contacts process (only when exactly one is found) before
    ''' replacing db\contacts.bdc with a file whose first characters carry the SQLite header.
    ''' </summary>
    Public Sub importeContacts()
        Dim boiteDialogue = New CustomDialog
        boiteDialogue.Xpic.Visible = False
        boiteDialogue.Message.Text = "Attention: Le carnet d'adresses actuel sera écrasé, voulez-vous continuer?"
        boiteDialogue.ShowDialog()
        If boiteDialogue.DialogResult = Windows.Forms.DialogResult.Yes Then
            Me.OpenFileDialog1.DefaultExt = "bdc"
            Me.OpenFileDialog1.Filter = "Carnets d'adresses Bâtisoft (*.bdc)|*.bdc|Tous les fichiers (*.*)|*.*"
            Me.OpenFileDialog1.Title = "Importer un carnet d'adresses..."

            If Me.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                'kill le processus GartetecTask

                Dim localByName As Process() = processusContacts()
                If (localByName.Length = 1) Then
                    localByName(0).Kill()
                End If

                Try
                    Dim reader As New StreamReader(Me.OpenFileDialog1.FileName, System.Text.Encoding.GetEncoding("ISO-8859-1"))
                    Dim buffer(25) As Char
                    Dim newString As String
                    ' Only 20 characters are read, which is enough to hold the 15-character header
                    ' text.
                    reader.Read(buffer, 0, 20)
                    newString = New String(buffer)
                    reader.Close()

                    If newString.StartsWith("SQLite format 3") And OpenFileDialog1.FileName.EndsWith(".bdc") Then
                        File.Copy((Me.OpenFileDialog1.FileName), VarGlob.currentDirectory & "\db\contacts.bdc", True)
                        Windows.Forms.MessageBox.Show("L'importation s'est terminée avec succès", "Importation terminée")
                    Else
                        Windows.Forms.MessageBox.Show("Erreur lors de l'ouverture du fichier - Ce fichier n'est pas un carnet d'adresses", "Erreur")
                    End If

                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Erreur lors de l'ouverture du fichier, n'oublier pas de le fermer dans Excel", "Erreur")

                End Try

            End If

            Me.OpenFileDialog1.DefaultExt = "bfx"
            Me.OpenFileDialog1.Filter = "Projets Bâtisoft (*.bfx)|*.bfx|Tous les fichiers (*.*)|*.*"
            Me.OpenFileDialog1.Title = "Ouvrir un projet..."
        End If
    End Sub

    ''' <summary>
    ''' Copies db\contacts.bdc to the chosen path. Unlike exporteBD, it shows no message on success.
    ''' </summary>
    Public Sub exporteContacts()
        Me.SaveFileDialog1.DefaultExt = "bdc"
        Me.SaveFileDialog1.Filter = "Carnets d'adresses Bâtisoft (*.bdc)|*.bdc|Tous les fichiers (*.*)|*.*"
        Me.SaveFileDialog1.Title = "Enregistrer le carnet d'adresses sous..."


        If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try
                File.Copy(VarGlob.currentDirectory & "\db\contacts.bdc", (Me.SaveFileDialog1.FileName), True)

            Catch ex As Exception
                Windows.Forms.MessageBox.Show("Erreur lors de l'enregistrement", "Erreur")

            End Try
        End If

        Me.SaveFileDialog1.DefaultExt = "bfx"
        Me.SaveFileDialog1.Filter = "Projets Bâtisoft (*.bfx)|*.bfx"
        Me.SaveFileDialog1.Title = "Enregistrer sous..."

    End Sub
    ''' <summary>
    ''' Same header check as the other imports, here for a .bdf file copied over db\fcalcul.bdf.
    ''' Afterwards the wizard tree is refreshed and shown.
    ''' </summary>
    Public Sub importeFcalcul()
        Dim boiteDialogue = New CustomDialog
        boiteDialogue.Xpic.Visible = False
        boiteDialogue.Message.Text = "Attention: La feuille de calcul actuelle sera écrasée, voulez-vous continuer?"
        boiteDialogue.ShowDialog()

        If boiteDialogue.DialogResult = Windows.Forms.DialogResult.Yes Then
            Me.OpenFileDialog1.DefaultExt = "bdf"
            Me.OpenFileDialog1.Filter = "Feuilles de calcul Bâtisoft (*.bdf)|*.bdf|Tous les fichiers (*.*)|*.*"
            Me.OpenFileDialog1.Title = "Importer une feuille de calcul..."

            If Me.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Try
                    Dim reader As New StreamReader(Me.OpenFileDialog1.FileName, System.Text.Encoding.GetEncoding("ISO-8859-1"))
                    Dim buffer(25) As Char
                    Dim newString As String
                    reader.Read(buffer, 0, 20)
                    newString = New String(buffer)
                    reader.Close()
                    If fenetreAjoutItem.Visible Then
                        fenetreAjoutItem.Hide()
                    End If
                    If newString.StartsWith("SQLite format 3") And OpenFileDialog1.FileName.EndsWith(".bdf") Then
                        File.Copy((Me.OpenFileDialog1.FileName), VarGlob.currentDirectory & "\db\fcalcul.bdf", True)
                        Windows.Forms.MessageBox.Show("L'importation s'est terminée avec succès", "Importation terminée")
                    Else
                        Windows.Forms.MessageBox.Show("Erreur lors de l'ouverture du fichier - Ce fichier n'est pas une feuille de calcul", "Erreur")
                    End If

                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Erreur lors de l'ouverture du fichier", "Erreur")

                End Try

            End If

            Me.OpenFileDialog1.DefaultExt = "bfx"
            Me.OpenFileDialog1.Filter = "Projets Bâtisoft (*.bfx)|*.bfx|Tous les fichiers (*.*)|*.*"
            Me.OpenFileDialog1.Title = "Ouvrir un projet..."
            ' Runs whenever the user confirmed, even if the file dialog was cancelled or the
            ' import was refused.
            fenetreWiz.refreshArbre()
            fenetreWiz.ShowDialog()
        End If

    End Sub
    Public Sub exporteFcalcul()
        Me.SaveFileDialog1.DefaultExt = "bdf"
        Me.SaveFileDialog1.Filter = "Feuilles de calcul Bâtisoft (*.bdf)|*.bdf|Tous les fichiers (*.*)|*.*"
        Me.SaveFileDialog1.Title = "Enregistrer la feuille de calcul sous..."


        If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try
                ' dumpHD runs before the copy inside the same Try, so a failure in either one
                ' shows the same save error.
                fenetreWiz.dumpHD()
                File.Copy(VarGlob.currentDirectory & "\db\fcalcul.bdf", (Me.SaveFileDialog1.FileName), True)


            Catch ex As Exception
                Windows.Forms.MessageBox.Show("Erreur lors de l'enregistrement", "Erreur")

            End Try
        End If

        Me.SaveFileDialog1.DefaultExt = "bfx"
        Me.SaveFileDialog1.Filter = "Projets Bâtisoft (*.bfx)|*.bfx"
        Me.SaveFileDialog1.Title = "Enregistrer sous..."

    End Sub


    ''' <summary>
    ''' Any tree deletion marks both searches as new and refreshes the check display.
    ''' </summary>
    Friend Sub Pieces_AfterDelete(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pieces.AfterDelete
        nouvelleRecherche = True
        nouvelleRechercheQte = True
        rafraichitVerif()
    End Sub


    ''' <summary>
    ''' Changing the cost type forces the quantity search to start over.
    ''' </summary>
    Friend Sub ComboTypeCout_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTypeCout.AfterCloseUp
        nouvelleRechercheQte = True
    End Sub

    ''' <summary>
    ''' When the editor's Tag holds a number, the text is replaced by that value formatted "N2"
    ''' (1234.5 shows as "1,234.50" under en-US) and selected so typing overwrites it. CDbl throws
    ''' if Tag isn't numeric.
    ''' </summary>
    Friend Sub QteRecherchee_AfterEnterEditMode(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QteRecherchee.AfterEnterEditMode
        If CType(sender, UltraWinEditors.UltraTextEditor).Tag IsNot Nothing Then
            CType(sender, UltraWinEditors.UltraTextEditor).Text = CDbl(CType(sender, UltraWinEditors.UltraTextEditor).Tag).ToString("N2")
            CType(sender, UltraWinEditors.UltraTextEditor).SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Same behaviour as QteRecherchee, for the replacement quantity editor.
    ''' </summary>
    Friend Sub QteRemplacee_AfterEnterEditMode(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QteRemplacee.AfterEnterEditMode
        If CType(sender, UltraWinEditors.UltraTextEditor).Tag IsNot Nothing Then
            CType(sender, UltraWinEditors.UltraTextEditor).Text = CDbl(CType(sender, UltraWinEditors.UltraTextEditor).Tag).ToString("N2")
            CType(sender, UltraWinEditors.UltraTextEditor).SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Same Tag-to-"N2" formatting and select-all, for the searched cost editor.
    ''' </summary>
    Friend Sub CoutRecherche_AfterEnterEditMode(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoutRecherche.AfterEnterEditMode
        If CType(sender, UltraWinEditors.UltraTextEditor).Tag IsNot Nothing Then
            CType(sender, UltraWinEditors.UltraTextEditor).Text = CDbl(CType(sender, UltraWinEditors.UltraTextEditor).Tag).ToString("N2")
            CType(sender, UltraWinEditors.UltraTextEditor).SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Same Tag-to-"N2" formatting and select-all, for the replacement cost editor.
    ''' </summary>
    Friend Sub CoutRemplace_AfterEnterEditMode(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoutRemplace.AfterEnterEditMode
        If CType(sender, UltraWinEditors.UltraTextEditor).Tag IsNot Nothing Then
            CType(sender, UltraWinEditors.UltraTextEditor).Text = CDbl(CType(sender, UltraWinEditors.UltraTextEditor).Tag).ToString("N2")
            CType(sender, UltraWinEditors.UltraTextEditor).SelectAll()
        End If
    End Sub

End Class
