Partial Class MainBase
    Inherits System.Windows.Forms.Form

    Friend WithEvents CoutRemplace As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BoutonRemplacerToutQte As Infragistics.Win.Misc.UltraButton
    Friend WithEvents DescriptionPhotos As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ScreenShotShape As System.Windows.Forms.PictureBox
    Friend WithEvents ModeGraphique As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents PanelPortesFenetres As System.Windows.Forms.Panel
    Friend WithEvents UltraGridBagLayoutManager3 As Infragistics.Win.Misc.UltraGridBagLayoutManager
    Friend WithEvents UltraGridBagLayoutManagerPortesFen As Infragistics.Win.Misc.UltraGridBagLayoutManager
    Friend WithEvents WindowDockingArea9 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow8 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents AjoutPorteBarreBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SupprimerPorte As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ModeSuppressionPorte As System.Windows.Forms.Label
    Friend WithEvents DataGridDimensionsPiPo As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DimensionsPiPo As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents CalcuImages As System.Windows.Forms.ImageList
    Friend WithEvents rideau As System.Windows.Forms.Panel
    Friend WithEvents WindowDockingArea10 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents AjoutDiv_StDiv As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents WindowDockingArea6 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents WindowDockingArea11 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DataPieces As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents ComboTypeCout As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraTabPageControl33 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl34 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents CalcuBoutonW As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraCalculatorDropDown2 As Infragistics.Win.UltraWinEditors.UltraWinCalc.UltraCalculatorDropDown
    Friend WithEvents BarreCalcul As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
End Class
