Partial Class Taxes
    Inherits System.Windows.Forms.Form

    Friend WithEvents AncienneMethodeCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents NumeroTPSText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NumeroTVQText As Infragistics.Win.UltraWinEditors.UltraTextEditor

    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PourcentTPSCombo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PourcentTVQCombo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Accept As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents AppliquerFutur As Infragistics.Win.UltraWinEditors.UltraCheckEditor


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SpinEditorButton1 As Infragistics.Win.UltraWinEditors.SpinEditorButton = New Infragistics.Win.UltraWinEditors.SpinEditorButton
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SpinEditorButton2 As Infragistics.Win.UltraWinEditors.SpinEditorButton = New Infragistics.Win.UltraWinEditors.SpinEditorButton
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.PourcentTPSCombo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.PourcentTVQCombo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.AppliquerFutur = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Accept = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.AncienneMethodeCheck = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.NumeroTPSText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.NumeroTVQText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        CType(Me.PourcentTPSCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PourcentTVQCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AppliquerFutur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AncienneMethodeCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumeroTPSText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumeroTVQText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.TextVAlignAsString = "Top"
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Location = New System.Drawing.Point(24, 16)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(48, 23)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "TPS:"
        '
        'PourcentTPSCombo
        '
        Appearance2.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PourcentTPSCombo.Appearance = Appearance2
        Appearance3.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        SpinEditorButton1.Appearance = Appearance3
        Me.PourcentTPSCombo.ButtonsRight.Add(SpinEditorButton1)
        Me.PourcentTPSCombo.Location = New System.Drawing.Point(80, 15)
        Me.PourcentTPSCombo.Name = "PourcentTPSCombo"
        Me.PourcentTPSCombo.Size = New System.Drawing.Size(72, 19)
        Me.PourcentTPSCombo.TabIndex = 3
        Me.PourcentTPSCombo.Text = "10"
        Me.PourcentTPSCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentTPSCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance4.TextVAlignAsString = "Top"
        Me.UltraLabel2.Appearance = Appearance4
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 40)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(48, 23)
        Me.UltraLabel2.TabIndex = 0
        Me.UltraLabel2.Text = "TVQ:"
        '
        'PourcentTVQCombo
        '
        Appearance5.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.PourcentTVQCombo.Appearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        SpinEditorButton2.Appearance = Appearance6
        Me.PourcentTVQCombo.ButtonsRight.Add(SpinEditorButton2)
        Me.PourcentTVQCombo.Location = New System.Drawing.Point(80, 39)
        Me.PourcentTVQCombo.Name = "PourcentTVQCombo"
        Me.PourcentTVQCombo.Size = New System.Drawing.Size(72, 19)
        Me.PourcentTVQCombo.TabIndex = 4
        Me.PourcentTVQCombo.Text = "10"
        Me.PourcentTVQCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PourcentTVQCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AppliquerFutur
        '
        Me.AppliquerFutur.Checked = True
        Me.AppliquerFutur.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AppliquerFutur.Location = New System.Drawing.Point(23, 163)
        Me.AppliquerFutur.Name = "AppliquerFutur"
        Me.AppliquerFutur.Size = New System.Drawing.Size(240, 20)
        Me.AppliquerFutur.TabIndex = 0
        Me.AppliquerFutur.Text = "Appliquer à tous les nouveaux projets"
        '
        'Accept
        '
        Me.Accept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance7.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Accept.Appearance = Appearance7
        Me.Accept.DialogResult = System.Windows.Forms.DialogResult.OK
        Appearance8.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Accept.HotTrackAppearance = Appearance8
        Me.Accept.Location = New System.Drawing.Point(24, 220)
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
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.UltraButton1.Appearance = Appearance9
        Me.UltraButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance10.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.UltraButton1.HotTrackAppearance = Appearance10
        Me.UltraButton1.Location = New System.Drawing.Point(144, 220)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(96, 24)
        Me.UltraButton1.TabIndex = 2
        Me.UltraButton1.Text = "Annuler"
        Me.UltraButton1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton1.WrapText = False
        '
        'AncienneMethodeCheck
        '
        Me.AncienneMethodeCheck.Checked = True
        Me.AncienneMethodeCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AncienneMethodeCheck.Location = New System.Drawing.Point(23, 135)
        Me.AncienneMethodeCheck.Name = "AncienneMethodeCheck"
        Me.AncienneMethodeCheck.Size = New System.Drawing.Size(240, 20)
        Me.AncienneMethodeCheck.TabIndex = 5
        Me.AncienneMethodeCheck.Text = "Utiliser l'ancien calcul de TVQ (pré-2013)"
        '
        'UltraLabel3
        '
        Appearance11.TextVAlignAsString = "Top"
        Me.UltraLabel3.Appearance = Appearance11
        Me.UltraLabel3.Location = New System.Drawing.Point(23, 76)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(93, 23)
        Me.UltraLabel3.TabIndex = 6
        Me.UltraLabel3.Text = "Numéro de TPS:"
        '
        'UltraLabel4
        '
        Appearance12.TextVAlignAsString = "Top"
        Me.UltraLabel4.Appearance = Appearance12
        Me.UltraLabel4.Location = New System.Drawing.Point(24, 102)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(93, 23)
        Me.UltraLabel4.TabIndex = 7
        Me.UltraLabel4.Text = "Numéro de TVQ:"
        '
        'NumeroTPSText
        '
        Me.NumeroTPSText.Location = New System.Drawing.Point(126, 72)
        Me.NumeroTPSText.Name = "NumeroTPSText"
        Me.NumeroTPSText.Size = New System.Drawing.Size(137, 21)
        Me.NumeroTPSText.TabIndex = 8
        '
        'NumeroTVQText
        '
        Me.NumeroTVQText.Location = New System.Drawing.Point(126, 98)
        Me.NumeroTVQText.Name = "NumeroTVQText"
        Me.NumeroTVQText.Size = New System.Drawing.Size(137, 21)
        Me.NumeroTVQText.TabIndex = 9
        '
        'Taxes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(277, 252)
        Me.Controls.Add(Me.NumeroTVQText)
        Me.Controls.Add(Me.NumeroTPSText)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.AncienneMethodeCheck)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.AppliquerFutur)
        Me.Controls.Add(Me.PourcentTPSCombo)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.PourcentTVQCombo)
        Me.Controls.Add(Me.UltraButton1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Taxes"
        Me.Text = "Taxes"
        CType(Me.PourcentTPSCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PourcentTVQCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AppliquerFutur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AncienneMethodeCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumeroTPSText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumeroTVQText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
