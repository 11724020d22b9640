Partial Class AjoutItem2
    Inherits System.Windows.Forms.Form

    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents RouleauxPlanchesEtc As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FournitQte As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CodeText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents EntreeCodeText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents QteCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Qte As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents ChoisirPorteFen As Infragistics.Win.Misc.UltraButton
    Public WithEvents SousCategList As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TempsNbHeuresParUni As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPrin_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
