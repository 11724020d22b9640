' Code-behind for the Splash2 XAML view, whose constructor only loads its markup-defined
' components.
Partial Public Class Splash2

    Sub New()
        Me.InitializeComponent()
    End Sub

End Class
