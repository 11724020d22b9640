Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Printing
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports System.Object
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinDock


Partial Public Class MainBase
    Inherits System.Windows.Forms.Form

#Region "Variables Windows Form Designer"

#End Region

End Class
