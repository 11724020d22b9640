Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinDataSource
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinTabControl
Partial Public Class InfosProjet
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Releases the components container only on explicit disposal; when called with disposing
    ''' False, managed objects are left alone and only the base form cleans up.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in every case, even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
