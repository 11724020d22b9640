Partial Public Class PortesFenetres
    Inherits System.Windows.Forms.Form

    Public facade As FacadeControleur
    Public bd As AjoutItem2
    Public numero As Integer = -1
    Public modeEdit As Boolean = False

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' InitializeComponent creates every control declared above. Until it runs, each WithEvents
    ''' field is Nothing and no Handles clause is attached, so it must come first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True; on the finalizer path they may
        ' already be collected. The Nothing check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the window handle and child controls are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
