<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PancartePhotos
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim GridBagConstraint1 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Me.UltraGridBagLayoutManager1 = New Infragistics.Win.Misc.UltraGridBagLayoutManager(Me.components)
        Me.Texte = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.UltraGridBagLayoutManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGridBagLayoutManager1
        '
        Me.UltraGridBagLayoutManager1.ContainerControl = Me
        '
        'Texte
        '
        Appearance1.BackColor = System.Drawing.Color.Black
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Arial Narrow"
        Appearance1.FontData.SizeInPoints = 80.0!
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Center
        Appearance1.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Texte.Appearance = Appearance1
        Me.Texte.BackColor = System.Drawing.Color.White
        GridBagConstraint1.Fill = Infragistics.Win.Layout.FillType.Both
        Me.UltraGridBagLayoutManager1.SetGridBagConstraint(Me.Texte, GridBagConstraint1)
        Me.Texte.Location = New System.Drawing.Point(0, 0)
        Me.Texte.Name = "Texte"
        Me.UltraGridBagLayoutManager1.SetPreferredSize(Me.Texte, New System.Drawing.Size(5000, 5000))
        Me.Texte.Size = New System.Drawing.Size(768, 470)
        Me.Texte.TabIndex = 0
        Me.Texte.Text = "BÂTIMENT PRINCIPAL"
        '
        'PancartePhotos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(768, 470)
        Me.Controls.Add(Me.Texte)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PancartePhotos"
        Me.Text = "PancartePhotos"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.UltraGridBagLayoutManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UltraGridBagLayoutManager1 As Infragistics.Win.Misc.UltraGridBagLayoutManager
    Public WithEvents Texte As Infragistics.Win.Misc.UltraLabel
End Class
