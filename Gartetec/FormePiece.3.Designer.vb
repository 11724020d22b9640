Partial Public Class FormePiece
    Inherits System.Windows.Forms.Form

    Friend WithEvents Hauteur As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents MursInt As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents MursInsonoComplet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Unites As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents MursIsol As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents MursInsono As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel23 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel24 As Infragistics.Win.Misc.UltraLabel

End Class
