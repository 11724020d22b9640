Partial Class DirectoryPicker
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ArbreRepertoires As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents NomRepertoire As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NbProjets As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Annuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents NouveauRepertoire As Infragistics.Win.Misc.UltraButton
    Friend WithEvents FichiersDeType As Infragistics.Win.Misc.UltraLabel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraTreeColumnSet1 As Infragistics.Win.UltraWinTree.UltraTreeColumnSet = New Infragistics.Win.UltraWinTree.UltraTreeColumnSet()
        Dim Override1 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DirectoryPicker))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.ArbreRepertoires = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.OK = New Infragistics.Win.Misc.UltraButton()
        Me.Annuler = New Infragistics.Win.Misc.UltraButton()
        Me.FichiersDeType = New Infragistics.Win.Misc.UltraLabel()
        Me.NbProjets = New Infragistics.Win.Misc.UltraLabel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.NomRepertoire = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.NouveauRepertoire = New Infragistics.Win.Misc.UltraButton()
        CType(Me.ArbreRepertoires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NomRepertoire, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ArbreRepertoires
        '
        Me.ArbreRepertoires.ColumnSettings.RootColumnSet = UltraTreeColumnSet1
        Me.ArbreRepertoires.Location = New System.Drawing.Point(8, 8)
        Me.ArbreRepertoires.Name = "ArbreRepertoires"
        Override1.LabelEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.ArbreRepertoires.NodeLevelOverrides.Add(Override1)
        Me.ArbreRepertoires.Size = New System.Drawing.Size(264, 368)
        Me.ArbreRepertoires.TabIndex = 0
        '
        'OK
        '
        Me.OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance5.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance5.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.OK.Appearance = Appearance5
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.Enabled = False
        Me.OK.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.OK.HotTrackAppearance = Appearance6
        Me.OK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.OK.Location = New System.Drawing.Point(128, 442)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(64, 24)
        Me.OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.OK.TabIndex = 15
        Me.OK.Text = "OK"
        Me.OK.WrapText = False
        '
        'Annuler
        '
        Me.Annuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Annuler.Appearance = Appearance1
        Me.Annuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Annuler.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Annuler.HotTrackAppearance = Appearance2
        Me.Annuler.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Annuler.Location = New System.Drawing.Point(200, 442)
        Me.Annuler.Name = "Annuler"
        Me.Annuler.Size = New System.Drawing.Size(72, 24)
        Me.Annuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Annuler.TabIndex = 15
        Me.Annuler.Text = "Annuler"
        Me.Annuler.WrapText = False
        '
        'FichiersDeType
        '
        Me.FichiersDeType.Location = New System.Drawing.Point(112, 416)
        Me.FichiersDeType.Name = "FichiersDeType"
        Me.FichiersDeType.Size = New System.Drawing.Size(176, 23)
        Me.FichiersDeType.TabIndex = 16
        Me.FichiersDeType.Text = "fichier(s) de type projet détecté(s)"
        '
        'NbProjets
        '
        Appearance4.ForeColor = System.Drawing.Color.Red
        Appearance4.TextHAlign = Infragistics.Win.HAlign.Right
        Me.NbProjets.Appearance = Appearance4
        Me.NbProjets.Location = New System.Drawing.Point(64, 416)
        Me.NbProjets.Name = "NbProjets"
        Me.NbProjets.Size = New System.Drawing.Size(40, 23)
        Me.NbProjets.TabIndex = 17
        Me.NbProjets.Text = "0"
        Me.NbProjets.WrapText = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'NomRepertoire
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Me.NomRepertoire.Appearance = Appearance7
        Me.NomRepertoire.Location = New System.Drawing.Point(72, 384)
        Me.NomRepertoire.Name = "NomRepertoire"
        Me.NomRepertoire.ReadOnly = True
        Me.NomRepertoire.Size = New System.Drawing.Size(200, 21)
        Me.NomRepertoire.TabIndex = 18
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 384)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(64, 23)
        Me.UltraLabel3.TabIndex = 16
        Me.UltraLabel3.Text = "Répertoire:"
        '
        'NouveauRepertoire
        '
        Me.NouveauRepertoire.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.NouveauRepertoire.Appearance = Appearance8
        Me.NouveauRepertoire.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance9.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.NouveauRepertoire.HotTrackAppearance = Appearance9
        Me.NouveauRepertoire.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.NouveauRepertoire.Location = New System.Drawing.Point(8, 442)
        Me.NouveauRepertoire.Name = "NouveauRepertoire"
        Me.NouveauRepertoire.Size = New System.Drawing.Size(112, 24)
        Me.NouveauRepertoire.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.NouveauRepertoire.TabIndex = 15
        Me.NouveauRepertoire.Text = "Nouveau dossier"
        Me.NouveauRepertoire.Visible = False
        Me.NouveauRepertoire.WrapText = False
        '
        'DirectoryPicker
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(280, 472)
        Me.Controls.Add(Me.NomRepertoire)
        Me.Controls.Add(Me.NbProjets)
        Me.Controls.Add(Me.FichiersDeType)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.ArbreRepertoires)
        Me.Controls.Add(Me.Annuler)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.NouveauRepertoire)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DirectoryPicker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Choisir le répertoire"
        CType(Me.ArbreRepertoires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NomRepertoire, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
