Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinCalcManager

Partial Class FormePiece
    Inherits System.Windows.Forms.Form

    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents DescriptionSurface As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents SetLieuPerimetre As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents SelectionPerimetre As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents DescriptionPerimetre As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents SetLieuCustom As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents SelectionCustom As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UnitesCustom As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents DescriptionCustom As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents LongMursGroup As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents SelectRapideGrp As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Lieux As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents CalcuImages As System.Windows.Forms.ImageList
    Friend WithEvents MursExtComplet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents MursComplet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents typesForme As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents TypeFormeCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents FormesImages As System.Windows.Forms.ImageList
    Friend WithEvents IconesOutils As System.Windows.Forms.ImageList
    Friend WithEvents Annuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents HandPan As System.Windows.Forms.ImageList
    Friend WithEvents ExcavationGrp As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox5 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel20 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel21 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents SurfaceExcavMathText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents SurfaceExcavText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ErreurSurfaceText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ErreurPeriText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PerimetreExcavMathText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PerimetreExcavText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LongueurConstruction As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents aju_surfacePlancher As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents aju_surfacePlafond As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents aju_surfaceMurs As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents aju_perimetre As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
