Imports LumenWorks.Framework.IO.Csv
Imports Gartetec.VraiBase
Imports Gartetec.Donnees.Fonctions
Imports Gartetec.Donnees
Imports System.Math
Partial Public Class ProprietesBase
	Inherits Form

    Friend WithEvents PhotoPB1 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoPB2 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoPB3 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoPBVide As System.Windows.Forms.PictureBox
    Friend WithEvents PanelPhotos As System.Windows.Forms.Panel
    Friend WithEvents Unites As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents detailsActivitesGrpPanel As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents CheckAll As System.Windows.Forms.CheckBox
    Friend WithEvents CheckInsertUnites As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UnitesAlloc As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UnitesAllocData As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents OKFeuilleCalculBarre As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BoutonNormalExpert As Infragistics.Win.Misc.UltraButton
    Friend WithEvents FcalculBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents FusionActivites As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
