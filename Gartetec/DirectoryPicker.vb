' A folder picker that shows the MyDocuments folder, an optional "Estimations Gartetec" folder and
' every logical drive as root nodes of an UltraTree, then loads subfolders lazily. Each folder
' node gets a placeholder child so it shows an expander, and populateNode swaps the placeholders
' for real subfolders when a node is expanded or selected. Selecting a readable folder stores its
' path in repertoireChoisi, enables OK and counts its .bfx files. In photo mode the form also
' offers folder creation and in-place renaming, and each rename is carried out on disk.
Imports System.Windows.Forms
Imports Infragistics
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win
Imports System.IO
Imports System.Management

Public Class DirectoryPicker
    Public repertoireChoisi$
    ''' <summary>
    ''' Read only in the HandleCreated handler, so it must be set before the form's window is
    ''' created.
    ''' </summary>
    Public modePhotos As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs on HandleCreated, so the photo-mode layout is applied before the tree is first filled.
    ''' </summary>
    Private Sub DirectoryPicker_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        If modePhotos = True Then
            NbProjets.Visible = False
            FichiersDeType.Visible = False
            NouveauRepertoire.Visible = True
            ArbreRepertoires.Override.LabelEdit = DefaultableBoolean.True
        End If

        populateTree()
    End Sub
    Public Sub populateTree()
        ArbreRepertoires.Nodes.Clear()
        Dim dir$

        dir$ = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim mainNode As UltraTreeNode = ArbreRepertoires.Nodes.Add()
        mainNode.DataKey = dir$
        mainNode.Text = "Mes documents"
        mainNode.LeftImages.Add(ImageList1.Images(8))
        ' The placeholder only makes the node expandable; populateNode clears it before adding the
        ' real subfolders.
        mainNode.Nodes.Add().Text = "DummyNode"


        ' This root is added only when the folder exists.
        dir$ = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & "Estimations Gartetec"
        If Directory.Exists(dir$) Then
            Dim projectNode As UltraTreeNode = ArbreRepertoires.Nodes.Add()
            projectNode.DataKey = dir$
            projectNode.Text = "Estimations Gartetec"
            projectNode.LeftImages.Add(ImageList1.Images(8))
            projectNode.Nodes.Add().Text = "DummyNode"

        End If

        Dim lecteurs$()
        lecteurs$ = Directory.GetLogicalDrives
        For Each dir In lecteurs$
            Dim drivtype As String
            ' Removing the backslash turns "C:\" into "C:", which matches the Win32_LogicalDisk
            ' DeviceID form.
            drivtype = GetDriveType(dir.Replace("\", ""))
            Dim driveNode As UltraTreeNode = ArbreRepertoires.Nodes.Add()
            driveNode.Text = dir
            ' dir$ and dir are the same loop variable, so DataKey is the drive root, e.g. "C:\".
            driveNode.DataKey = dir$
            ' The type code "0"-"6" is used directly as the image index, so ImageList1 slots 0 to
            ' 6 must follow that order; slots 7 and 8 hold the folder images.
            driveNode.LeftImages.Add(ImageList1.Images.Item(Convert.ToInt32(drivtype)))
            driveNode.Nodes.Add().Text = "DummyNode"
        Next dir
    End Sub
    Public Function GetDriveType(ByVal DriveLetter As String) As String
        ' If the WMI query fails, execution carries on with the result unset, and Case Else then
        ' turns it into "0"; codes outside 0-6 also become "0", which keeps the image index in
        ' range.
        On Error Resume Next
        Dim disk As New ManagementObject("win32_logicaldisk.deviceid=""" + DriveLetter + """")
        disk.Get()
        GetDriveType = disk("DriveType").ToString
        Select Case GetDriveType
            Case "0" ' Unknown
            Case "1" ' no root dir
            Case "2" ' disquette
            Case "3" ' disque dur
            Case "4" ' réseau 
            Case "5" ' cdrom
            Case "6" ' ram disk 
            Case Else
                GetDriveType = "0"
        End Select
        disk = Nothing
        Return GetDriveType
    End Function
    ''' <summary>
    ''' Children are rebuilt on every expansion, so folders created or removed on disk show up when
    ''' the node is reopened.
    ''' </summary>
    Private Sub ArbreRepertoires_BeforeExpand(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTree.CancelableNodeEventArgs) Handles ArbreRepertoires.BeforeExpand
        If e.TreeNode IsNot Nothing Then
            populateNode(e.TreeNode)
        End If
    End Sub

    Private Sub UltraTree1_AfterSelect(ByVal sender As Object, ByVal e As SelectEventArgs) Handles ArbreRepertoires.AfterSelect
        If e.NewSelections.Count > 0 Then

            ' When the folder can't be read (an empty drive, say), the selection falls back to the
            ' first root node instead of keeping the bad node.
            If populateNode(e.NewSelections(0)) = True Then
                NomRepertoire.Text = e.NewSelections(0).Text
                OK.Enabled = True
                Dim files() As String
                Try
                    ' Only .bfx files directly in the folder are counted; if the listing fails,
                    ' the previous count stays on screen.
                    files = System.IO.Directory.GetFiles(e.NewSelections(0).DataKey, "*.bfx")
                    NbProjets.Text = files.Length
                    ' A zero count is shown in red.
                    If NbProjets.Text = "0" Then
                        NbProjets.Appearance.ForeColor = Color.Red
                    Else
                        NbProjets.Appearance.ForeColor = Color.Black
                    End If
                Catch ex As System.Exception
                End Try
                repertoireChoisi = e.NewSelections(0).DataKey
            Else
                If ArbreRepertoires.Nodes.Count > 0 Then
                    ArbreRepertoires.Nodes(0).Selected = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Children are cleared first, so a failed read leaves the node with neither children nor a
    ''' placeholder. The function returns True even when the folder has no subfolders.
    ''' </summary>
    Public Function populateNode(ByRef n As Infragistics.Win.UltraWinTree.UltraTreeNode) As Boolean


        Dim dir$()
        n.Nodes.Clear()
        Try
            dir$ = Directory.GetDirectories(n.DataKey)
        Catch ex As System.Exception
            MessageBox.Show("Lecture impossible sur le périphérique spécifié", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        If Not dir$ Is Nothing Then
            For Each d In dir
                Dim projectNode As Infragistics.Win.UltraWinTree.UltraTreeNode
                projectNode = n.Nodes.Add()
                projectNode.DataKey = d$
                projectNode.Text = IO.Path.GetFileName(d$)
                projectNode.LeftImages.Add(ImageList1.Images(7))
                ' Every subfolder gets its own placeholder so that it can be expanded later.
                projectNode.Nodes.Add().Text = "DummyNode"
            Next
        End If
        Return True
    End Function
   
    ''' <summary>
    ''' Picks the first free name: "Nouveau dossier", then "Nouveau dossier (1)", "(2)" and so on;
    ''' if the first two already exist, "(2)" is created.
    ''' </summary>
    Private Sub NouveauRepertoire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NouveauRepertoire.Click
        If ArbreRepertoires.SelectedNodes.Count > 0 Then
            Dim titre$ = "Nouveau dossier"
            Dim numero As Integer
            Try
                numero = 0
                If Directory.Exists(ArbreRepertoires.SelectedNodes(0).DataKey & "\" & titre$) Then
                    numero = 1
                    titre$ = "Nouveau dossier" & " (" & numero.ToString & ")"
                    While Directory.Exists(ArbreRepertoires.SelectedNodes(0).DataKey & "\" & titre$)
                        numero += 1
                        titre$ = "Nouveau dossier" & " (" & numero.ToString & ")"
                    End While
                End If
                Directory.CreateDirectory(ArbreRepertoires.SelectedNodes(0).DataKey & "\" & titre$)

            Catch ex As System.Exception
                MessageBox.Show("Impossible de créer le répertoire")
                Exit Sub
            End Try

            Dim projectNode As Infragistics.Win.UltraWinTree.UltraTreeNode
            ' The new node gets no placeholder, because the folder was just created empty.
            projectNode = ArbreRepertoires.SelectedNodes(0).Nodes.Add()
            projectNode.DataKey = ArbreRepertoires.SelectedNodes(0).DataKey & "\" & titre$
            projectNode.Text = titre$
            projectNode.LeftImages.Add(ImageList1.Images(7))
            With projectNode.Parent
                .Expanded = True
                Dim UltraTreeNode As UltraTreeNode
                ' The new node is found again by its text and put into edit mode, so the user's
                ' typed name reaches ValidateLabelEdit, which renames the folder.
                For Each UltraTreeNode In .Nodes
                    If UltraTreeNode.Text = titre$ Then
                        UltraTreeNode.Selected = True
                        ArbreRepertoires.ActiveNode = UltraTreeNode
                        UltraTreeNode.BeginEdit()
                    End If
                Next
            End With
        End If
    End Sub

    Private Sub ArbreRepertoires_ValidateLabelEdit(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.ValidateLabelEditEventArgs) Handles ArbreRepertoires.ValidateLabelEdit
        ' The comparison is on the upper-cased original text, so these three names are kept in any
        ' letter case.
        If e.OriginalText.ToUpper = "WINDOWS" Or e.OriginalText.ToUpper = "PROGRAM FILES" Or e.OriginalText.ToUpper = "ESTIMATIONS GARTETEC" Then
            e.LabelEditText = e.OriginalText
            Exit Sub
        End If

        If Directory.Exists(e.Node.DataKey) Then
            Dim fichier$ = e.LabelEditText
            ' Characters that Windows forbids in file names are stripped, e.g. "a:b?" becomes
            ' "ab".
            fichier$ = fichier$.Replace("\", "")
            fichier$ = fichier$.Replace("/", "")
            fichier$ = fichier$.Replace(":", "")
            fichier$ = fichier$.Replace("?", "")
            fichier$ = fichier$.Replace("*", "")
            fichier$ = fichier$.Replace(Chr(34), "")
            fichier$ = fichier$.Replace("<", "")
            fichier$ = fichier$.Replace(">", "")
            fichier$ = fichier$.Replace("|", "")
            Try
                ' The old path is rebuilt from the parent folder and the label text from before
                ' the edit.
                Directory.Move(Directory.GetParent(e.Node.DataKey).ToString & "\" & e.OriginalText, Directory.GetParent(e.Node.DataKey).ToString & "\" & fichier$)
                e.Node.DataKey = Directory.GetParent(e.Node.DataKey).ToString & "\" & fichier$
                e.Node.Selected = True
                e.Node.Text = fichier$
                e.LabelEditText = fichier$
                ' Re-running the selection handler updates repertoireChoisi and the file count to
                ' the new path.
                UltraTree1_AfterSelect(ArbreRepertoires, New SelectEventArgs(ArbreRepertoires.SelectedNodes))
            Catch ex As System.Exception
                ' If the move fails, the label goes back to its old text, so the tree still
                ' matches the disk.
                e.LabelEditText = e.OriginalText
                MessageBox.Show("Impossible de renommer le répertoire")
            End Try
        End If
    End Sub
End Class
