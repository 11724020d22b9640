Imports Infragistics.Win.UltraWinCalcManager.FormulaBuilder
Imports Infragistics.Win.CalcEngine
Imports Infragistics.Win.UltraWinCalcManager
Imports Infragistics.Win.UltraWinTree

Public Class CustomFormulaBuilder
    Inherits FormulaBuilderDialog


    Public ultraCalcManager1 As UltraCalcManager
    Public Sub New(ByRef formulaProvider As IFormulaProvider)
        MyBase.New(formulaProvider)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Runs on HandleCreated, so it runs again whenever the handle is recreated.
    ''' </summary>
    Private Sub myFormulaBuilder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        ' Reaches the tree by fixed child positions in the base dialog; a change to that layout
        ' breaks this indexing or the cast.
        For Each n As UltraTreeNode In CType(MyBase.Controls(0).Controls(2).Controls(1).Controls(0), UltraTree).Nodes

            '' Remove some stuff we dont want the user to see.
            If n.Text = "Pour usage interne" Then
                ' The caller must assign ultraCalcManager1 before the handle is created.
                If ultraCalcManager1.NamedReferences.Count > 0 Then
                    n.Visible = False
                Else
                    n.Remove()
                End If

            ElseIf n.Text = "Variables disponibles" Then

                '' expand variables disponibles
                n.Expanded = True

                '' translations
                For Each fdm As UltraTreeNode In n.Nodes
                    If fdm.Text = "Feuille de calcul" Then
                        '' expand variables disponibles > feuille de calcul
                        fdm.Expanded = True
                    ElseIf fdm.Text = "(All)" Then
                        '' traduction
                        fdm.Text = "(Tous)"
                    End If
                Next

            End If

        Next
    End Sub

End Class
