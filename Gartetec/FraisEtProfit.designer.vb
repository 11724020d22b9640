<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FraisEtProfit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AppliquerFutur As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PourcentProfitCombo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents InclureFraisCheckbox As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PourcentFraisCombo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PourcentAdminCombo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Accept As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim SpinEditorButton1 As Infragistics.Win.UltraWinEditors.SpinEditorButton = New Infragistics.Win.UltraWinEditors.SpinEditorButton()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim SpinEditorButton2 As Infragistics.Win.UltraWinEditors.SpinEditorButton = New Infragistics.Win.UltraWinEditors.SpinEditorButton()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim SpinEditorButton3 As Infragistics.Win.UltraWinEditors.SpinEditorButton = New Infragistics.Win.UltraWinEditors.SpinEditorButton()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.PourcentFraisCombo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.PourcentAdminCombo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Accept = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.AppliquerFutur = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.PourcentProfitCombo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.InclureFraisCheckbox = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.PourcentFraisCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PourcentAdminCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AppliquerFutur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PourcentProfitCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InclureFraisCheckbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.TextVAlignAsString = "Top"
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Location = New System.Drawing.Point(24, 16)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(121, 23)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Frais généraux:"
        '
        'PourcentFraisCombo
        '
        Appearance2.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PourcentFraisCombo.Appearance = Appearance2
        Appearance3.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        SpinEditorButton1.Appearance = Appearance3
        Me.PourcentFraisCombo.ButtonsRight.Add(SpinEditorButton1)
        Me.PourcentFraisCombo.Location = New System.Drawing.Point(154, 10)
        Me.PourcentFraisCombo.Name = "PourcentFraisCombo"
        Me.PourcentFraisCombo.Size = New System.Drawing.Size(72, 19)
        Me.PourcentFraisCombo.TabIndex = 3
        Me.PourcentFraisCombo.Text = "10"
        Me.PourcentFraisCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentFraisCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance4.TextVAlignAsString = "Top"
        Me.UltraLabel2.Appearance = Appearance4
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 40)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(121, 23)
        Me.UltraLabel2.TabIndex = 0
        Me.UltraLabel2.Text = "Frais d'administration:"
        '
        'PourcentAdminCombo
        '
        Appearance5.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.PourcentAdminCombo.Appearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        SpinEditorButton2.Appearance = Appearance6
        Me.PourcentAdminCombo.ButtonsRight.Add(SpinEditorButton2)
        Me.PourcentAdminCombo.Location = New System.Drawing.Point(154, 37)
        Me.PourcentAdminCombo.Name = "PourcentAdminCombo"
        Me.PourcentAdminCombo.Size = New System.Drawing.Size(72, 19)
        Me.PourcentAdminCombo.TabIndex = 4
        Me.PourcentAdminCombo.Text = "10"
        Me.PourcentAdminCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentAdminCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Accept
        '
        Me.Accept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance7.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Accept.Appearance = Appearance7
        Me.Accept.DialogResult = System.Windows.Forms.DialogResult.OK
        Appearance8.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Accept.HotTrackAppearance = Appearance8
        Me.Accept.Location = New System.Drawing.Point(24, 153)
        Me.Accept.Name = "Accept"
        Me.Accept.Size = New System.Drawing.Size(96, 24)
        Me.Accept.TabIndex = 1
        Me.Accept.Text = "OK"
        Me.Accept.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Accept.WrapText = False
        '
        'UltraButton1
        '
        Me.UltraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance9.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.UltraButton1.Appearance = Appearance9
        Me.UltraButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance10.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.UltraButton1.HotTrackAppearance = Appearance10
        Me.UltraButton1.Location = New System.Drawing.Point(144, 153)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(96, 24)
        Me.UltraButton1.TabIndex = 2
        Me.UltraButton1.Text = "Annuler"
        Me.UltraButton1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton1.WrapText = False
        '
        'AppliquerFutur
        '
        Me.AppliquerFutur.Location = New System.Drawing.Point(24, 119)
        Me.AppliquerFutur.Name = "AppliquerFutur"
        Me.AppliquerFutur.Size = New System.Drawing.Size(240, 20)
        Me.AppliquerFutur.TabIndex = 0
        Me.AppliquerFutur.Text = "Appliquer à tous les nouveaux projets"
        '
        'UltraLabel3
        '
        Appearance11.TextVAlignAsString = "Top"
        Me.UltraLabel3.Appearance = Appearance11
        Me.UltraLabel3.Location = New System.Drawing.Point(24, 65)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(128, 23)
        Me.UltraLabel3.TabIndex = 5
        Me.UltraLabel3.Text = "Profit de l'entrepreneur:"
        '
        'PourcentProfitCombo
        '
        Appearance12.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.PourcentProfitCombo.Appearance = Appearance12
        Appearance13.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance13.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        SpinEditorButton3.Appearance = Appearance13
        Me.PourcentProfitCombo.ButtonsRight.Add(SpinEditorButton3)
        Me.PourcentProfitCombo.Location = New System.Drawing.Point(154, 66)
        Me.PourcentProfitCombo.Name = "PourcentProfitCombo"
        Me.PourcentProfitCombo.Size = New System.Drawing.Size(72, 19)
        Me.PourcentProfitCombo.TabIndex = 6
        Me.PourcentProfitCombo.Text = "10"
        Me.PourcentProfitCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentProfitCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'InclureFraisCheckbox
        '
        Me.InclureFraisCheckbox.Location = New System.Drawing.Point(24, 92)
        Me.InclureFraisCheckbox.Name = "InclureFraisCheckbox"
        Me.InclureFraisCheckbox.Size = New System.Drawing.Size(240, 20)
        Me.InclureFraisCheckbox.TabIndex = 7
        Me.InclureFraisCheckbox.Text = "Inclure ces frais dans les coûts unitaires"
        '
        'FraisEtProfit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(277, 185)
        Me.Controls.Add(Me.InclureFraisCheckbox)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.PourcentProfitCombo)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.AppliquerFutur)
        Me.Controls.Add(Me.PourcentFraisCombo)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.PourcentAdminCombo)
        Me.Controls.Add(Me.UltraButton1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FraisEtProfit"
        Me.Text = "Frais et profit"
        CType(Me.PourcentFraisCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PourcentAdminCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AppliquerFutur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PourcentProfitCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InclureFraisCheckbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
