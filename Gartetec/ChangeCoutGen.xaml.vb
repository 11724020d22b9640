' A WPF dialog that shifts unit costs by a percentage in the item database, the current project,
' or both. Two checkboxes pick the targets and gate the OK button. The percent combo's Tag holds
' the value that OK reads, and it starts at 0.005 when the window loads. OK asks for confirmation,
' negates the value when the minus choice is selected, then hands it to the facade for the
' database and to the main window for the project. The opener must set facade and fenetrePrin
' before OK is used.
Imports System.Windows.Input


Public Class ChangeCoutGen
    ''' <summary>
    ''' Used only when the database checkbox is ticked; fenetrePrin is used for either target.
    ''' </summary>
    Public facade As FacadeControleur
    Public fenetrePrin As MainBase

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)

    End Sub

    ''' <summary>
    ''' Validation runs when the combo loses focus, so pressing Enter in the combo or clicking
    ''' Rectangle1 moves focus away and triggers it.
    ''' </summary>
    Private Sub ComboBox2_LostFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles PercentCombo.LostFocus
        ValideEntree.validePourcentageP1(PercentCombo.Text, PercentCombo.Tag)
    End Sub

    Private Sub Rectangle1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles Rectangle1.MouseDown
        Rectangle1.Focus()
    End Sub

    Private Sub PercentCombo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles PercentCombo.KeyDown
        If e.Key = Key.Enter Then
            Rectangle1.Focus()
        End If
    End Sub

    Private Sub ProjetCheckbox_Checked(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles ProjetCheckbox.Checked, ProjetCheckbox.Unchecked
        EnableOKButton()
    End Sub

    Private Sub BDCheckbox_Checked(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles BDCheckbox.Checked, BDCheckbox.Unchecked
        EnableOKButton()
    End Sub

    ''' <summary>
    ''' OK is enabled only while at least one target is ticked. A Nothing (indeterminate) IsChecked
    ''' counts as unticked.
    ''' </summary>
    Private Sub EnableOKButton()
        If BDCheckbox.IsChecked OrElse ProjetCheckbox.IsChecked Then
            OKButton.IsEnabled = True
        Else
            OKButton.IsEnabled = False
        End If
    End Sub


    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The final Else case means database only, because OK cannot be enabled with neither box
    ''' ticked.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles OKButton.Click
        Dim fenetreConf As New CustomDialog
        Dim percent As Double
        Dim leresult As MsgBoxResult

        fenetreConf.Xpic.Visible = False

        If ProjetCheckbox.IsChecked AndAlso BDCheckbox.IsChecked = False Then
            fenetreConf.Message.Text = "Attention: Cette opération modifiera tous les prix du projet courant, voulez-vous continuer?"
        ElseIf ProjetCheckbox.IsChecked AndAlso BDCheckbox.IsChecked Then
            fenetreConf.Message.Text = "Attention: Cette opération modifiera tous les prix du projet courant et futurs, voulez-vous continuer?"
        Else
            fenetreConf.Message.Text = "Attention: Cette opération modifiera tous les prix des items de la base de données, voulez-vous continuer?"
        End If

        fenetreConf.ShowDialog()

        leresult = CType(fenetreConf.DialogResult, MsgBoxResult)


        ' Any result other than Yes leaves the window open and changes nothing.
        If leresult = MsgBoxResult.Yes Then

            percent = CType(PercentCombo.Tag, Double)

            ' Index 1 of PlusMoinsCombo means a decrease, so a Tag of 0.005 becomes -0.005.
            If PlusMoinsCombo.SelectedIndex = 1 Then
                percent = percent * -1
            End If

            ' When both boxes are ticked, the database is updated before the project. The add-item
            ' window is hidden during the update, and its categories are reloaded afterwards.
            If BDCheckbox.IsChecked Then

                If fenetrePrin.fenetreAjoutItem.Visible Then
                    fenetrePrin.fenetreAjoutItem.Hide()
                End If

                Dim itemsRevises As Integer = facade.changeCoutUniPourcentBD(percent)

                System.Windows.MessageBox.Show(itemsRevises.ToString & " item(s) mis à jour dans la B.D.", "Mise à jour de la B.D. terminée")

                fenetrePrin.fenetreAjoutItem.loadCategories()

            End If

            If ProjetCheckbox.IsChecked Then
                ' AjusterToutCout returns the number of project items it changed, and that count
                ' is shown to the user.
                System.Windows.MessageBox.Show(fenetrePrin.AjusterToutCout(percent).ToString & " item(s) mis à jour dans le projet", "Mise à jour du projet terminée")
            End If

            Me.Close()
        End If

    End Sub

    Private Sub Window_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded
        ' Seeds the value so OK has a percentage even if the combo never loses focus.
        PercentCombo.Tag = 0.005D
    End Sub
End Class
