Partial Public Class InfosProjet
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        Dim appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ultraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
        Dim ultraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Numero")
        Dim ultraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Icone")
        Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim valueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim valueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim valueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ultraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim scrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ultraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraLabel105.Name = "UltraLabel105"
        Me.UltraLabel105.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel105.TabIndex = 0
        Me.UltraLabel105.Text = "Tél. travail:"
        Me.TelMaisonPro.Location = New System.Drawing.Point(102, 96)
        Me.TelMaisonPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TelMaisonPro.Name = "TelMaisonPro"
        Me.TelMaisonPro.Size = New System.Drawing.Size(119, 21)
        Me.TelMaisonPro.TabIndex = 4
        Me.UltraLabel106.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel106.Location = New System.Drawing.Point(10, 96)
        Me.UltraLabel106.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel106.Name = "UltraLabel106"
        Me.UltraLabel106.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel106.TabIndex = 0
        Me.UltraLabel106.Text = "Tél. maison:"
        Me.UltraLabel107.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel107.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel107.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel107.Name = "UltraLabel107"
        Me.UltraLabel107.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel107.TabIndex = 0
        Me.UltraLabel107.Text = "Cellulaire:"
        Me.CellPro.Location = New System.Drawing.Point(102, 125)
        Me.CellPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CellPro.Name = "CellPro"
        Me.CellPro.Size = New System.Drawing.Size(119, 21)
        Me.CellPro.TabIndex = 5
        Me.FaxPro.Location = New System.Drawing.Point(102, 153)
        Me.FaxPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.FaxPro.Name = "FaxPro"
        Me.FaxPro.Size = New System.Drawing.Size(119, 21)
        Me.FaxPro.TabIndex = 6
        Me.UltraLabel108.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel108.Location = New System.Drawing.Point(10, 153)
        Me.UltraLabel108.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel108.Name = "UltraLabel108"
        Me.UltraLabel108.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel108.TabIndex = 0
        Me.UltraLabel108.Text = "Fax:"
        Me.UltraLabel109.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel109.Location = New System.Drawing.Point(10, 182)
        Me.UltraLabel109.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel109.Name = "UltraLabel109"
        Me.UltraLabel109.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel109.TabIndex = 0
        Me.UltraLabel109.Text = "Courriel:"
        Me.CourrielPro.Location = New System.Drawing.Point(102, 182)
        Me.CourrielPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CourrielPro.Name = "CourrielPro"
        Me.CourrielPro.Size = New System.Drawing.Size(257, 21)
        Me.CourrielPro.TabIndex = 7
        Me.TelTravail2Pro.Location = New System.Drawing.Point(102, 68)
        Me.TelTravail2Pro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TelTravail2Pro.Name = "TelTravail2Pro"
        Me.TelTravail2Pro.Size = New System.Drawing.Size(119, 21)
        Me.TelTravail2Pro.TabIndex = 2
        Me.UltraLabel110.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel110.Location = New System.Drawing.Point(10, 68)
        Me.UltraLabel110.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel110.Name = "UltraLabel110"
        Me.UltraLabel110.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel110.TabIndex = 0
        Me.UltraLabel110.Text = "Tél. travail 2:"
        Me.UltraLabel111.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel111.Location = New System.Drawing.Point(230, 39)
        Me.UltraLabel111.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel111.Name = "UltraLabel111"
        Me.UltraLabel111.Size = New System.Drawing.Size(36, 27)
        Me.UltraLabel111.TabIndex = 0
        Me.UltraLabel111.Text = "poste "
        Me.UltraLabel112.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel112.Location = New System.Drawing.Point(230, 68)
        Me.UltraLabel112.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel112.Name = "UltraLabel112"
        Me.UltraLabel112.Size = New System.Drawing.Size(36, 27)
        Me.UltraLabel112.TabIndex = 0
        Me.UltraLabel112.Text = "poste "
        Me.PosteTravailPro.Location = New System.Drawing.Point(276, 39)
        Me.PosteTravailPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PosteTravailPro.Name = "PosteTravailPro"
        Me.PosteTravailPro.Size = New System.Drawing.Size(83, 21)
        Me.PosteTravailPro.TabIndex = 1
        Me.PosteTravail2Pro.Location = New System.Drawing.Point(276, 68)
        Me.PosteTravail2Pro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PosteTravail2Pro.Name = "PosteTravail2Pro"
        Me.PosteTravail2Pro.Size = New System.Drawing.Size(83, 21)
        Me.PosteTravail2Pro.TabIndex = 3
        Me.UltraGroupBox23.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox23.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RaisedInner
        Me.UltraGroupBox23.Controls.Add(Me.NoRuePro)
        Me.UltraGroupBox23.Controls.Add(Me.UltraLabel113)
        Me.UltraGroupBox23.Controls.Add(Me.VillePro)
        Me.UltraGroupBox23.Controls.Add(Me.UltraLabel114)
        Me.UltraGroupBox23.Controls.Add(Me.UltraLabel115)
        Me.UltraGroupBox23.Controls.Add(Me.CodePostalPro)
        Me.UltraGroupBox23.Controls.Add(Me.PaysPro)
        Me.UltraGroupBox23.Controls.Add(Me.UltraLabel116)
        Me.UltraGroupBox23.Controls.Add(Me.ProvincePro)
        Me.UltraGroupBox23.Controls.Add(Me.UltraLabel117)
        Me.UltraGroupBox23.Controls.Add(Me.UltraLabel118)
        Me.UltraGroupBox23.Controls.Add(Me.wwwPro)
        appearance1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox23.HeaderAppearance = appearance1
        Me.UltraGroupBox23.Location = New System.Drawing.Point(5, 274)
        Me.UltraGroupBox23.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox23.Name = "UltraGroupBox23"
        Me.UltraGroupBox23.Size = New System.Drawing.Size(378, 192)
        Me.UltraGroupBox23.TabIndex = 9
        Me.UltraGroupBox23.Text = "Adresse"
        Me.NoRuePro.Location = New System.Drawing.Point(102, 39)
        Me.NoRuePro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NoRuePro.Name = "NoRuePro"
        Me.NoRuePro.Size = New System.Drawing.Size(257, 21)
        Me.NoRuePro.TabIndex = 0
        Me.UltraLabel113.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel113.Location = New System.Drawing.Point(10, 39)
        Me.UltraLabel113.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel113.Name = "UltraLabel113"
        Me.UltraLabel113.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel113.TabIndex = 0
        Me.UltraLabel113.Text = "No. et rue:"
        Me.VillePro.Location = New System.Drawing.Point(102, 68)
        Me.VillePro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.VillePro.Name = "VillePro"
        Me.VillePro.Size = New System.Drawing.Size(257, 21)
        Me.VillePro.TabIndex = 1
        Me.UltraLabel114.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel114.Location = New System.Drawing.Point(10, 68)
        Me.UltraLabel114.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel114.Name = "UltraLabel114"
        Me.UltraLabel114.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel114.TabIndex = 0
        Me.UltraLabel114.Text = "Ville:"
        Me.UltraLabel115.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel115.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel115.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel115.Name = "UltraLabel115"
        Me.UltraLabel115.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel115.TabIndex = 0
        Me.UltraLabel115.Text = "Code postal:"
        Me.CodePostalPro.Location = New System.Drawing.Point(102, 125)
        Me.CodePostalPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CodePostalPro.Name = "CodePostalPro"
        Me.CodePostalPro.Size = New System.Drawing.Size(119, 21)
        Me.CodePostalPro.TabIndex = 4
        Me.PaysPro.Location = New System.Drawing.Point(266, 96)
        Me.PaysPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PaysPro.Name = "PaysPro"
        Me.PaysPro.Size = New System.Drawing.Size(92, 21)
        Me.PaysPro.TabIndex = 3
        Me.UltraLabel116.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel116.Location = New System.Drawing.Point(230, 96)
        Me.UltraLabel116.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel116.Name = "UltraLabel116"
        Me.UltraLabel116.Size = New System.Drawing.Size(46, 29)
        Me.UltraLabel116.TabIndex = 0
        Me.UltraLabel116.Text = "Pays:"
        Me.ProvincePro.Location = New System.Drawing.Point(102, 96)
        Me.ProvincePro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ProvincePro.Name = "ProvincePro"
        Me.ProvincePro.Size = New System.Drawing.Size(119, 21)
        Me.ProvincePro.TabIndex = 2
        Me.ProvincePro.Text = "Québec"
        Me.UltraLabel117.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel117.Location = New System.Drawing.Point(10, 96)
        Me.UltraLabel117.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel117.Name = "UltraLabel117"
        Me.UltraLabel117.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel117.TabIndex = 0
        Me.UltraLabel117.Text = "Province:"
        Me.UltraLabel118.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel118.Location = New System.Drawing.Point(10, 153)
        Me.UltraLabel118.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel118.Name = "UltraLabel118"
        Me.UltraLabel118.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel118.TabIndex = 0
        Me.UltraLabel118.Text = "Site web:"
        Me.wwwPro.Location = New System.Drawing.Point(102, 153)
        Me.wwwPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.wwwPro.Name = "wwwPro"
        Me.wwwPro.Size = New System.Drawing.Size(257, 21)
        Me.wwwPro.TabIndex = 5
        Me.wwwPro.Text = "www."
        Me.UltraGroupBox24.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox24.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RaisedInner
        Me.UltraGroupBox24.Controls.Add(Me.NotesPro)
        appearance2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox24.HeaderAppearance = appearance2
        Me.UltraGroupBox24.Location = New System.Drawing.Point(393, 274)
        Me.UltraGroupBox24.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox24.Name = "UltraGroupBox24"
        Me.UltraGroupBox24.Size = New System.Drawing.Size(377, 192)
        Me.UltraGroupBox24.TabIndex = 10
        Me.UltraGroupBox24.Text = "Notes"
        Me.NotesPro.AcceptsReturn = True
        Me.NotesPro.Location = New System.Drawing.Point(18, 39)
        Me.NotesPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NotesPro.Multiline = True
        Me.NotesPro.Name = "NotesPro"
        Me.NotesPro.Size = New System.Drawing.Size(341, 143)
        Me.NotesPro.TabIndex = 0
        Me.UltraLabel121.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel121.Location = New System.Drawing.Point(10, 16)
        Me.UltraLabel121.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel121.Name = "UltraLabel121"
        Me.UltraLabel121.Size = New System.Drawing.Size(110, 29)
        Me.UltraLabel121.TabIndex = 0
        Me.UltraLabel121.Text = "Type de profess.:"
        ultraDataColumn3.DataType = GetType(System.Drawing.Bitmap)
        Me.DataCategories.Band.Columns.AddRange(New Object() {ultraDataColumn1, ultraDataColumn2, ultraDataColumn3})
        appearance3.BackColor = System.Drawing.Color.White
        appearance3.BorderColor = System.Drawing.SystemColors.ControlDark
        appearance3.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.noProjet.Appearance = appearance3
        Me.noProjet.BackColor = System.Drawing.Color.White
        Me.noProjet.Location = New System.Drawing.Point(138, 9)
        Me.noProjet.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.noProjet.Name = "noProjet"
        Me.noProjet.Size = New System.Drawing.Size(175, 19)
        Me.noProjet.TabIndex = 0
        Me.noProjet.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.noProjet.WordWrap = False
        Me.questionLabel.BackColor = System.Drawing.Color.Transparent
        Me.questionLabel.Location = New System.Drawing.Point(10, 9)
        Me.questionLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.questionLabel.Name = "questionLabel"
        Me.questionLabel.Size = New System.Drawing.Size(119, 29)
        Me.questionLabel.TabIndex = 14
        Me.questionLabel.Text = "No. de réf. interne:"
        appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.typeProjet.Appearance = appearance4
        appearance5.BackColor = System.Drawing.SystemColors.Control
        appearance5.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance5.BorderColor = System.Drawing.SystemColors.Control
        Me.typeProjet.ButtonAppearance = appearance5
        valueListItem1.DataValue = "Évaluation"
        valueListItem1.DisplayText = "Évaluation"
        Me.typeProjet.Items.AddRange(New Infragistics.Win.ValueListItem() {valueListItem1})
        Me.typeProjet.Location = New System.Drawing.Point(138, 116)
        Me.typeProjet.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.typeProjet.Name = "typeProjet"
        Me.typeProjet.Size = New System.Drawing.Size(248, 19)
        Me.typeProjet.TabIndex = 3
        Me.typeProjet.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.typeProjet.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(10, 39)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 27)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Description:"
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(10, 116)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 27)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Type de projet:"
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(10, 143)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 29)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Type de bâtiment:"
        Me.description.AcceptsReturn = True
        appearance6.BackColor = System.Drawing.Color.White
        appearance6.BorderColor = System.Drawing.SystemColors.ControlDark
        appearance6.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.description.Appearance = appearance6
        Me.description.BackColor = System.Drawing.Color.White
        Me.description.Location = New System.Drawing.Point(138, 39)
        Me.description.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.description.Multiline = True
        Me.description.Name = "description"
        Me.description.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.description.Size = New System.Drawing.Size(488, 39)
        Me.description.TabIndex = 2
        Me.description.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.typeBatiment.Appearance = appearance7
        appearance8.BackColor = System.Drawing.SystemColors.Control
        appearance8.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance8.BorderColor = System.Drawing.SystemColors.Control
        Me.typeBatiment.ButtonAppearance = appearance8
        valueListItem2.DataValue = "Résidentiel"
        valueListItem2.DisplayText = "Résidentiel"
        valueListItem3.DataValue = "Commercial"
        valueListItem3.DisplayText = "Commercial"
        Me.typeBatiment.Items.AddRange(New Infragistics.Win.ValueListItem() {valueListItem2, valueListItem3})
        Me.typeBatiment.Location = New System.Drawing.Point(138, 143)
        Me.typeBatiment.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.typeBatiment.Name = "typeBatiment"
        Me.typeBatiment.Size = New System.Drawing.Size(248, 19)
        Me.typeBatiment.TabIndex = 4
        Me.typeBatiment.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.typeBatiment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.InfosGenGroup.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.InfosGenGroup.ExpandedSize = New System.Drawing.Size(808, 354)
        Me.InfosGenGroup.Location = New System.Drawing.Point(1, 4)
        Me.InfosGenGroup.Margin = New System.Windows.Forms.Padding(1)
        Me.InfosGenGroup.Name = "InfosGenGroup"
        Me.InfosGenGroup.Size = New System.Drawing.Size(808, 354)
        Me.InfosGenGroup.TabIndex = 0
        Me.InfosGenGroup.Text = "Informations générales"
        Me.InfosGenGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.InfosGenGroup.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.InfosGenGroup.WrapText = False
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.PreparePar)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label1)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.UltraGroupBox25)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.noProjet)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.questionLabel)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.typeBatiment)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.typeProjet)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label2)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.description)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label3)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label4)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.noProjetExt)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label5)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(2, 20)
        Me.UltraExpandableGroupBoxPanel1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(804, 332)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        appearance9.BackColor = System.Drawing.Color.White
        appearance9.BorderColor = System.Drawing.SystemColors.ControlDark
        appearance9.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.PreparePar.Appearance = appearance9
        Me.PreparePar.BackColor = System.Drawing.Color.White
        Me.PreparePar.Location = New System.Drawing.Point(138, 86)
        Me.PreparePar.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PreparePar.Name = "PreparePar"
        Me.PreparePar.Size = New System.Drawing.Size(248, 19)
        Me.PreparePar.TabIndex = 1
        Me.PreparePar.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PreparePar.WordWrap = False
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(10, 86)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 29)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Préparé par:"
        Me.UltraGroupBox25.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox25.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraGroupBox25.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RaisedInner
        appearance10.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox25.ContentAreaAppearance = appearance10
        Me.UltraGroupBox25.Controls.Add(Me.UltraLabel20)
        Me.UltraGroupBox25.Controls.Add(Me.UltraLabel21)
        Me.UltraGroupBox25.Controls.Add(Me.CodePostalProjet)
        Me.UltraGroupBox25.Controls.Add(Me.PaysProjet)
        Me.UltraGroupBox25.Controls.Add(Me.UltraLabel22)
        Me.UltraGroupBox25.Controls.Add(Me.ProvinceProjet)
        Me.UltraGroupBox25.Controls.Add(Me.NoRueProjet)
        Me.UltraGroupBox25.Controls.Add(Me.UltraLabel23)
        Me.UltraGroupBox25.Controls.Add(Me.UltraLabel19)
        Me.UltraGroupBox25.Controls.Add(Me.VilleProjet)
        appearance11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox25.HeaderAppearance = appearance11
        Me.UltraGroupBox25.Location = New System.Drawing.Point(7, 163)
        Me.UltraGroupBox25.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox25.Name = "UltraGroupBox25"
        Me.UltraGroupBox25.Size = New System.Drawing.Size(415, 162)
        Me.UltraGroupBox25.TabIndex = 5
        Me.UltraGroupBox25.Text = "Lieu du projet"
        Me.UltraLabel20.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel20.Location = New System.Drawing.Point(10, 68)
        Me.UltraLabel20.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel20.TabIndex = 21
        Me.UltraLabel20.Text = "Ville:"
        Me.UltraLabel21.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel21.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel21.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel21.TabIndex = 18
        Me.UltraLabel21.Text = "Code postal:"
        Me.CodePostalProjet.Location = New System.Drawing.Point(138, 125)
        Me.CodePostalProjet.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CodePostalProjet.Name = "CodePostalProjet"
        Me.CodePostalProjet.Size = New System.Drawing.Size(120, 21)
        Me.CodePostalProjet.TabIndex = 4
        Me.PaysProjet.Location = New System.Drawing.Point(305, 96)
        Me.PaysProjet.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PaysProjet.Name = "PaysProjet"
        Me.PaysProjet.Size = New System.Drawing.Size(92, 21)
        Me.PaysProjet.TabIndex = 3
        Me.UltraLabel22.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel22.Location = New System.Drawing.Point(266, 96)
        Me.UltraLabel22.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(46, 29)
        Me.UltraLabel22.TabIndex = 19
        Me.UltraLabel22.Text = "Pays:"
        Me.ProvinceProjet.Location = New System.Drawing.Point(138, 96)
        Me.ProvinceProjet.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ProvinceProjet.Name = "ProvinceProjet"
        Me.ProvinceProjet.Size = New System.Drawing.Size(120, 21)
        Me.ProvinceProjet.TabIndex = 2
        Me.ProvinceProjet.Text = "Québec"
        Me.NoRueProjet.Location = New System.Drawing.Point(138, 39)
        Me.NoRueProjet.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NoRueProjet.Name = "NoRueProjet"
        Me.NoRueProjet.Size = New System.Drawing.Size(258, 21)
        Me.NoRueProjet.TabIndex = 0
        Me.UltraLabel23.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel23.Location = New System.Drawing.Point(10, 96)
        Me.UltraLabel23.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel23.Name = "UltraLabel23"
        Me.UltraLabel23.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel23.TabIndex = 20
        Me.UltraLabel23.Text = "Province:"
        Me.UltraLabel19.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel19.Location = New System.Drawing.Point(10, 39)
        Me.UltraLabel19.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel19.TabIndex = 22
        Me.UltraLabel19.Text = "No. et rue:"
        Me.VilleProjet.Location = New System.Drawing.Point(138, 68)
        Me.VilleProjet.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.VilleProjet.Name = "VilleProjet"
        Me.VilleProjet.Size = New System.Drawing.Size(258, 21)
        Me.VilleProjet.TabIndex = 1
        appearance12.BackColor = System.Drawing.Color.White
        appearance12.BorderColor = System.Drawing.SystemColors.ControlDark
        appearance12.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.noProjetExt.Appearance = appearance12
        Me.noProjetExt.BackColor = System.Drawing.Color.White
        Me.noProjetExt.Location = New System.Drawing.Point(451, 9)
        Me.noProjetExt.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.noProjetExt.Name = "noProjetExt"
        Me.noProjetExt.Size = New System.Drawing.Size(175, 19)
        Me.noProjetExt.TabIndex = 0
        Me.noProjetExt.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.noProjetExt.WordWrap = False
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(341, 9)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 29)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "No. de réf. externe:"
        Me.GroupST.Controls.Add(Me.UltraExpandableGroupBoxPanel3)
        Me.GroupST.Expanded = False
        Me.GroupST.ExpandedSize = New System.Drawing.Size(808, 557)
        Me.GroupST.Location = New System.Drawing.Point(1, 480)
        Me.GroupST.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupST.Name = "GroupST"
        Me.GroupST.Size = New System.Drawing.Size(808, 22)
        Me.GroupST.TabIndex = 6
        Me.GroupST.Text = "Sous-traitants"
        Me.GroupST.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GroupST.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.GroupST.WrapText = False
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.InsererST)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.TabsST)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.SupprimerST)
        Me.UltraExpandableGroupBoxPanel3.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraExpandableGroupBoxPanel3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraExpandableGroupBoxPanel3.Name = "UltraExpandableGroupBoxPanel3"
        Me.UltraExpandableGroupBoxPanel3.Size = New System.Drawing.Size(818, 550)
        Me.UltraExpandableGroupBoxPanel3.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel3.Visible = False
        appearance13.BackColor = System.Drawing.SystemColors.ControlLight
        appearance13.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance13.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.InsererST.Appearance = appearance13
        appearance14.BackColor = System.Drawing.SystemColors.ControlLightLight
        appearance14.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.InsererST.HotTrackAppearance = appearance14
        Me.InsererST.Location = New System.Drawing.Point(553, 3)
        Me.InsererST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.InsererST.Name = "InsererST"
        Me.InsererST.Size = New System.Drawing.Size(138, 23)
        Me.InsererST.TabIndex = 17
        Me.InsererST.Text = "Insérer sous-traitant"
        Me.InsererST.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.InsererST.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.InsererST.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.InsererST.WrapText = False
        Me.TabsST.BackColorInternal = System.Drawing.Color.Transparent
        Me.TabsST.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabsST.Controls.Add(Me.UltraTabPageControl15)
        Me.TabsST.Location = New System.Drawing.Point(6, 30)
        Me.TabsST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabsST.Name = "TabsST"
        Me.TabsST.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.TypeST, Me.UltraLabel119, Me.UltraGroupBox1, Me.UltraGroupBox2, Me.UltraGroupBox3, Me.UltraGroupBox4})
        Me.TabsST.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabsST.Size = New System.Drawing.Size(793, 498)
        Me.TabsST.TabIndex = 0
        ultraTab6.TabPage = Me.UltraTabPageControl15
        ultraTab6.Text = "Nouveau"
        Me.TabsST.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {ultraTab6})
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.TypeST)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraLabel119)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraGroupBox4)
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(789, 472)
        appearance15.BackColor = System.Drawing.SystemColors.ControlLight
        appearance15.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance15.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.SupprimerST.Appearance = appearance15
        appearance16.BackColor = System.Drawing.SystemColors.ControlLightLight
        appearance16.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.SupprimerST.HotTrackAppearance = appearance16
        Me.SupprimerST.Location = New System.Drawing.Point(701, 3)
        Me.SupprimerST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SupprimerST.Name = "SupprimerST"
        Me.SupprimerST.Size = New System.Drawing.Size(101, 23)
        Me.SupprimerST.TabIndex = 17
        Me.SupprimerST.Text = "Supprimer"
        Me.SupprimerST.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerST.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerST.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SupprimerST.WrapText = False
        Me.UltraScrollBar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.UltraScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraScrollBar1.Location = New System.Drawing.Point(808, 0)
        Me.UltraScrollBar1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraScrollBar1.Name = "UltraScrollBar1"
        Me.UltraScrollBar1.NonAutoSize = New System.Drawing.Size(17, 746)
        Me.UltraScrollBar1.ScrollBarInfo.Enabled = True
        Me.UltraScrollBar1.ScrollBarInfo.LargeChange = 40
        Me.UltraScrollBar1.ScrollBarInfo.Orientation = System.Windows.Forms.Orientation.Vertical
        appearance17.BackColor = System.Drawing.SystemColors.ControlLight
        appearance17.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance17.BorderColor = System.Drawing.SystemColors.ControlDark
        scrollBarLook2.Appearance = appearance17
        appearance18.BackColor = System.Drawing.SystemColors.ControlLight
        appearance18.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        scrollBarLook2.ThumbAppearance = appearance18
        appearance19.BackColor = System.Drawing.Color.White
        appearance19.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        scrollBarLook2.TrackAppearance = appearance19
        Me.UltraScrollBar1.ScrollBarInfo.ScrollBarLook = scrollBarLook2
        Me.UltraScrollBar1.ScrollBarInfo.SetFocusOnClick = True
        Me.UltraScrollBar1.ScrollBarInfo.SmallChange = 20
        Me.UltraScrollBar1.Size = New System.Drawing.Size(18, 715)
        Me.UltraScrollBar1.TabIndex = 24
        Me.UltraScrollBar1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraScrollBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GroupFour.Controls.Add(Me.UltraExpandableGroupBoxPanel2)
        Me.GroupFour.Expanded = False
        Me.GroupFour.ExpandedSize = New System.Drawing.Size(808, 555)
        Me.GroupFour.Location = New System.Drawing.Point(1, 456)
        Me.GroupFour.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupFour.Name = "GroupFour"
        Me.GroupFour.Size = New System.Drawing.Size(808, 22)
        Me.GroupFour.TabIndex = 5
        Me.GroupFour.Text = "Fournisseurs"
        Me.GroupFour.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GroupFour.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.GroupFour.WrapText = False
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.InsererFour)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.TabsFour)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.SupprimerFour)
        Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraExpandableGroupBoxPanel2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
        Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(822, 552)
        Me.UltraExpandableGroupBoxPanel2.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel2.Visible = False
        appearance20.BackColor = System.Drawing.SystemColors.ControlLight
        appearance20.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance20.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.InsererFour.Appearance = appearance20
        appearance21.BackColor = System.Drawing.SystemColors.ControlLightLight
        appearance21.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.InsererFour.HotTrackAppearance = appearance21
        Me.InsererFour.Location = New System.Drawing.Point(563, 3)
        Me.InsererFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.InsererFour.Name = "InsererFour"
        Me.InsererFour.Size = New System.Drawing.Size(128, 23)
        Me.InsererFour.TabIndex = 17
        Me.InsererFour.Text = "Insérer fournisseur"
        Me.InsererFour.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.InsererFour.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.InsererFour.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.InsererFour.WrapText = False
        Me.TabsFour.BackColorInternal = System.Drawing.Color.Transparent
        Me.TabsFour.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.TabsFour.Controls.Add(Me.UltraTabPageControl1)
        Me.TabsFour.Location = New System.Drawing.Point(6, 30)
        Me.TabsFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TabsFour.Name = "TabsFour"
        Me.TabsFour.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.TypeFour, Me.UltraGroupBox5, Me.UltraGroupBox6, Me.UltraGroupBox7, Me.UltraGroupBox8, Me.UltraLabel120})
        Me.TabsFour.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.TabsFour.Size = New System.Drawing.Size(793, 498)
        Me.TabsFour.TabIndex = 0
        ultraTab1.TabPage = Me.UltraTabPageControl1
        ultraTab1.Text = "Nouveau"
        Me.TabsFour.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {ultraTab1})
        Me.UltraTabSharedControlsPage2.Controls.Add(Me.TypeFour)
        Me.UltraTabSharedControlsPage2.Controls.Add(Me.UltraGroupBox5)
        Me.UltraTabSharedControlsPage2.Controls.Add(Me.UltraGroupBox6)
        Me.UltraTabSharedControlsPage2.Controls.Add(Me.UltraGroupBox7)
        Me.UltraTabSharedControlsPage2.Controls.Add(Me.UltraGroupBox8)
        Me.UltraTabSharedControlsPage2.Controls.Add(Me.UltraLabel120)
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraTabSharedControlsPage2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(789, 472)
        appearance22.BackColor = System.Drawing.SystemColors.ControlLight
        appearance22.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance22.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.SupprimerFour.Appearance = appearance22
        appearance23.BackColor = System.Drawing.SystemColors.ControlLightLight
        appearance23.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.SupprimerFour.HotTrackAppearance = appearance23
    End Sub

End Class
