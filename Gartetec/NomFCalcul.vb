Imports System.Windows.Forms
Public Class NomFCalcul

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Accept carries DialogResult.OK, so clicking it closes the dialog with OK.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


End Class
