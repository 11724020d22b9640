Partial Class AjoutItem2
    Inherits System.Windows.Forms.Form

    Friend WithEvents TypeActivites As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UnitesMesure As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ItemsList As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraDropDownButton1 As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents ProprietesGroup As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents NotesText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TableauCouts As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents SupprCout As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TypeActivitesCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UnitesMesureCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UnitesCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents TypeCoutsCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Accept As Infragistics.Win.Misc.UltraButton
    Friend WithEvents nomItemText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents DateModifText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AjoutBarreItems As Infragistics.Win.Misc.UltraButton
    Friend WithEvents AjoutItemBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SupprItemBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ImagesBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents AjoutSCatBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SupprSCatBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ModifSCatBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CategoriesList As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents AjoutCategBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SupprCategBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ModifCategBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Minimize As Infragistics.Win.Misc.UltraButton
End Class
