' Keeps the activity grid TableauActivites and the detail controls beside it in step, and computes
' the cost totals shown on the form. Selecting a single activity row copies its stored values into
' the detail controls: its cost lines, location flags and percentages, time, formula and
' allocation unit. removehandlers is called before that loading and addhandlers after it. The
' totals are summed from grid cells, skipping DBNull. AjusteTotalActivites builds a Cout for all
' rows and another for the filtered rows, then passes the unfiltered one to fenetrePrin. The
' mouse-down handlers give each checkbox focus before its click is processed.
Imports Infragistics.Win.UltraWinTree
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports System.Drawing
Imports Infragistics.Documents.Excel
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinCalcManager
Imports Infragistics.Win.UltraWinToolTip
Imports System.Math
Imports System
Imports Mono.Data

Partial Public Class ProprietesBase
    Inherits Form


#Region "Mouse down"
    ''' <summary>
    ''' Quand on clique sur un checkbox, cela leve tout probleme de validation... des qu'on clique sur quelque chose,
    ''' toutes les données sont saved!
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub CheckMurs_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckMurs.MouseDown
        CheckMurs.Focus()
    End Sub

    Protected Sub CheckPlancher_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckPlancher.MouseDown
        CheckPlancher.Focus()
    End Sub

    Protected Sub CheckPerimetre_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckPerimetre.MouseDown
        CheckPerimetre.Focus()
    End Sub

    Protected Sub CheckAutre_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckAutre.MouseDown
        CheckAutre.Focus()

    End Sub
    Protected Sub CheckGenererDesc_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckGenererDesc.MouseDown
        CheckGenererDesc.Focus()

    End Sub

    ''' <summary>
    ''' This method has no Handles clause, so it runs only where it is attached elsewhere. When the
    ''' box is checked, genereDescription rebuilds the description, which is written to the active
    ''' row and mirrored into DescriptionText. When it is unchecked, only the row's GenererDesc flag
    ''' is cleared, and the existing description text stays.
    ''' </summary>
    Protected Sub CheckGenererDesc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TableauActivites.ActiveRow IsNot Nothing Then
            If CheckGenererDesc.Checked = True Then
                TableauActivites.ActiveRow.Cells("Description").Value = genereDescription()
                DescriptionText.Text = TableauActivites.ActiveRow.Cells("Description").Value
                TableauActivites.ActiveRow.Cells("GenererDesc").Value = True
            Else
                TableauActivites.ActiveRow.Cells("GenererDesc").Value = False
            End If
        End If
    End Sub

    Protected Sub STCheck_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles STCheck.MouseDown

        ' Mouse down arrives before the checkbox's own toggle. The box is flipped for a moment to
        ' read the state it is about to take, and that state goes into the active row's ST cell.
        ' The flip is then undone so the click does not toggle it twice.
        STCheck.Checked = Not STCheck.Checked

        If TableauActivites.ActiveRow IsNot Nothing Then
            TableauActivites.ActiveRow.Cells("ST").Value = STCheck.Checked


        End If

        STCheck.Checked = Not STCheck.Checked

    End Sub
#End Region

    ''' <summary>
    ''' Sums the Total cell of every row in TableauCouts, skipping DBNull, and shows the sum as
    ''' currency in the current culture. For example, totals of 12.50, DBNull and 7.50 give 20,
    ''' shown with two decimals.
    ''' </summary>
    Public Sub AjusteTotalCoutsActivite()
        Dim totalCout As Double = 0
        For i As Integer = 0 To TableauCouts.Rows.Count - 1
            If TableauCouts.Rows(i).Cells("Total").Value IsNot DBNull.Value Then
                totalCout += TableauCouts.Rows(i).Cells("Total").Value
            End If
        Next
        totalCoutsActivite.Text = totalCout.ToString("C2")

    End Sub

    ''' <summary>
    ''' Builds two Cout sums of the Matériel, Main d'oeuvre and Divers cells. The first covers all
    ''' rows and the second only the rows that pass the grid's filters. A DBNull cell adds nothing
    ''' to either sum.
    ''' </summary>
    Public Sub AjusteTotalActivites()
        Dim coutActivites As New Cout
        Dim coutsFiltered As New Cout
        For i As Integer = 0 To TableauActivites.Rows.Count - 1
            ' On a ProprietesFCalcul form, a row whose Transferer cell is False is left out of the
            ' full sum. On any other form type, every row counts.
            If Me.GetType() IsNot GetType(Gartetec.ProprietesFCalcul) OrElse Not TableauActivites.Rows(i).Cells("Transferer").Value = False Then
                If TableauActivites.Rows(i).Cells("Matériel").Value IsNot DBNull.Value Then
                    coutActivites.Mat += TableauActivites.Rows(i).Cells("Matériel").Value
                End If
                If TableauActivites.Rows(i).Cells("Main d'oeuvre").Value IsNot DBNull.Value Then
                    coutActivites.MD += TableauActivites.Rows(i).Cells("Main d'oeuvre").Value
                End If
                If TableauActivites.Rows(i).Cells("Divers").Value IsNot DBNull.Value Then
                    coutActivites.Div += TableauActivites.Rows(i).Cells("Divers").Value
                End If
            End If
        Next

        ' A separate filtered sum is built only when a filter exists on the CategItem or ST
        ' column. It takes every filtered-in, non-group-by row and does not apply the Transferer
        ' test above. Filters on other columns do not trigger it.
        If TableauActivites.DisplayLayout.Bands(0).ColumnFilters("CategItem").FilterConditions.Count > 0 Or TableauActivites.DisplayLayout.Bands(0).ColumnFilters("ST").FilterConditions.Count > 0 Then
            For i As Integer = 0 To TableauActivites.Rows.GetFilteredInNonGroupByRows.Length - 1
                If TableauActivites.Rows.GetFilteredInNonGroupByRows(i).Cells("Matériel").Value IsNot DBNull.Value Then
                    coutsFiltered.Mat += TableauActivites.Rows.GetFilteredInNonGroupByRows(i).Cells("Matériel").Value
                End If
                If TableauActivites.Rows.GetFilteredInNonGroupByRows(i).Cells("Main d'oeuvre").Value IsNot DBNull.Value Then
                    coutsFiltered.MD += TableauActivites.Rows.GetFilteredInNonGroupByRows(i).Cells("Main d'oeuvre").Value
                End If
                If TableauActivites.Rows.GetFilteredInNonGroupByRows(i).Cells("Divers").Value IsNot DBNull.Value Then
                    coutsFiltered.Div += TableauActivites.Rows.GetFilteredInNonGroupByRows(i).Cells("Divers").Value
                End If
            Next
        Else
            ' With no such filter, both labels show the figures of coutActivites.
            coutsFiltered = coutActivites
        End If

        totalCouts.Text = coutActivites.Total.ToString("C2")
        totalCoutsFiltered.Text = coutsFiltered.Total.ToString("C2")

        ' Only the unfiltered sum goes to fenetrePrin, so filtering the grid never changes the
        ' value sent there.
        fenetrePrin.modifierCoutNoeud(coutActivites, Nothing)

    End Sub

#Region "Tableau des activites"

    ''' <summary>
    ''' La premiere fois que l'on arrive dans le tableau, on le laisse jamais sans une activite selectionnée
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub TableauActivites_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles TableauActivites.AfterRowActivate

        ' Selecting the active row raises AfterSelectChange, which loads that row's details. This
        ' is skipped when a row is already selected or when filtering leaves no visible data row.
        If Not TableauActivites.ActiveRow Is Nothing And TableauActivites.Selected.Rows.Count = 0 Then
            If TableauActivites.Rows.GetFilteredInNonGroupByRows.Length > 0 Then
                TableauActivites.ActiveRow.Selected = True
            End If
        End If


    End Sub

    ''' <summary>
    ''' Lorsque l'on selectionne qqc d'autre dans ce tableau... aller chercher le contenu de l'activite
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub TableauActivites_AfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs) Handles TableauActivites.AfterSelectChange

        ' This call is paired with addhandlers at the end. Every control assignment in between
        ' happens while those handlers are detached, so keep the pair matched if an exit is ever
        ' added between them.
        removehandlers()

        ' Moves the active row onto the single selected row. Code that reads ActiveRow, such as
        ' CheckGenererDesc_CheckedChanged and STCheck_MouseDown, then acts on the row whose
        ' details are shown.
        If Not TableauActivites.ActiveRow Is Nothing And TableauActivites.Selected.Rows.Count = 1 Then
            If TableauActivites.ActiveRow.Index <> TableauActivites.Selected.Rows(0).Index Then
                TableauActivites.ActiveRow = TableauActivites.Selected.Rows(0)
            End If
        End If

        If TableauActivites.Selected.Rows.Count = 1 Then

            'Charger les couts
            If TableauActivites.Selected.Rows(0).Cells("DataCouts").Value IsNot DBNull.Value Then

                ' The DataCouts cell holds an ArrayList of StructCouts, and each entry becomes one
                ' row of the DataCouts table in field order. A DBNull cell leaves the table empty.
                DataCouts.Rows.Clear()


                For i As Integer = 0 To DirectCast(TableauActivites.Selected.Rows(0).Cells("DataCouts").Value, ArrayList).Count - 1

                    Dim unecoutStruct As StructCouts
                    unecoutStruct = DirectCast(TableauActivites.Selected.Rows(0).Cells("DataCouts").Value, ArrayList).Item(i)

                    DataCouts.Rows.Add(unecoutStruct.noLigne, unecoutStruct.typeCout, unecoutStruct.quantite, unecoutStruct.unites, unecoutStruct.coutUnitaire, unecoutStruct.totalCout, unecoutStruct.quantiteAuto)
                    unecoutStruct = Nothing
                Next

            Else
                DataCouts.Rows.Clear()
            End If

            'Mettre en bleu si ce n'est pas une quantite automatique
            Dim autoblue As New Infragistics.Win.Appearance
            Dim autoblack As New Infragistics.Win.Appearance

            autoblue.ForeColor = Color.Blue
            autoblack.ForeColor = Color.Black

            ' TableauCouts is read right after DataCouts is refilled. A quantity whose
            ' QuantiteAuto is False turns blue and an automatic one turns black. The two
            ' Appearance objects are shared by all cells.
            For i As Integer = 0 To TableauCouts.Rows.Count - 1
                If TableauCouts.Rows(i).Cells("QuantiteAuto").Value = False Then
                    TableauCouts.Rows(i).Cells("Quantité").Appearance = autoblue
                Else
                    TableauCouts.Rows(i).Cells("Quantité").Appearance = autoblack
                End If
            Next

            ' The combo is bound only when it has no rows, so its list exists before its Text is
            ' set.
            If TypeActivitesCombo.Rows.Count = 0 Then
                TypeActivitesCombo.DataBind()
            End If

            TypeActivitesCombo.Text = TableauActivites.Selected.Rows(0).Cells("TypeActivite").Value
            nomItemText.Value = TableauActivites.Selected.Rows(0).Cells("NomItem").Value


            CheckPlafond.Checked = TableauActivites.Selected.Rows(0).Cells("Plafond").Value
            CheckMurs.Checked = TableauActivites.Selected.Rows(0).Cells("Murs").Value
            CheckPlancher.Checked = TableauActivites.Selected.Rows(0).Cells("Plancher").Value
            CheckPerimetre.Checked = TableauActivites.Selected.Rows(0).Cells("Perimetre").Value

            ' Each percentage box is editable only while its location box is checked.
            PourcentPlancherText.Enabled = CheckPlancher.Checked
            PourcentPlafondText.Enabled = CheckPlafond.Checked
            PourcentMursText.Enabled = CheckMurs.Checked
            PourcentPerimetreText.Enabled = CheckPerimetre.Checked

            ComboAutreLieu.Text = TableauActivites.Selected.Rows(0).Cells("AutreLieu").Value

            CheckGenererDesc.Checked = TableauActivites.Selected.Rows(0).Cells("GenererDesc").Value

            ' Tag keeps the stored fraction and Text shows it as a whole percent. A DBNull cell
            ' defaults to 1, which shows as "100%", and a stored 0.75 gives Tag 0.75 and Text
            ' "75%". The three blocks below follow the same rule.
            If TableauActivites.Selected.Rows(0).Cells("PourcentPlancher").Value IsNot DBNull.Value Then
                PourcentPlancherText.Tag = TableauActivites.Selected.Rows(0).Cells("PourcentPlancher").Value
            Else
                PourcentPlancherText.Tag = 1D
            End If
            PourcentPlancherText.Text = CDbl(PourcentPlancherText.Tag * 100D).ToString("N0") & "%"

            If TableauActivites.Selected.Rows(0).Cells("PourcentPlafond").Value IsNot DBNull.Value Then
                PourcentPlafondText.Tag = TableauActivites.Selected.Rows(0).Cells("PourcentPlafond").Value
            Else
                PourcentPlafondText.Tag = 1D
            End If
            PourcentPlafondText.Text = CDbl(PourcentPlafondText.Tag * 100D).ToString("N0") & "%"

            If TableauActivites.Selected.Rows(0).Cells("PourcentMurs").Value IsNot DBNull.Value Then
                PourcentMursText.Tag = TableauActivites.Selected.Rows(0).Cells("PourcentMurs").Value
            Else
                PourcentMursText.Tag = 1D
            End If
            PourcentMursText.Text = CDbl(PourcentMursText.Tag * 100D).ToString("N0") & "%"

            If TableauActivites.Selected.Rows(0).Cells("PourcentPerimetre").Value IsNot DBNull.Value Then
                PourcentPerimetreText.Tag = TableauActivites.Selected.Rows(0).Cells("PourcentPerimetre").Value
            Else
                PourcentPerimetreText.Tag = 1D
            End If
            PourcentPerimetreText.Text = CDbl(PourcentPerimetreText.Tag * 100D).ToString("N0") & "%"

            DescriptionText.Text = TableauActivites.Selected.Rows(0).Cells("Description").Value

            'Aller chercher la bonne categorie d'item
            CategorieItem.Text = ""

            'Mettre le Value parmi la liste dans le ultradropdown
            For i As Integer = 0 To CategorieItem.Rows.Count - 1

                ' Activates the dropdown row whose first cell equals the activity's categItem and
                ' deactivates every other row.
                If CategorieItem.Rows(i).Cells(0).Value = TableauActivites.Selected.Rows(0).Cells("categItem").Value Then
                    CategorieItem.Rows(i).Activated = True
                Else
                    CategorieItem.Rows(i).Activated = False
                End If

            Next

            STCheck.Checked = TableauActivites.Selected.Rows(0).Cells("ST").Value
            Separateur.Checked = TableauActivites.Selected.Rows(0).Cells("Separateur").Value
            '*************************************
            'Temps
            TempsNbHeuresParUni.Tag = TableauActivites.Selected.Rows(0).Cells("TempsNbHeuresParUni").Value
            TempsNbHeuresParUni.Text = CDbl(TempsNbHeuresParUni.Tag).ToString("N4")
            TempsUnites.Text = TableauActivites.Selected.Rows(0).Cells("TempsUnites").Value
            TempsUnites2.Text = TempsUnites.Text
            TempsQuantite.Tag = TableauActivites.Selected.Rows(0).Cells("TempsQuantite").Value
            TempsQuantite.Text = CDbl(TempsQuantite.Tag).ToString("N2")
            TempsNbHeures.Tag = TableauActivites.Selected.Rows(0).Cells("TempsNbHeures").Value

            ' Hours are converted to ticks (3600 s × 10,000,000 ticks of 100 ns) so TimeSpan can
            ' split them. For example, 1.75 h gives 63,000,000,000 ticks and the text "1 h 45 min
            ' ". Days are folded back into hours, so 30 h shows as "30 h 0 min ".
            Dim temps As New TimeSpan(CLng(CDbl(TempsNbHeures.Tag) * 60 * 60 * 10000000))
            TempsNbHeures.Text = (temps.Days * 24 + temps.Hours).ToString("N0") & " h " & temps.Minutes.ToString("N0") & " min "
            ' Seconds are appended only when the whole duration is under a minute. For example,
            ' 0.005 h is 18 s and shows as "0 h 0 min 18 sec". From one minute up, leftover
            ' seconds are dropped from the text.
            If temps.Minutes = 0 And temps.Days = 0 And temps.Hours = 0 And temps.Seconds <> 0 Then
                TempsNbHeures.Text = TempsNbHeures.Text & temps.Seconds.ToString("N0") & " sec"
            End If

            'Mettre le temps en bleu si ce n'est pas une quantite automatique
            If TableauActivites.Selected.Rows(0).Cells("TempsQuantiteAuto").Value Then
                TempsQuantite.Appearance.ForeColor = Color.Black
            Else
                TempsQuantite.Appearance.ForeColor = Color.Blue
            End If

            ' Runs after the cost lines above are loaded, so the label reflects the newly selected
            ' activity.
            AjusteTotalCoutsActivite()

            detailsActivitesGrpPanel.Enabled = True

            FormuleText.Text = TableauActivites.Selected.Rows(0).Cells("Formule").Value


            ' The tooltip carries the full formula text, since it may not fit in the box.
            UltraToolTipManager1.SetUltraToolTip(FormuleText, New UltraToolTipInfo(TableauActivites.Selected.Rows(0).Cells("Formule").Value, ToolTipImage.Info, "", DefaultableBoolean.Default))

            FormuleUnites.Text = TableauActivites.Selected.Rows(0).Cells("FormuleUnites").Value

            'formule
            If TableauActivites.Selected.Rows(0).Cells("Formule").Value <> "" Then


                ' The stored result goes into Tag before the formula is handed to
                ' UltraCalcManager1 and recalculated. The displayed text is then taken from Tag.
                ResultatFormuleText.Tag = TableauActivites.Selected.Rows(0).Cells("FormuleResultat").Value



                UltraCalcManager1.GetCalcSettings(ResultatFormuleText).Formula = TableauActivites.Selected.Rows(0).Cells("Formule").Value
                UltraCalcManager1.ReCalc()

                ResultatFormuleText.Text = CDbl(ResultatFormuleText.Tag).ToString("N2")

                PanelFormuleLieu.Visible = True
                ' With a formula the expert view is open, so the button offers the switch back to
                ' normal.
                BoutonNormalExpert.Visible = True
                BoutonNormalExpert.Text = ">> Normal"


                CheckInsertUnites.Checked = TableauActivites.Selected.Rows(0).Cells("InsertCommeUnites").Value

                ' CheckInsertUnites and UnitesAlloc are made visible only on a ProprietesFCalcul
                ' form. On other form types this branch leaves their visibility unchanged.
                If Me.GetType() Is GetType(Gartetec.ProprietesFCalcul) Then
                    CheckInsertUnites.Visible = True
                    UnitesAlloc.Visible = True
                End If

            Else
                CheckInsertUnites.Checked = False
                CheckInsertUnites.Visible = False
                UnitesAlloc.Visible = False

                PanelFormuleLieu.Visible = False
                ' On a ProprietesFCalcul form the button keeps its visibility and offers the
                ' expert view. On any other form it is hidden when there is no formula.
                If Me.GetType() Is GetType(Gartetec.ProprietesFCalcul) Then
                    BoutonNormalExpert.Text = ">> Expert"

                Else
                    BoutonNormalExpert.Visible = False
                End If

                ' With no formula, the calculation settings are emptied and the result is reset to
                ' zero in both Tag and Text.
                FormuleText.Text = ""
                UltraCalcManager1.GetCalcSettings(ResultatFormuleText).Formula = ""
                ResultatFormuleText.Tag = 0D
                ResultatFormuleText.Text = "0,00"

            End If

            UnitesAlloc.DataBind()

            ' The first row is activated as a default, and the loop then activates the row
            ' matching the stored UnitesAlloc. With no match the first row stays active, and with
            ' several matches the last one wins.
            If UnitesAlloc.Rows.Count > 0 Then
                UnitesAlloc.Rows(0).Activate()
            End If

            For i As Integer = 0 To UnitesAlloc.Rows.Count - 1
                If UnitesAlloc.Rows(i).Cells(0).Value = TableauActivites.Selected.Rows(0).Cells("UnitesAlloc").Value Then
                    UnitesAlloc.Rows(i).Activate()
                End If
            Next i



            ' The unit list is usable only when insertion as units is checked.
            If CheckInsertUnites.Checked = True Then

                UnitesAlloc.Enabled = True
            Else

                UnitesAlloc.Enabled = False

            End If

            ' The Autre location counts as used when a location text is stored or when the
            ' activity has a formula.
            If ComboAutreLieu.Text <> "" Or TableauActivites.Selected.Rows(0).Cells("Formule").Value <> "" Then

                CheckAutre.Checked = True
                ComboAutreLieu.Enabled = True
            Else
                CheckAutre.Checked = False
                ComboAutreLieu.Enabled = False
            End If

        ElseIf TableauActivites.Selected.Rows.Count > 1 Then

            ' With several rows selected, the details panel is disabled and keeps whatever the
            ' last single row loaded. With no row selected, nothing here changes.
            detailsActivitesGrpPanel.Enabled = False


        End If

        addhandlers()

    End Sub
#End Region

    ''' <summary>
    ''' Blanks the type, item name and location fields while the handlers are detached. Percentages,
    ''' time, formula, description and cost lines keep their current values.
    ''' </summary>
    Public Sub clearDetails()
        removehandlers()
        'clear
        For i As Integer = 0 To TypeActivitesCombo.Rows.Count - 1

            If TypeActivitesCombo.Rows(i).Activated = True Then
                TypeActivitesCombo.Rows(i).Activated = False

            End If

        Next

        TypeActivitesCombo.Text = ""
        nomItemText.Text = ""

        CheckPlafond.Checked = False
        CheckMurs.Checked = False
        CheckPlancher.Checked = False
        CheckPerimetre.Checked = False
        CheckAutre.Checked = False
        ComboAutreLieu.Text = ""
        addhandlers()
    End Sub
End Class
