Partial Class MainBase
    Inherits System.Windows.Forms.Form

    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents WindowDockingArea3 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents ListeItems As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents surfacePlancher As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents surfacePlafond As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents surfaceMurs As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents perimetre As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents aju_surfacePlancher As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents aju_surfacePlafond As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents aju_surfaceMurs As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents aju_perimetre As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PlusAjuPlafond As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PlusAjuPlancher As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PlusAjuMurs As Infragistics.Win.Misc.UltraButton
    Friend WithEvents MoinsAjuMurs As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PlusAjuPerimetre As Infragistics.Win.Misc.UltraButton
    Friend WithEvents MoinsAjuPlancher As Infragistics.Win.Misc.UltraButton
    Friend WithEvents MoinsAjuPlafond As Infragistics.Win.Misc.UltraButton
    Friend WithEvents MoinsAjuPerimetre As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Supprimer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Photos As Infragistics.Win.Misc.UltraButton
    Friend WithEvents AjoutDivision As Infragistics.Win.Misc.UltraButton
    Friend WithEvents FloatingAjoutDivision As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ComboNom As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents ComboParent As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ComboType As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents WindowDockingArea5 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents AjoutDiv_Niveaux As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents AjoutDiv_Parents As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents AjoutDiv_Divisions As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents AjoutDiv_Batiments As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents AjoutDiv_Pieces As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents AjoutDiv_Appart As Infragistics.Win.UltraWinDataSource.UltraDataSource

End Class
