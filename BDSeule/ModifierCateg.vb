' Adds and deletes categories and subcategories in the SQLite contacts database and mirrors each
' change in an externally supplied two-level UltraTree. Root nodes are keyed by NoCategorie, and
' child nodes by "category.subcategory". Activating a node, or switching the add mode, fills
' InsererSousText with the parent category whose key goes in its Tag. The add button then reads
' that Tag when inserting a subcategory, and the delete button reads node keys to build its
' DELETE.
Imports Mono.Data.SqliteClient
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinGrid
Public Class ModifierCateg

    ''' <summary>
    ''' Created in Load and opened and closed around each add or delete, so no connection stays open
    ''' between clicks.
    ''' </summary>
    Private SQLConn As SqliteConnection
    Private SQLComm As SqliteCommand
    Private SQLRead As SqliteDataReader
    ''' <summary>
    ''' Must be assigned by the caller before the form loads, because Load attaches the
    ''' AfterActivate handler to it.
    ''' </summary>
    Public Arbre As UltraTree
    ''' <summary>
    ''' Its text is stored as the Type column of each new top-level category.
    ''' </summary>
    Public TypeAgendaCombo As UltraCombo

    Private Sub ModifierCateg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SQLConn = New SqliteConnection("URI=file:" & _
                Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & _
                "\Gartetec\db\contacts.bdc,version=3")

        AddHandler Arbre.AfterActivate, AddressOf Arbre_AfterActivate
    End Sub

    ''' <summary>
    ''' A root node offers itself as parent and a child offers its own parent. In category mode
    ''' (index 0) the box shows "N/A" and its Tag is left unchanged.
    ''' </summary>
    Private Sub Arbre_AfterActivate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs)
        Dim NoeudActuel As UltraTreeNode
        NoeudActuel = e.TreeNode
        If NoeudActuel.IsRootLevelNode Then
            If OptionCategSCateg.CheckedIndex = 0 Then
                InsererSousText.Text = "N/A"
            Else
                InsererSousText.Text = NoeudActuel.Text
                InsererSousText.Tag = NoeudActuel.Key
            End If
        ElseIf OptionCategSCateg.CheckedIndex = 0 Then
            InsererSousText.Text = "N/A"
        Else
            InsererSousText.Text = NoeudActuel.Parent.Text
            InsererSousText.Tag = NoeudActuel.Parent.Key
        End If
    End Sub

    ''' <summary>
    ''' Re-running the activation logic keeps the parent box in step when only the mode changes and
    ''' the same node stays active.
    ''' </summary>
    Private Sub OptionCategSCateg_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCategSCateg.ValueChanged
        If Arbre IsNot Nothing Then
            If Arbre.ActiveNode IsNot Nothing Then
                Arbre_AfterActivate(Nothing, New Infragistics.Win.UltraWinTree.NodeEventArgs(Arbre.ActiveNode))
            End If
        End If
    End Sub

    Private Sub AjouterBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjouterBouton.Click
        Dim Cle As String
        If NomAjoutText.Text = "" Then
            MessageBox.Show("Vous devez entrer un nom avant d'ajouter", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If OptionCategSCateg.CheckedIndex = 0 Then  'On ajoute un item de 1re génération
            SQLConn.Open()
            SQLComm = SQLConn.CreateCommand
            ' Single quotes are doubled so a name like O'Neil stays inside its SQL literal.
            SQLComm.CommandText = "INSERT INTO Categories(NomCategorie, Type) VALUES('" & _
                        NomAjoutText.Text.Replace("'", "''") & "','" & TypeAgendaCombo.Text.Replace("'", "''") & "')"
            SQLComm.ExecuteNonQuery()
            ' Only the first row of this descending order is read, so the row with the highest
            ' ROWID is taken as the one just inserted.
            SQLComm.CommandText = "SELECT NoCategorie FROM Categories ORDER BY ROWID DESC"
            SQLRead = SQLComm.ExecuteReader()
            If SQLRead.Read Then
                Cle = SQLRead("NoCategorie")
                Arbre.Nodes.Add(Cle, NomAjoutText.Text).LeftImages.Add(IconesArbre.Images(34))
                Arbre.ActiveNode = Arbre.GetNodeByKey(Cle)
                Arbre.ActiveNode.Selected = True
                Arbre.ActiveNode.BringIntoView()
            End If
            SQLRead.Close()
            SQLRead.Dispose()

            SQLConn.Close()
        Else 'On ajoute un item de 2e génération
            ' Tag stays Nothing until a node has been activated in subcategory mode.
            If InsererSousText.Tag Is Nothing Then
                MessageBox.Show("Vous devez choisir une catégorie avant d'ajouter", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            SQLConn.Open()
            SQLComm = SQLConn.CreateCommand
            SQLComm.CommandText = "INSERT INTO SousCategories(NomSousCategorie, NoCategorie) VALUES('" & _
                        NomAjoutText.Text.Replace("'", "''") & "'," & _
                         CInt(InsererSousText.Tag).ToString & ")"
            SQLComm.ExecuteNonQuery()
            SQLComm.CommandText = "SELECT NoSousCategorie FROM SousCategories ORDER BY ROWID DESC"
            SQLRead = SQLComm.ExecuteReader()
            If SQLRead.Read Then
                Cle = SQLRead("NoSousCategorie")
                ' For example, parent Tag 3 and a new NoSousCategorie of 12 give the key "3.12",
                ' which SupprimerBouton_Click later splits.
                Cle = Convert.ToString(InsererSousText.Tag) & "." & Cle
                ' The Tag is the parent node's key, so the new child lands under that category.
                Arbre.GetNodeByKey(InsererSousText.Tag).Nodes.Add(Cle, NomAjoutText.Text)     'Cle au format ##.##
                Arbre.ActiveNode = Arbre.GetNodeByKey(Cle)
                Arbre.ActiveNode.Selected = True
                Arbre.ActiveNode.BringIntoView()
            End If
            SQLRead.Close()
            SQLRead.Dispose()

            SQLConn.Close()
        End If

        ' Reached only after a successful branch, because the validation exits above leave the
        ' typed name in place.
        NomAjoutText.Text = ""
    End Sub

    Private Sub SupprimerBouton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupprimerBouton.Click
        If Arbre.ActiveNode Is Nothing Then Exit Sub
        Dim Dialogue As New CustomDialog
        Dialogue.Message.Text = "Désirez-vous vraiment supprimer '" & Arbre.ActiveNode.Text & "'? Des adresses seront peut-être perdues."
        ' Only a Yes answer deletes anything, and the database row is removed before the tree
        ' node.
        If Dialogue.ShowDialog = DialogResult.Yes Then
            If Arbre.ActiveNode.IsRootLevelNode Then    'Il s'agit d'un noeud de 1re génération
                SQLConn.Open()
                SQLComm = SQLConn.CreateCommand
                ' Root keys are plain NoCategorie numbers, so the key is used directly as the id.
                SQLComm.CommandText = "DELETE FROM Categories WHERE NoCategorie = " & _
                            Arbre.ActiveNode.Key
                SQLComm.ExecuteNonQuery()
                SQLConn.Close()
            Else       'Il s'agit d'un noeud de 2e génération
                SQLConn.Open()
                SQLComm = SQLConn.CreateCommand
                SQLComm.CommandText = "DELETE FROM SousCategories WHERE NoSousCategorie = " & _
                        Arbre.ActiveNode.Key.Split(".")(1)
                SQLComm.ExecuteNonQuery()
                SQLConn.Close()
            End If
            If Arbre.ActiveNode IsNot Nothing Then
                Arbre.ActiveNode.Remove()
                ' With at least one root left, the first root becomes active, so the tree still
                ' has a current node after the deletion.
                If Arbre.Nodes.Count > 0 Then
                    Arbre.ActiveNode = Arbre.Nodes(0)       'Il peut y avoir perte de focus si on supprime le seul enregistrement
                    Arbre.ActiveNode.Selected = True
                    Arbre.ActiveNode.BringIntoView()
                End If
            End If
        End If
    End Sub

End Class
