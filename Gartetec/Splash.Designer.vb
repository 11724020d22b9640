Partial Class Splash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Nom As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Compagnie As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents DateExpiration As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents IDOrdi As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Status As Infragistics.Win.Misc.UltraLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Splash))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Nom = New Infragistics.Win.Misc.UltraLabel()
        Me.Compagnie = New Infragistics.Win.Misc.UltraLabel()
        Me.DateExpiration = New Infragistics.Win.Misc.UltraLabel()
        Me.IDOrdi = New Infragistics.Win.Misc.UltraLabel()
        Me.Status = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(351, 350)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(40, 104)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(152, 16)
        Me.UltraLabel1.TabIndex = 2
        Me.UltraLabel1.Text = "Bâtisoft v1.8.1"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(40, 120)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(248, 16)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "Tous droits réservés © 2006-2019 Bâtisoft"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(40, 152)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(248, 16)
        Me.UltraLabel3.TabIndex = 2
        Me.UltraLabel3.Text = "Licence d'utilisation à:"
        '
        'Nom
        '
        Me.Nom.Location = New System.Drawing.Point(40, 176)
        Me.Nom.Name = "Nom"
        Me.Nom.Size = New System.Drawing.Size(248, 16)
        Me.Nom.TabIndex = 2
        '
        'Compagnie
        '
        Me.Compagnie.Location = New System.Drawing.Point(40, 192)
        Me.Compagnie.Name = "Compagnie"
        Me.Compagnie.Size = New System.Drawing.Size(248, 16)
        Me.Compagnie.TabIndex = 2
        '
        'DateExpiration
        '
        Me.DateExpiration.Location = New System.Drawing.Point(40, 208)
        Me.DateExpiration.Name = "DateExpiration"
        Me.DateExpiration.Size = New System.Drawing.Size(248, 16)
        Me.DateExpiration.TabIndex = 2
        Me.DateExpiration.Text = "Valide jusqu'au: "
        '
        'IDOrdi
        '
        Me.IDOrdi.Location = New System.Drawing.Point(40, 248)
        Me.IDOrdi.Name = "IDOrdi"
        Me.IDOrdi.Size = New System.Drawing.Size(272, 16)
        Me.IDOrdi.TabIndex = 2
        Me.IDOrdi.Text = "IDCM: "
        '
        'Status
        '
        Me.Status.Location = New System.Drawing.Point(40, 296)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(272, 16)
        Me.Status.TabIndex = 2
        '
        'Splash
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(351, 350)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.IDOrdi)
        Me.Controls.Add(Me.DateExpiration)
        Me.Controls.Add(Me.Compagnie)
        Me.Controls.Add(Me.Nom)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Splash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gartetec"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
