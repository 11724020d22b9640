Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class GestionCouts


    ''' <summary>
    ''' Runs on HandleCreated. The rows loaded from getEstimeVSReel must number at least one, or
    ''' Rows(Count - 1) below fails.
    ''' </summary>
    Private Sub GestionCouts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        pourcentTaxes = 10
        facade.getAutresProprietes(Nothing, Nothing, pourcentTaxes, Nothing, Nothing, Nothing, Nothing) ' obtient les pourcentages de taxes
        facade.getEstimeVSReel(Couts)
        'empeche l'edition manuelle de certains espaces dans le tableau des couts
        TableauCouts.Rows(TableauCouts.Rows.Count - 1).Cells("Pourcentage").Activation = Activation.Disabled ' le "total" du pourcentage du des estimes par rapport au reel doit etre constant
        TableauCouts.Rows(TableauCouts.Rows.Count - 1).Cells("CoutEstime").Activation = Activation.Disabled ' le "total" du cout estime ne doit pas etre modifié
        TableauCouts.Rows(TableauCouts.Rows.Count - 1).Cells("NomCateg").Appearance.FontData.Italic = DefaultableBoolean.True

        ' Appended after the loaded rows are locked, so the next lines' Rows.Count - 1 points at
        ' this Total row.
        Couts.Rows.Add("Total", "Total", 0, 0, "0 %", 0D)
        TableauCouts.Rows(TableauCouts.Rows.Count - 1).Activation = Activation.Disabled
        TableauCouts.Rows(TableauCouts.Rows.Count - 1).Appearance.FontData.Bold = DefaultableBoolean.True

        ' Every row, including Total, gets its gap computed before calculeTotal sums them.
        For i As Integer = 0 To TableauCouts.Rows.Count - 1
            calculeEcart(i)
        Next
        calculeTotal()

    End Sub

    Public Overrides Sub saveChangements()
        facade.modifierEstimeVSReel(Couts)
    End Sub


End Class
