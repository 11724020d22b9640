Partial Class InfosProjet
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim CommAppearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim CommAppearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim CommAppearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim CommAppearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim CommAppearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CommAppearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.SupprimerFour.Location = New System.Drawing.Point(701, 3)
        Me.SupprimerFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SupprimerFour.Name = "SupprimerFour"
        Me.SupprimerFour.Size = New System.Drawing.Size(101, 23)
        Me.SupprimerFour.TabIndex = 17
        Me.SupprimerFour.Text = "Supprimer"
        Me.SupprimerFour.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerFour.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerFour.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SupprimerFour.WrapText = False
        '
        'GroupExp
        '
        Me.GroupExp.Controls.Add(Me.UltraExpandableGroupBoxPanel4)
        Me.GroupExp.Expanded = False
        Me.GroupExp.ExpandedSize = New System.Drawing.Size(808, 519)
        Me.GroupExp.Location = New System.Drawing.Point(1, 408)
        Me.GroupExp.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupExp.Name = "GroupExp"
        Me.GroupExp.Size = New System.Drawing.Size(808, 22)
        Me.GroupExp.TabIndex = 3
        Me.GroupExp.Text = "Experts en sinistre"
        Me.GroupExp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GroupExp.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.GroupExp.WrapText = False
        '
        'UltraExpandableGroupBoxPanel4
        '
        Me.UltraExpandableGroupBoxPanel4.Controls.Add(Me.InsererExp)
        Me.UltraExpandableGroupBoxPanel4.Controls.Add(Me.TabsExp)
        Me.UltraExpandableGroupBoxPanel4.Controls.Add(Me.SupprimerExp)
        Me.UltraExpandableGroupBoxPanel4.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraExpandableGroupBoxPanel4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraExpandableGroupBoxPanel4.Name = "UltraExpandableGroupBoxPanel4"
        Me.UltraExpandableGroupBoxPanel4.Size = New System.Drawing.Size(842, 532)
        Me.UltraExpandableGroupBoxPanel4.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel4.Visible = False
        '
        'InsererExp
        '
        CommAppearance11.BackColor = System.Drawing.SystemColors.ControlLight
        CommAppearance11.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        CommAppearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        CommAppearance11.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.InsererExp.Appearance = CommAppearance11
        CommAppearance12.BackColor = System.Drawing.SystemColors.ControlLightLight
        CommAppearance12.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.InsererExp.HotTrackAppearance = CommAppearance12
        Me.InsererExp.Location = New System.Drawing.Point(589, 3)
        Me.InsererExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.InsererExp.Name = "InsererExp"
        Me.InsererExp.Size = New System.Drawing.Size(102, 23)
        Me.InsererExp.TabIndex = 17
        Me.InsererExp.Text = "Insérer expert"
        Me.InsererExp.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.InsererExp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.InsererExp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.InsererExp.WrapText = False
        '
        'TabsExp
        '
        Me.TabsExp.BackColorInternal = System.Drawing.Color.Transparent
        Me.TabsExp.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.TabsExp.Controls.Add(Me.UltraTabPageControl2)
        Me.TabsExp.Location = New System.Drawing.Point(6, 30)
        Me.TabsExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabsExp.Name = "TabsExp"
        Me.TabsExp.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.UltraGroupBox9, Me.UltraGroupBox10, Me.UltraGroupBox11, Me.UltraGroupBox12})
        Me.TabsExp.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.TabsExp.Size = New System.Drawing.Size(793, 460)
        Me.TabsExp.TabIndex = 0
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Nouveau"
        Me.TabsExp.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab4})
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Controls.Add(Me.UltraGroupBox9)
        Me.UltraTabSharedControlsPage3.Controls.Add(Me.UltraGroupBox10)
        Me.UltraTabSharedControlsPage3.Controls.Add(Me.UltraGroupBox11)
        Me.UltraTabSharedControlsPage3.Controls.Add(Me.UltraGroupBox12)
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraTabSharedControlsPage3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(789, 434)
        '
        'SupprimerExp
        '
        CommAppearance13.BackColor = System.Drawing.SystemColors.ControlLight
        CommAppearance13.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        CommAppearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        CommAppearance13.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.SupprimerExp.Appearance = CommAppearance13
        CommAppearance14.BackColor = System.Drawing.SystemColors.ControlLightLight
        CommAppearance14.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.SupprimerExp.HotTrackAppearance = CommAppearance14
        Me.SupprimerExp.Location = New System.Drawing.Point(701, 3)
        Me.SupprimerExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SupprimerExp.Name = "SupprimerExp"
        Me.SupprimerExp.Size = New System.Drawing.Size(101, 23)
        Me.SupprimerExp.TabIndex = 17
        Me.SupprimerExp.Text = "Supprimer"
        Me.SupprimerExp.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerExp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerExp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SupprimerExp.WrapText = False
        '
        'GroupAss
        '
        Me.GroupAss.Controls.Add(Me.UltraExpandableGroupBoxPanel5)
        Me.GroupAss.Expanded = False
        Me.GroupAss.ExpandedSize = New System.Drawing.Size(808, 523)
        Me.GroupAss.Location = New System.Drawing.Point(1, 384)
        Me.GroupAss.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupAss.Name = "GroupAss"
        Me.GroupAss.Size = New System.Drawing.Size(808, 22)
        Me.GroupAss.TabIndex = 2
        Me.GroupAss.Text = "Assureurs:"
        Me.GroupAss.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GroupAss.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.GroupAss.WrapText = False
        '
        'UltraExpandableGroupBoxPanel5
        '
        Me.UltraExpandableGroupBoxPanel5.Controls.Add(Me.InsererAss)
        Me.UltraExpandableGroupBoxPanel5.Controls.Add(Me.TabsAss)
        Me.UltraExpandableGroupBoxPanel5.Controls.Add(Me.SupprimerAss)
        Me.UltraExpandableGroupBoxPanel5.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraExpandableGroupBoxPanel5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraExpandableGroupBoxPanel5.Name = "UltraExpandableGroupBoxPanel5"
        Me.UltraExpandableGroupBoxPanel5.Size = New System.Drawing.Size(818, 506)
        Me.UltraExpandableGroupBoxPanel5.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel5.Visible = False
        '
        'InsererAss
        '
        CommAppearance15.BackColor = System.Drawing.SystemColors.ControlLight
        CommAppearance15.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        CommAppearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        CommAppearance15.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.InsererAss.Appearance = CommAppearance15
        CommAppearance16.BackColor = System.Drawing.SystemColors.ControlLightLight
        CommAppearance16.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.InsererAss.HotTrackAppearance = CommAppearance16
        Me.InsererAss.Location = New System.Drawing.Point(581, 3)
        Me.InsererAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.InsererAss.Name = "InsererAss"
        Me.InsererAss.Size = New System.Drawing.Size(110, 23)
        Me.InsererAss.TabIndex = 17
        Me.InsererAss.Text = "Insérer assureur"
        Me.InsererAss.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.InsererAss.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.InsererAss.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.InsererAss.WrapText = False
        '
        'TabsAss
        '
        Me.TabsAss.BackColorInternal = System.Drawing.Color.Transparent
        Me.TabsAss.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.TabsAss.Controls.Add(Me.UltraTabPageControl3)
        Me.TabsAss.Location = New System.Drawing.Point(6, 30)
        Me.TabsAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabsAss.Name = "TabsAss"
        Me.TabsAss.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.UltraGroupBox13, Me.UltraGroupBox14, Me.UltraGroupBox15, Me.UltraGroupBox16})
        Me.TabsAss.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.TabsAss.Size = New System.Drawing.Size(793, 460)
        Me.TabsAss.TabIndex = 0
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Nouveau"
        Me.TabsAss.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab5})
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Controls.Add(Me.UltraGroupBox13)
        Me.UltraTabSharedControlsPage4.Controls.Add(Me.UltraGroupBox14)
        Me.UltraTabSharedControlsPage4.Controls.Add(Me.UltraGroupBox15)
        Me.UltraTabSharedControlsPage4.Controls.Add(Me.UltraGroupBox16)
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraTabSharedControlsPage4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(789, 434)
        '
        'SupprimerAss
        '
        CommAppearance17.BackColor = System.Drawing.SystemColors.ControlLight
        CommAppearance17.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        CommAppearance17.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        CommAppearance17.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.SupprimerAss.Appearance = CommAppearance17
        CommAppearance18.BackColor = System.Drawing.SystemColors.ControlLightLight
        CommAppearance18.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.SupprimerAss.HotTrackAppearance = CommAppearance18
        Me.SupprimerAss.Location = New System.Drawing.Point(701, 3)
        Me.SupprimerAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SupprimerAss.Name = "SupprimerAss"
        Me.SupprimerAss.Size = New System.Drawing.Size(101, 23)
        Me.SupprimerAss.TabIndex = 17
        Me.SupprimerAss.Text = "Supprimer"
        Me.SupprimerAss.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerAss.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerAss.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SupprimerAss.WrapText = False
        '
        'GroupClient
        '
        Me.GroupClient.Controls.Add(Me.UltraExpandableGroupBoxPanel6)
        Me.GroupClient.Expanded = False
        Me.GroupClient.ExpandedSize = New System.Drawing.Size(808, 546)
        Me.GroupClient.Location = New System.Drawing.Point(1, 360)
        Me.GroupClient.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupClient.Name = "GroupClient"
        Me.GroupClient.Size = New System.Drawing.Size(808, 22)
        Me.GroupClient.TabIndex = 1
        Me.GroupClient.Text = "Clients"
        Me.GroupClient.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GroupClient.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.GroupClient.WrapText = False
        '
        'UltraExpandableGroupBoxPanel6
        '
        Me.UltraExpandableGroupBoxPanel6.Controls.Add(Me.InsererClient)
        Me.UltraExpandableGroupBoxPanel6.Controls.Add(Me.TabsClient)
        Me.UltraExpandableGroupBoxPanel6.Controls.Add(Me.SupprimerClient)
        Me.UltraExpandableGroupBoxPanel6.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraExpandableGroupBoxPanel6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraExpandableGroupBoxPanel6.Name = "UltraExpandableGroupBoxPanel6"
        Me.UltraExpandableGroupBoxPanel6.Size = New System.Drawing.Size(808, 532)
        Me.UltraExpandableGroupBoxPanel6.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel6.Visible = False
        '
        'InsererClient
        '
        CommAppearance19.BackColor = System.Drawing.SystemColors.ControlLight
        CommAppearance19.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        CommAppearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        CommAppearance19.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.InsererClient.Appearance = CommAppearance19
        CommAppearance20.BackColor = System.Drawing.SystemColors.ControlLightLight
        CommAppearance20.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.InsererClient.HotTrackAppearance = CommAppearance20
        Me.InsererClient.Location = New System.Drawing.Point(589, 3)
        Me.InsererClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.InsererClient.Name = "InsererClient"
        Me.InsererClient.Size = New System.Drawing.Size(102, 23)
        Me.InsererClient.TabIndex = 17
        Me.InsererClient.Text = "Insérer client"
        Me.InsererClient.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.InsererClient.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.InsererClient.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.InsererClient.WrapText = False
        '
        'TabsClient
        '
        Me.TabsClient.BackColorInternal = System.Drawing.Color.Transparent
        Me.TabsClient.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.TabsClient.Controls.Add(Me.UltraTabPageControl4)
        Me.TabsClient.Location = New System.Drawing.Point(6, 30)
        Me.TabsClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabsClient.Name = "TabsClient"
        Me.TabsClient.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.UltraGroupBox17, Me.UltraGroupBox18, Me.UltraGroupBox19, Me.UltraGroupBox20})
        Me.TabsClient.SharedControlsPage = Me.UltraTabSharedControlsPage5
        Me.TabsClient.Size = New System.Drawing.Size(793, 487)
        Me.TabsClient.TabIndex = 0
        UltraTab6.TabPage = Me.UltraTabPageControl4
        UltraTab6.Text = "Nouveau"
        Me.TabsClient.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6})
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Controls.Add(Me.UltraGroupBox17)
        Me.UltraTabSharedControlsPage5.Controls.Add(Me.UltraGroupBox18)
        Me.UltraTabSharedControlsPage5.Controls.Add(Me.UltraGroupBox19)
        Me.UltraTabSharedControlsPage5.Controls.Add(Me.UltraGroupBox20)
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraTabSharedControlsPage5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(789, 461)
        '
        'SupprimerClient
        '
        CommAppearance21.BackColor = System.Drawing.SystemColors.ControlLight
        CommAppearance21.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        CommAppearance21.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        CommAppearance21.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.SupprimerClient.Appearance = CommAppearance21
        CommAppearance22.BackColor = System.Drawing.SystemColors.ControlLightLight
        CommAppearance22.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.SupprimerClient.HotTrackAppearance = CommAppearance22
        Me.SupprimerClient.Location = New System.Drawing.Point(701, 3)
        Me.SupprimerClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SupprimerClient.Name = "SupprimerClient"
        Me.SupprimerClient.Size = New System.Drawing.Size(101, 23)
        Me.SupprimerClient.TabIndex = 17
        Me.SupprimerClient.Text = "Supprimer"
        Me.SupprimerClient.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerClient.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerClient.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SupprimerClient.WrapText = False
        '
        'GroupPro
        '
        Me.GroupPro.Controls.Add(Me.UltraExpandableGroupBoxPanel7)
        Me.GroupPro.Expanded = False
        Me.GroupPro.ExpandedSize = New System.Drawing.Size(808, 553)
        Me.GroupPro.Location = New System.Drawing.Point(1, 432)
        Me.GroupPro.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupPro.Name = "GroupPro"
        Me.GroupPro.Size = New System.Drawing.Size(808, 22)
        Me.GroupPro.TabIndex = 4
        Me.GroupPro.Text = "Professionnels:"
        Me.GroupPro.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GroupPro.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.GroupPro.WrapText = False
        '
        'UltraExpandableGroupBoxPanel7
        '
        Me.UltraExpandableGroupBoxPanel7.Controls.Add(Me.InsererPro)
        Me.UltraExpandableGroupBoxPanel7.Controls.Add(Me.TabsPro)
        Me.UltraExpandableGroupBoxPanel7.Controls.Add(Me.SupprimerPro)
        Me.UltraExpandableGroupBoxPanel7.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraExpandableGroupBoxPanel7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraExpandableGroupBoxPanel7.Name = "UltraExpandableGroupBoxPanel7"
        Me.UltraExpandableGroupBoxPanel7.Size = New System.Drawing.Size(805, 534)
        Me.UltraExpandableGroupBoxPanel7.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel7.Visible = False
        '
        'InsererPro
        '
        CommAppearance23.BackColor = System.Drawing.SystemColors.ControlLight
        CommAppearance23.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        CommAppearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        CommAppearance23.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.InsererPro.Appearance = CommAppearance23
        CommAppearance24.BackColor = System.Drawing.SystemColors.ControlLightLight
        CommAppearance24.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.InsererPro.HotTrackAppearance = CommAppearance24
        Me.InsererPro.Location = New System.Drawing.Point(553, 3)
        Me.InsererPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.InsererPro.Name = "InsererPro"
        Me.InsererPro.Size = New System.Drawing.Size(138, 23)
        Me.InsererPro.TabIndex = 17
        Me.InsererPro.Text = "Insérer professionnel"
        Me.InsererPro.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.InsererPro.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.InsererPro.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.InsererPro.WrapText = False
        '
        'TabsPro
        '
        Me.TabsPro.BackColorInternal = System.Drawing.Color.Transparent
        Me.TabsPro.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.TabsPro.Controls.Add(Me.UltraTabPageControl5)
        Me.TabsPro.Location = New System.Drawing.Point(6, 30)
        Me.TabsPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabsPro.Name = "TabsPro"
        Me.TabsPro.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.TypePro, Me.UltraGroupBox21, Me.UltraGroupBox22, Me.UltraGroupBox23, Me.UltraGroupBox24, Me.UltraLabel121})
        Me.TabsPro.SharedControlsPage = Me.UltraTabSharedControlsPage6
        Me.TabsPro.Size = New System.Drawing.Size(793, 498)
        Me.TabsPro.TabIndex = 0
        UltraTab7.TabPage = Me.UltraTabPageControl5
        UltraTab7.Text = "Nouveau"
        Me.TabsPro.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab7})
        '
        'UltraTabSharedControlsPage6
        '
        Me.UltraTabSharedControlsPage6.Controls.Add(Me.TypePro)
        Me.UltraTabSharedControlsPage6.Controls.Add(Me.UltraGroupBox21)
        Me.UltraTabSharedControlsPage6.Controls.Add(Me.UltraGroupBox22)
        Me.UltraTabSharedControlsPage6.Controls.Add(Me.UltraGroupBox23)
        Me.UltraTabSharedControlsPage6.Controls.Add(Me.UltraGroupBox24)
        Me.UltraTabSharedControlsPage6.Controls.Add(Me.UltraLabel121)
        Me.UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraTabSharedControlsPage6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage6.Size = New System.Drawing.Size(789, 472)
        '
        'SupprimerPro
        '
        CommAppearance25.BackColor = System.Drawing.SystemColors.ControlLight
        CommAppearance25.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        CommAppearance25.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        CommAppearance25.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.SupprimerPro.Appearance = CommAppearance25
        CommAppearance26.BackColor = System.Drawing.SystemColors.ControlLightLight
        CommAppearance26.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.SupprimerPro.HotTrackAppearance = CommAppearance26
        Me.SupprimerPro.Location = New System.Drawing.Point(701, 3)
        Me.SupprimerPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SupprimerPro.Name = "SupprimerPro"
        Me.SupprimerPro.Size = New System.Drawing.Size(101, 23)
        Me.SupprimerPro.TabIndex = 17
        Me.SupprimerPro.Text = "Supprimer"
        Me.SupprimerPro.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerPro.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerPro.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SupprimerPro.WrapText = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.InfosGenGroup)
        Me.Panel1.Controls.Add(Me.GroupClient)
        Me.Panel1.Controls.Add(Me.GroupAss)
        Me.Panel1.Controls.Add(Me.GroupExp)
        Me.Panel1.Controls.Add(Me.GroupPro)
        Me.Panel1.Controls.Add(Me.GroupFour)
        Me.Panel1.Controls.Add(Me.GroupST)
        Me.Panel1.Controls.Add(Me.PanelOKAnnuler)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 3, 12, 0)
        Me.Panel1.Size = New System.Drawing.Size(829, 788)
        Me.Panel1.TabIndex = 30
        '
        'PanelOKAnnuler
        '
        Me.PanelOKAnnuler.BackColor = System.Drawing.SystemColors.Control
        Me.PanelOKAnnuler.Controls.Add(Me.BoutonOK)
        Me.PanelOKAnnuler.Controls.Add(Me.BoutonAnnuler)
        Me.PanelOKAnnuler.Location = New System.Drawing.Point(2, 506)
        Me.PanelOKAnnuler.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PanelOKAnnuler.Name = "PanelOKAnnuler"
        Me.PanelOKAnnuler.Size = New System.Drawing.Size(810, 53)
        Me.PanelOKAnnuler.TabIndex = 7
        '
        'BoutonOK
        '
        Me.BoutonOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CommAppearance29.BackColor = System.Drawing.SystemColors.ControlLight
        CommAppearance29.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        CommAppearance29.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        CommAppearance29.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.BoutonOK.Appearance = CommAppearance29
        CommAppearance30.BackColor = System.Drawing.SystemColors.ControlLightLight
        CommAppearance30.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.BoutonOK.HotTrackAppearance = CommAppearance30
        Me.BoutonOK.Location = New System.Drawing.Point(589, 23)
        Me.BoutonOK.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.BoutonOK.Name = "BoutonOK"
        Me.BoutonOK.Size = New System.Drawing.Size(102, 23)
        Me.BoutonOK.TabIndex = 0
        Me.BoutonOK.Text = "OK"
        Me.BoutonOK.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoutonOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoutonOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.BoutonOK.WrapText = False
        '
        'BoutonAnnuler
        '
        Me.BoutonAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CommAppearance31.BackColor = System.Drawing.SystemColors.ControlLight
        CommAppearance31.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        CommAppearance31.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        CommAppearance31.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.BoutonAnnuler.Appearance = CommAppearance31
        Me.BoutonAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        CommAppearance32.BackColor = System.Drawing.SystemColors.ControlLightLight
        CommAppearance32.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.BoutonAnnuler.HotTrackAppearance = CommAppearance32
        Me.BoutonAnnuler.Location = New System.Drawing.Point(701, 23)
        Me.BoutonAnnuler.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.BoutonAnnuler.Name = "BoutonAnnuler"
        Me.BoutonAnnuler.Size = New System.Drawing.Size(101, 23)
        Me.BoutonAnnuler.TabIndex = 1
        Me.BoutonAnnuler.Text = "Annuler"
        Me.BoutonAnnuler.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoutonAnnuler.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoutonAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.BoutonAnnuler.WrapText = False
        '
        'UltraFlowLayoutManager1
        '
        Me.UltraFlowLayoutManager1.HorizontalGap = 2
        Me.UltraFlowLayoutManager1.Margins.Right = 12
        Me.UltraFlowLayoutManager1.Margins.Top = 2
        Me.UltraFlowLayoutManager1.VerticalGap = 1
        '
        'InfosProjet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 715)
        Me.Controls.Add(Me.UltraScrollBar1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InfosProjet"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informations relatives au projet"
        Me.UltraTabPageControl15.ResumeLayout(False)
        Me.UltraTabPageControl15.PerformLayout()
        CType(Me.TypeST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.NomCompagnieST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrenomPersonneST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NomPersonneST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosteST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NomFicheST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.TelTravailST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelMaisonST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CellST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FaxST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CourrielST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelTravail2ST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosteTravailST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosteTravail2ST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        CType(Me.NoRueST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VilleST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodePostalST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PaysST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProvinceST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wwwST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        Me.UltraGroupBox4.PerformLayout()
        CType(Me.NotesST, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.TypeFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox5.ResumeLayout(False)
        Me.UltraGroupBox5.PerformLayout()
        CType(Me.NomCompagnieFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrenomPersonneFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NomPersonneFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosteFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NomFicheFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox6.ResumeLayout(False)
        Me.UltraGroupBox6.PerformLayout()
        CType(Me.TelTravailFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelMaisonFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CellFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FaxFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CourrielFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelTravail2Four, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosteTravailFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosteTravail2Four, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox7.ResumeLayout(False)
        Me.UltraGroupBox7.PerformLayout()
        CType(Me.NoRueFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VilleFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodePostalFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PaysFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProvinceFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wwwFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox8.ResumeLayout(False)
        Me.UltraGroupBox8.PerformLayout()
        CType(Me.NotesFour, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.UltraGroupBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox9.ResumeLayout(False)
        Me.UltraGroupBox9.PerformLayout()
        CType(Me.NomCompagnieExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrenomPersonneExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NomPersonneExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosteExp, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
