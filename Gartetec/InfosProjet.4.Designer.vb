Partial Class InfosProjet
    Inherits System.Windows.Forms.Form

    Friend WithEvents CopierAdresse As Infragistics.Win.Misc.UltraButton
    Public WithEvents PreparePar As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents noProjet As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents noProjetExt As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
