<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModifierCateg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ModifierCateg))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.IconesArbre = New System.Windows.Forms.ImageList(Me.components)
        Me.SupprimerBouton = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptionCategSCateg = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.NomAjoutText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.AjouterBouton = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.InsererSousText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.OptionCategSCateg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NomAjoutText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsererSousText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'IconesArbre
        '
        Me.IconesArbre.ImageSize = New System.Drawing.Size(34, 24)
        Me.IconesArbre.ImageStream = CType(resources.GetObject("IconesArbre.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconesArbre.TransparentColor = System.Drawing.Color.Transparent
        '
        'SupprimerBouton
        '
        Me.SupprimerBouton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance7.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance7.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        Appearance7.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.SupprimerBouton.Appearance = Appearance7
        Me.SupprimerBouton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance10.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.SupprimerBouton.HotTrackAppearance = Appearance10
        Me.SupprimerBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerBouton.Location = New System.Drawing.Point(8, 24)
        Me.SupprimerBouton.Name = "SupprimerBouton"
        Me.SupprimerBouton.Size = New System.Drawing.Size(288, 24)
        Me.SupprimerBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SupprimerBouton.TabIndex = 32
        Me.SupprimerBouton.Text = "Supprimer la catégorie/sous-catégorie sélectionnée"
        Me.SupprimerBouton.WrapText = False
        '
        'UltraGroupBox4
        '
        Me.UltraGroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox4.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance11.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox4.ContentAreaAppearance = Appearance11
        Me.UltraGroupBox4.Controls.Add(Me.OptionCategSCateg)
        Me.UltraGroupBox4.Controls.Add(Me.NomAjoutText)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox4.Controls.Add(Me.AjouterBouton)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox4.Controls.Add(Me.InsererSousText)
        Appearance13.ForeColor = System.Drawing.Color.Black
        Me.UltraGroupBox4.HeaderAppearance = Appearance13
        Me.UltraGroupBox4.HeaderPosition = CType(1, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.UltraGroupBox4.Location = New System.Drawing.Point(0, 8)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(304, 160)
        Me.UltraGroupBox4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox4.TabIndex = 33
        Me.UltraGroupBox4.Text = "Ajout de catégories/sous-catégories"
        '
        'OptionCategSCateg
        '
        Me.OptionCategSCateg.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.OptionCategSCateg.CheckedIndex = 0
        Me.OptionCategSCateg.ItemAppearance = Appearance12
        ValueListItem3.DataValue = "Catégorie"
        ValueListItem3.DisplayText = "Catégorie"
        ValueListItem4.DataValue = "Sous-catégorie"
        ValueListItem4.DisplayText = "Sous-catégorie"
        Me.OptionCategSCateg.Items.Add(ValueListItem3)
        Me.OptionCategSCateg.Items.Add(ValueListItem4)
        Me.OptionCategSCateg.Location = New System.Drawing.Point(88, 56)
        Me.OptionCategSCateg.Name = "OptionCategSCateg"
        Me.OptionCategSCateg.TabIndex = 33
        Me.OptionCategSCateg.Text = "Catégorie"
        '
        'NomAjoutText
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Me.NomAjoutText.Appearance = Appearance6
        Me.NomAjoutText.AutoSize = False
        Me.NomAjoutText.Location = New System.Drawing.Point(88, 24)
        Me.NomAjoutText.Name = "NomAjoutText"
        Me.NomAjoutText.Size = New System.Drawing.Size(208, 21)
        Me.NomAjoutText.TabIndex = 31
        Me.NomAjoutText.WordWrap = False
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(80, 21)
        Me.UltraLabel3.TabIndex = 30
        Me.UltraLabel3.Text = "Nom:"
        '
        'AjouterBouton
        '
        Me.AjouterBouton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance1.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.AjouterBouton.Appearance = Appearance1
        Me.AjouterBouton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance9.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.AjouterBouton.HotTrackAppearance = Appearance9
        Me.AjouterBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjouterBouton.Location = New System.Drawing.Point(8, 128)
        Me.AjouterBouton.Name = "AjouterBouton"
        Me.AjouterBouton.Size = New System.Drawing.Size(288, 24)
        Me.AjouterBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.AjouterBouton.TabIndex = 32
        Me.AjouterBouton.Text = "Ajouter la catégorie/sous-catégorie sélectionnée"
        Me.AjouterBouton.WrapText = False
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(8, 56)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(40, 21)
        Me.UltraLabel4.TabIndex = 30
        Me.UltraLabel4.Text = "Type:"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 96)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(72, 21)
        Me.UltraLabel5.TabIndex = 30
        Me.UltraLabel5.Text = "Insérer sous:"
        '
        'InsererSousText
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Me.InsererSousText.Appearance = Appearance8
        Me.InsererSousText.AutoSize = False
        Me.InsererSousText.Location = New System.Drawing.Point(88, 96)
        Me.InsererSousText.Name = "InsererSousText"
        Me.InsererSousText.ReadOnly = True
        Me.InsererSousText.Size = New System.Drawing.Size(208, 21)
        Me.InsererSousText.TabIndex = 31
        Me.InsererSousText.WordWrap = False
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox2.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance2.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox2.ContentAreaAppearance = Appearance2
        Me.UltraGroupBox2.Controls.Add(Me.SupprimerBouton)
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.UltraGroupBox2.HeaderAppearance = Appearance3
        Me.UltraGroupBox2.HeaderPosition = CType(1, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 176)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(304, 64)
        Me.UltraGroupBox2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox2.TabIndex = 33
        Me.UltraGroupBox2.Text = "Suppression"
        '
        'ModifierCateg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(306, 248)
        Me.Controls.Add(Me.UltraGroupBox4)
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(350, 120)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ModifierCateg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Modifier la structure de l'agenda"
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        CType(Me.OptionCategSCateg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NomAjoutText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsererSousText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IconesArbre As System.Windows.Forms.ImageList
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents SupprimerBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents NomAjoutText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents AjouterBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents InsererSousText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents OptionCategSCateg As Infragistics.Win.UltraWinEditors.UltraOptionSet
End Class
