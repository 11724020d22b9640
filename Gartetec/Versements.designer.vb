<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Versements
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pourcentSignatureCombo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents pourcentMiTravauxCombo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Accept As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim SpinEditorButton1 As Infragistics.Win.UltraWinEditors.SpinEditorButton = New Infragistics.Win.UltraWinEditors.SpinEditorButton()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim SpinEditorButton2 As Infragistics.Win.UltraWinEditors.SpinEditorButton = New Infragistics.Win.UltraWinEditors.SpinEditorButton()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.pourcentSignatureCombo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.pourcentMiTravauxCombo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Accept = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.pourcentageFinTravauxText = New Infragistics.Win.Misc.UltraLabel()
        Me.AppliquerFutur = New System.Windows.Forms.CheckBox()
        CType(Me.pourcentSignatureCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pourcentMiTravauxCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance6.TextVAlignAsString = "Top"
        Me.UltraLabel1.Appearance = Appearance6
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 57)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(171, 22)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Pourcentage à la signature:"
        '
        'pourcentSignatureCombo
        '
        Appearance7.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pourcentSignatureCombo.Appearance = Appearance7
        Appearance2.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        SpinEditorButton1.Appearance = Appearance2
        Me.pourcentSignatureCombo.ButtonsRight.Add(SpinEditorButton1)
        Me.pourcentSignatureCombo.Location = New System.Drawing.Point(187, 59)
        Me.pourcentSignatureCombo.Name = "pourcentSignatureCombo"
        Me.pourcentSignatureCombo.Size = New System.Drawing.Size(72, 19)
        Me.pourcentSignatureCombo.TabIndex = 3
        Me.pourcentSignatureCombo.Text = "10"
        Me.pourcentSignatureCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.pourcentSignatureCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance5.TextVAlignAsString = "Top"
        Me.UltraLabel2.Appearance = Appearance5
        Me.UltraLabel2.Location = New System.Drawing.Point(12, 87)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(157, 23)
        Me.UltraLabel2.TabIndex = 0
        Me.UltraLabel2.Text = "Pourcentage à la mi-travaux:"
        '
        'pourcentMiTravauxCombo
        '
        Appearance8.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.pourcentMiTravauxCombo.Appearance = Appearance8
        Appearance9.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        SpinEditorButton2.Appearance = Appearance9
        Me.pourcentMiTravauxCombo.ButtonsRight.Add(SpinEditorButton2)
        Me.pourcentMiTravauxCombo.Location = New System.Drawing.Point(187, 84)
        Me.pourcentMiTravauxCombo.Name = "pourcentMiTravauxCombo"
        Me.pourcentMiTravauxCombo.Size = New System.Drawing.Size(72, 19)
        Me.pourcentMiTravauxCombo.TabIndex = 4
        Me.pourcentMiTravauxCombo.Text = "10"
        Me.pourcentMiTravauxCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.pourcentMiTravauxCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Accept
        '
        Me.Accept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Accept.Appearance = Appearance3
        Me.Accept.DialogResult = System.Windows.Forms.DialogResult.OK
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Accept.HotTrackAppearance = Appearance4
        Me.Accept.Location = New System.Drawing.Point(14, 191)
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
        Appearance10.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance10.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.UltraButton1.Appearance = Appearance10
        Me.UltraButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance11.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.UltraButton1.HotTrackAppearance = Appearance11
        Me.UltraButton1.Location = New System.Drawing.Point(162, 191)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(96, 24)
        Me.UltraButton1.TabIndex = 2
        Me.UltraButton1.Text = "Annuler"
        Me.UltraButton1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton1.WrapText = False
        '
        'UltraLabel3
        '
        Appearance12.TextVAlignAsString = "Top"
        Me.UltraLabel3.Appearance = Appearance12
        Me.UltraLabel3.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(226, 38)
        Me.UltraLabel3.TabIndex = 6
        Me.UltraLabel3.Text = "Ces chiffres s'afficheront dans le rapport ""Compilation des coûts (avec contrat)"""
        '
        'UltraLabel4
        '
        Appearance13.TextVAlignAsString = "Top"
        Me.UltraLabel4.Appearance = Appearance13
        Me.UltraLabel4.Location = New System.Drawing.Point(12, 114)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(171, 23)
        Me.UltraLabel4.TabIndex = 7
        Me.UltraLabel4.Text = "Pourcentage à la fin des travaux:"
        '
        'pourcentageFinTravauxText
        '
        Appearance14.TextVAlignAsString = "Top"
        Me.pourcentageFinTravauxText.Appearance = Appearance14
        Me.pourcentageFinTravauxText.Location = New System.Drawing.Point(192, 114)
        Me.pourcentageFinTravauxText.Name = "pourcentageFinTravauxText"
        Me.pourcentageFinTravauxText.Size = New System.Drawing.Size(52, 23)
        Me.pourcentageFinTravauxText.TabIndex = 8
        Me.pourcentageFinTravauxText.Text = "50%"
        '
        'AppliquerFutur
        '
        Me.AppliquerFutur.AutoSize = True
        Me.AppliquerFutur.Location = New System.Drawing.Point(14, 150)
        Me.AppliquerFutur.Name = "AppliquerFutur"
        Me.AppliquerFutur.Size = New System.Drawing.Size(153, 17)
        Me.AppliquerFutur.TabIndex = 9
        Me.AppliquerFutur.Text = "Appliquer aux futurs projets"
        Me.AppliquerFutur.UseVisualStyleBackColor = True
        '
        'Versements
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(277, 223)
        Me.Controls.Add(Me.AppliquerFutur)
        Me.Controls.Add(Me.pourcentageFinTravauxText)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.pourcentSignatureCombo)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.pourcentMiTravauxCombo)
        Me.Controls.Add(Me.UltraButton1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Versements"
        Me.Text = "Échéanciers des versements"
        CType(Me.pourcentSignatureCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pourcentMiTravauxCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pourcentageFinTravauxText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AppliquerFutur As System.Windows.Forms.CheckBox
End Class
