''' <summary>
''' Sets up the inherited property panel for the calculation sheet once its handle exists. It shows
''' the check-all box, the schema group and two grid columns that stay hidden elsewhere, and hides
''' the activity details. It then recomputes the activity totals, loads the categories with their
''' icons, and replaces the calculator's built-in English texts with French ones.
''' </summary>
Public Class ProprietesFCalcul

    Inherits GARTETEC.ProprietesBase

    Public Sub New()
        MyBase.New()


        'Cet appel est requis par le concepteur Windows Form.
        InitializeComponent()


        'Ajoutez une initialisation quelconque après l'appel InitializeComponent()

    End Sub

    ''' <summary>
    ''' This runs on HandleCreated, so the layout is applied before the form is first shown.
    ''' </summary>
    Private Sub WfrmProprietesPiece_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.HandleCreated
        CheckAll.Visible = True
        detailsActivitesGrp.Expanded = False
        schemaGrp.Visible = True
        schemaGrp.Expanded = True
        ' This keeps the grid's X position and moves it to the top of its container.
        TableauActivites.Location = New Point(TableauActivites.Location.X, 5)
        TableauActivites.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.Default
        TableauActivites.DisplayLayout.Bands(0).Columns("Transferer").Hidden = False
        TableauActivites.DisplayLayout.Bands(0).Columns("NoDansRond").Hidden = False
        detailsActivitesGrp.Visible = False
        Me.Text = "Aucune salle sélectionnée"

        'détails des activités masquée pour calcul
        AjusteTotalActivites()
        AjusteTotalCoutsActivite()

        '------------------- Catégories -----------------------
        facade.getCategories(DataCategories)
        ' formatage icones
        Dim i As Integer
        Dim num As Integer
        For i = 0 To DataCategories.Rows.Count - 1
            ' Numero picks the icon, capped at the last image of the main window's list. For
            ' example, Numero 12 with 8 images gives index 7. DataCategories must already be
            ' filled by getCategories above.
            num = Math.Min(CInt(DataCategories.Rows(i).GetCellValue("Numero")), fenetrePrin.IconesBarreItem.Images.Count - 1)
            DataCategories.Rows(i).SetCellValue("Icone", fenetrePrin.IconesBarreItem.Images(num))
        Next

        '----------------- autres modifs
        TempsUnites.Text = UNITESSURFACETXT
        FormuleUnites.Text = UNITESSURFACETXT
        BoutonNormalExpert.Text = ">> Expert"
        OKFeuilleCalcul.Visible = True
        OKFeuilleCalculBarre.Visible = True
        BoutonNormalExpert.Visible = True
        ' modif traduction car en anglais dans le calculateur
        With Infragistics.Win.UltraWinCalcManager.Resources.Customizer
            .SetCustomizedString("Operand_Category_Controls", "Pour usage interne")
            .SetCustomizedString("Operand_Category_NamedReferences", "Variables disponibles")
            .SetCustomizedString("NamedReference_Category_All", "(Tous)")
            .SetCustomizedString("NamedReference_Category_Unassigned", "(Inutilisés)")
        End With
        With Infragistics.Win.UltraWinCalcManager.FormulaBuilder.Resources.Customizer
            .SetCustomizedString("FormulaBuilderDialog_Cancel", "Annuler")
            .SetCustomizedString("FormulaBuilderDialog_Clear", "Effacer")
            .SetCustomizedString("FormulaBuilderDialog_Compile_Message_NoFormula", "Pas de formule")
            .SetCustomizedString("FormulaBuilderDialog_Compile_Message_Success", "Formule valide")
            .SetCustomizedString("FormulaBuilderDialog_ConfirmCancel", "Êtes vous sûr de vouloir annuler les changements?")
            .SetCustomizedString("FunctionCategories_All", "(Tous)")
            .SetCustomizedString("FunctionCategories_Unassigned", "(Inutilisés)")
            .SetCustomizedString("FormulaBuilderDialog_Tab_Functions", "Fonctions")
            .SetCustomizedString("FormulaBuilderDialog_Title", "Éditeur de formules")
            ' The empty string blanks the dialog's target label.
            .SetCustomizedString("FormulaBuilderDialog_FormulaTargetLabel", "")
        End With
        ' One click on a Transferer cell puts it straight into edit mode.
        TableauActivites.DisplayLayout.Bands(0).Columns("Transferer").CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        FiltreCombo.Visible = False

    End Sub

End Class
