Partial Class InfosProjet
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Dim Appearance144 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance145 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance146 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance147 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance148 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance149 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance150 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance151 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance152 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance153 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance154 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance

        Me.NomPersonneExp.Size = New System.Drawing.Size(257, 21)
        Me.NomPersonneExp.TabIndex = 3
        Me.UltraLabel46.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel46.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel46.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel46.Name = "UltraLabel46"
        Me.UltraLabel46.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel46.TabIndex = 0
        Me.UltraLabel46.Text = "Nom:"
        Me.UltraLabel47.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel47.Location = New System.Drawing.Point(10, 153)
        Me.UltraLabel47.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel47.Name = "UltraLabel47"
        Me.UltraLabel47.Size = New System.Drawing.Size(92, 27)
        Me.UltraLabel47.TabIndex = 0
        Me.UltraLabel47.Text = "Poste occupé:"
        Me.PosteExp.Location = New System.Drawing.Point(102, 153)
        Me.PosteExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PosteExp.Name = "PosteExp"
        Me.PosteExp.Size = New System.Drawing.Size(257, 21)
        Me.PosteExp.TabIndex = 4
        Me.OuvrirFenContactExp.AcceptsFocus = False
        Me.OuvrirFenContactExp.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Bottom
        Appearance144.Image = 0
        Me.OuvrirFenContactExp.Appearance = Appearance144
        Me.OuvrirFenContactExp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance145.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance145.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.OuvrirFenContactExp.HotTrackAppearance = Appearance145
        Me.OuvrirFenContactExp.ImageList = Me.ImageList1
        Me.OuvrirFenContactExp.ImageSize = New System.Drawing.Size(20, 13)
        Me.OuvrirFenContactExp.Location = New System.Drawing.Point(332, 40)
        Me.OuvrirFenContactExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OuvrirFenContactExp.Name = "OuvrirFenContactExp"
        Me.OuvrirFenContactExp.Size = New System.Drawing.Size(26, 22)
        Me.OuvrirFenContactExp.TabIndex = 14
        Me.OuvrirFenContactExp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.OuvrirFenContactExp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.NomFicheExp.Location = New System.Drawing.Point(102, 39)
        Me.NomFicheExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NomFicheExp.Name = "NomFicheExp"
        Me.NomFicheExp.Size = New System.Drawing.Size(230, 21)
        Me.NomFicheExp.TabIndex = 1
        Me.UltraLabel43.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel43.Location = New System.Drawing.Point(10, 39)
        Me.UltraLabel43.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel43.Name = "UltraLabel43"
        Me.UltraLabel43.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel43.TabIndex = 0
        Me.UltraLabel43.Text = "Nom affiché:"
        Me.UltraGroupBox10.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox10.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Me.UltraGroupBox10.Controls.Add(Me.TelTravailExp)
        Me.UltraGroupBox10.Controls.Add(Me.UltraLabel48)
        Me.UltraGroupBox10.Controls.Add(Me.TelMaisonExp)
        Me.UltraGroupBox10.Controls.Add(Me.UltraLabel49)
        Me.UltraGroupBox10.Controls.Add(Me.UltraLabel50)
        Me.UltraGroupBox10.Controls.Add(Me.CellExp)
        Me.UltraGroupBox10.Controls.Add(Me.FaxExp)
        Me.UltraGroupBox10.Controls.Add(Me.UltraLabel51)
        Me.UltraGroupBox10.Controls.Add(Me.UltraLabel52)
        Me.UltraGroupBox10.Controls.Add(Me.CourrielExp)
        Me.UltraGroupBox10.Controls.Add(Me.TelTravail2Exp)
        Me.UltraGroupBox10.Controls.Add(Me.UltraLabel53)
        Me.UltraGroupBox10.Controls.Add(Me.UltraLabel54)
        Me.UltraGroupBox10.Controls.Add(Me.UltraLabel55)
        Me.UltraGroupBox10.Controls.Add(Me.PosteTravailExp)
        Me.UltraGroupBox10.Controls.Add(Me.PosteTravail2Exp)
        Appearance146.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox10.HeaderAppearance = Appearance146
        Me.UltraGroupBox10.Location = New System.Drawing.Point(393, 13)
        Me.UltraGroupBox10.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox10.Name = "UltraGroupBox10"
        Me.UltraGroupBox10.Size = New System.Drawing.Size(377, 221)
        Me.UltraGroupBox10.TabIndex = 12
        Me.UltraGroupBox10.Text = "Infos"
        Me.TelTravailExp.Location = New System.Drawing.Point(102, 39)
        Me.TelTravailExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TelTravailExp.Name = "TelTravailExp"
        Me.TelTravailExp.Size = New System.Drawing.Size(119, 21)
        Me.TelTravailExp.TabIndex = 0
        Me.UltraLabel48.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel48.Location = New System.Drawing.Point(10, 39)
        Me.UltraLabel48.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel48.Name = "UltraLabel48"
        Me.UltraLabel48.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel48.TabIndex = 0
        Me.UltraLabel48.Text = "Tél. travail:"
        Me.TelMaisonExp.Location = New System.Drawing.Point(102, 96)
        Me.TelMaisonExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TelMaisonExp.Name = "TelMaisonExp"
        Me.TelMaisonExp.Size = New System.Drawing.Size(119, 21)
        Me.TelMaisonExp.TabIndex = 2
        Me.UltraLabel49.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel49.Location = New System.Drawing.Point(10, 96)
        Me.UltraLabel49.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel49.Name = "UltraLabel49"
        Me.UltraLabel49.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel49.TabIndex = 0
        Me.UltraLabel49.Text = "Tél. maison:"
        Me.UltraLabel50.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel50.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel50.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel50.Name = "UltraLabel50"
        Me.UltraLabel50.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel50.TabIndex = 0
        Me.UltraLabel50.Text = "Cellulaire:"
        Me.CellExp.Location = New System.Drawing.Point(102, 125)
        Me.CellExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CellExp.Name = "CellExp"
        Me.CellExp.Size = New System.Drawing.Size(119, 21)
        Me.CellExp.TabIndex = 3
        Me.FaxExp.Location = New System.Drawing.Point(102, 153)
        Me.FaxExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.FaxExp.Name = "FaxExp"
        Me.FaxExp.Size = New System.Drawing.Size(119, 21)
        Me.FaxExp.TabIndex = 4
        Me.UltraLabel51.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel51.Location = New System.Drawing.Point(10, 153)
        Me.UltraLabel51.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel51.Name = "UltraLabel51"
        Me.UltraLabel51.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel51.TabIndex = 0
        Me.UltraLabel51.Text = "Fax:"
        Me.UltraLabel52.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel52.Location = New System.Drawing.Point(10, 182)
        Me.UltraLabel52.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel52.Name = "UltraLabel52"
        Me.UltraLabel52.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel52.TabIndex = 0
        Me.UltraLabel52.Text = "Courriel:"
        Me.CourrielExp.Location = New System.Drawing.Point(102, 182)
        Me.CourrielExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CourrielExp.Name = "CourrielExp"
        Me.CourrielExp.Size = New System.Drawing.Size(257, 21)
        Me.CourrielExp.TabIndex = 5
        Me.TelTravail2Exp.Location = New System.Drawing.Point(102, 68)
        Me.TelTravail2Exp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TelTravail2Exp.Name = "TelTravail2Exp"
        Me.TelTravail2Exp.Size = New System.Drawing.Size(119, 21)
        Me.TelTravail2Exp.TabIndex = 1
        Me.UltraLabel53.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel53.Location = New System.Drawing.Point(10, 68)
        Me.UltraLabel53.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel53.Name = "UltraLabel53"
        Me.UltraLabel53.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel53.TabIndex = 0
        Me.UltraLabel53.Text = "Tél. travail 2:"
        Me.UltraLabel54.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel54.Location = New System.Drawing.Point(230, 39)
        Me.UltraLabel54.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel54.Name = "UltraLabel54"
        Me.UltraLabel54.Size = New System.Drawing.Size(36, 27)
        Me.UltraLabel54.TabIndex = 0
        Me.UltraLabel54.Text = "poste "
        Me.UltraLabel55.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel55.Location = New System.Drawing.Point(230, 68)
        Me.UltraLabel55.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel55.Name = "UltraLabel55"
        Me.UltraLabel55.Size = New System.Drawing.Size(36, 27)
        Me.UltraLabel55.TabIndex = 0
        Me.UltraLabel55.Text = "poste "
        Me.PosteTravailExp.Location = New System.Drawing.Point(276, 39)
        Me.PosteTravailExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PosteTravailExp.Name = "PosteTravailExp"
        Me.PosteTravailExp.Size = New System.Drawing.Size(83, 21)
        Me.PosteTravailExp.TabIndex = 6
        Me.PosteTravail2Exp.Location = New System.Drawing.Point(276, 68)
        Me.PosteTravail2Exp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PosteTravail2Exp.Name = "PosteTravail2Exp"
        Me.PosteTravail2Exp.Size = New System.Drawing.Size(83, 21)
        Me.PosteTravail2Exp.TabIndex = 7
        Me.UltraGroupBox11.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox11.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Me.UltraGroupBox11.Controls.Add(Me.NoRueExp)
        Me.UltraGroupBox11.Controls.Add(Me.UltraLabel56)
        Me.UltraGroupBox11.Controls.Add(Me.VilleExp)
        Me.UltraGroupBox11.Controls.Add(Me.UltraLabel57)
        Me.UltraGroupBox11.Controls.Add(Me.UltraLabel58)
        Me.UltraGroupBox11.Controls.Add(Me.CodePostalExp)
        Me.UltraGroupBox11.Controls.Add(Me.PaysExp)
        Me.UltraGroupBox11.Controls.Add(Me.UltraLabel59)
        Me.UltraGroupBox11.Controls.Add(Me.ProvinceExp)
        Me.UltraGroupBox11.Controls.Add(Me.UltraLabel60)
        Me.UltraGroupBox11.Controls.Add(Me.UltraLabel61)
        Me.UltraGroupBox11.Controls.Add(Me.wwwExp)
        Appearance147.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox11.HeaderAppearance = Appearance147
        Me.UltraGroupBox11.Location = New System.Drawing.Point(5, 235)
        Me.UltraGroupBox11.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox11.Name = "UltraGroupBox11"
        Me.UltraGroupBox11.Size = New System.Drawing.Size(378, 191)
        Me.UltraGroupBox11.TabIndex = 9
        Me.UltraGroupBox11.Text = "Adresse"
        Me.NoRueExp.Location = New System.Drawing.Point(102, 39)
        Me.NoRueExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NoRueExp.Name = "NoRueExp"
        Me.NoRueExp.Size = New System.Drawing.Size(257, 21)
        Me.NoRueExp.TabIndex = 0
        Me.UltraLabel56.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel56.Location = New System.Drawing.Point(10, 39)
        Me.UltraLabel56.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel56.Name = "UltraLabel56"
        Me.UltraLabel56.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel56.TabIndex = 0
        Me.UltraLabel56.Text = "No. et rue:"
        Me.VilleExp.Location = New System.Drawing.Point(102, 68)
        Me.VilleExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.VilleExp.Name = "VilleExp"
        Me.VilleExp.Size = New System.Drawing.Size(257, 21)
        Me.VilleExp.TabIndex = 1
        Me.UltraLabel57.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel57.Location = New System.Drawing.Point(10, 68)
        Me.UltraLabel57.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel57.Name = "UltraLabel57"
        Me.UltraLabel57.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel57.TabIndex = 0
        Me.UltraLabel57.Text = "Ville:"
        Me.UltraLabel58.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel58.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel58.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel58.Name = "UltraLabel58"
        Me.UltraLabel58.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel58.TabIndex = 0
        Me.UltraLabel58.Text = "Code postal:"
        Me.CodePostalExp.Location = New System.Drawing.Point(102, 125)
        Me.CodePostalExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CodePostalExp.Name = "CodePostalExp"
        Me.CodePostalExp.Size = New System.Drawing.Size(119, 21)
        Me.CodePostalExp.TabIndex = 4
        Me.PaysExp.Location = New System.Drawing.Point(266, 96)
        Me.PaysExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PaysExp.Name = "PaysExp"
        Me.PaysExp.Size = New System.Drawing.Size(92, 21)
        Me.PaysExp.TabIndex = 3
        Me.UltraLabel59.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel59.Location = New System.Drawing.Point(230, 96)
        Me.UltraLabel59.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel59.Name = "UltraLabel59"
        Me.UltraLabel59.Size = New System.Drawing.Size(46, 29)
        Me.UltraLabel59.TabIndex = 0
        Me.UltraLabel59.Text = "Pays:"
        Me.ProvinceExp.Location = New System.Drawing.Point(102, 96)
        Me.ProvinceExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ProvinceExp.Name = "ProvinceExp"
        Me.ProvinceExp.Size = New System.Drawing.Size(119, 21)
        Me.ProvinceExp.TabIndex = 2
        Me.ProvinceExp.Text = "Québec"
        Me.UltraLabel60.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel60.Location = New System.Drawing.Point(10, 96)
        Me.UltraLabel60.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel60.Name = "UltraLabel60"
        Me.UltraLabel60.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel60.TabIndex = 0
        Me.UltraLabel60.Text = "Province:"
        Me.UltraLabel61.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel61.Location = New System.Drawing.Point(10, 153)
        Me.UltraLabel61.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel61.Name = "UltraLabel61"
        Me.UltraLabel61.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel61.TabIndex = 0
        Me.UltraLabel61.Text = "Site web:"
        Me.wwwExp.Location = New System.Drawing.Point(102, 153)
        Me.wwwExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.wwwExp.Name = "wwwExp"
        Me.wwwExp.Size = New System.Drawing.Size(257, 21)
        Me.wwwExp.TabIndex = 5
        Me.wwwExp.Text = "www."
        Me.UltraGroupBox12.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox12.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Me.UltraGroupBox12.Controls.Add(Me.NotesExp)
        Appearance148.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox12.HeaderAppearance = Appearance148
        Me.UltraGroupBox12.Location = New System.Drawing.Point(393, 235)
        Me.UltraGroupBox12.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox12.Name = "UltraGroupBox12"
        Me.UltraGroupBox12.Size = New System.Drawing.Size(377, 191)
        Me.UltraGroupBox12.TabIndex = 10
        Me.UltraGroupBox12.Text = "Notes"
        Me.NotesExp.AcceptsReturn = True
        Me.NotesExp.Location = New System.Drawing.Point(18, 39)
        Me.NotesExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NotesExp.Multiline = True
        Me.NotesExp.Name = "NotesExp"
        Me.NotesExp.Size = New System.Drawing.Size(341, 143)
        Me.NotesExp.TabIndex = 1
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBox13)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBox14)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBox15)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBox16)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(789, 434)
        Me.UltraGroupBox13.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox13.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Me.UltraGroupBox13.Controls.Add(Me.NomCompagnieAss)
        Me.UltraGroupBox13.Controls.Add(Me.UltraLabel63)
        Me.UltraGroupBox13.Controls.Add(Me.UltraLabel64)
        Me.UltraGroupBox13.Controls.Add(Me.PrenomPersonneAss)
        Me.UltraGroupBox13.Controls.Add(Me.NomPersonneAss)
        Me.UltraGroupBox13.Controls.Add(Me.UltraLabel65)
        Me.UltraGroupBox13.Controls.Add(Me.UltraLabel66)
        Me.UltraGroupBox13.Controls.Add(Me.PosteAss)
        Me.UltraGroupBox13.Controls.Add(Me.OuvrirFenContactAss)
        Me.UltraGroupBox13.Controls.Add(Me.NomFicheAss)
        Me.UltraGroupBox13.Controls.Add(Me.UltraLabel62)
        Appearance149.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox13.HeaderAppearance = Appearance149
        Me.UltraGroupBox13.Location = New System.Drawing.Point(5, 13)
        Me.UltraGroupBox13.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox13.Name = "UltraGroupBox13"
        Me.UltraGroupBox13.Size = New System.Drawing.Size(378, 221)
        Me.UltraGroupBox13.TabIndex = 11
        Me.UltraGroupBox13.Text = "Contact"
        Me.NomCompagnieAss.Location = New System.Drawing.Point(102, 68)
        Me.NomCompagnieAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NomCompagnieAss.Name = "NomCompagnieAss"
        Me.NomCompagnieAss.Size = New System.Drawing.Size(257, 21)
        Me.NomCompagnieAss.TabIndex = 0
        Me.UltraLabel63.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel63.Location = New System.Drawing.Point(10, 68)
        Me.UltraLabel63.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel63.Name = "UltraLabel63"
        Me.UltraLabel63.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel63.TabIndex = 0
        Me.UltraLabel63.Text = "Compagnie:"
        Me.UltraLabel64.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel64.Location = New System.Drawing.Point(10, 96)
        Me.UltraLabel64.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel64.Name = "UltraLabel64"
        Me.UltraLabel64.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel64.TabIndex = 0
        Me.UltraLabel64.Text = "Prénom:"
        Me.PrenomPersonneAss.Location = New System.Drawing.Point(102, 96)
        Me.PrenomPersonneAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PrenomPersonneAss.Name = "PrenomPersonneAss"
        Me.PrenomPersonneAss.Size = New System.Drawing.Size(257, 21)
        Me.PrenomPersonneAss.TabIndex = 2
        Me.NomPersonneAss.Location = New System.Drawing.Point(102, 125)
        Me.NomPersonneAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NomPersonneAss.Name = "NomPersonneAss"
        Me.NomPersonneAss.Size = New System.Drawing.Size(257, 21)
        Me.NomPersonneAss.TabIndex = 3
        Me.UltraLabel65.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel65.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel65.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel65.Name = "UltraLabel65"
        Me.UltraLabel65.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel65.TabIndex = 0
        Me.UltraLabel65.Text = "Nom:"
        Me.UltraLabel66.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel66.Location = New System.Drawing.Point(10, 153)
        Me.UltraLabel66.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel66.Name = "UltraLabel66"
        Me.UltraLabel66.Size = New System.Drawing.Size(92, 27)
        Me.UltraLabel66.TabIndex = 0
        Me.UltraLabel66.Text = "Poste occupé:"
        Me.PosteAss.Location = New System.Drawing.Point(102, 153)
        Me.PosteAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PosteAss.Name = "PosteAss"
        Me.PosteAss.Size = New System.Drawing.Size(257, 21)
        Me.PosteAss.TabIndex = 4
        Me.OuvrirFenContactAss.AcceptsFocus = False
        Me.OuvrirFenContactAss.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Bottom
        Appearance150.Image = 0
        Me.OuvrirFenContactAss.Appearance = Appearance150
        Me.OuvrirFenContactAss.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance151.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance151.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.OuvrirFenContactAss.HotTrackAppearance = Appearance151
        Me.OuvrirFenContactAss.ImageList = Me.ImageList1
        Me.OuvrirFenContactAss.ImageSize = New System.Drawing.Size(20, 13)
        Me.OuvrirFenContactAss.Location = New System.Drawing.Point(332, 40)
        Me.OuvrirFenContactAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OuvrirFenContactAss.Name = "OuvrirFenContactAss"
        Me.OuvrirFenContactAss.Size = New System.Drawing.Size(26, 22)
        Me.OuvrirFenContactAss.TabIndex = 14
        Me.OuvrirFenContactAss.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.OuvrirFenContactAss.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.NomFicheAss.Location = New System.Drawing.Point(102, 39)
        Me.NomFicheAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NomFicheAss.Name = "NomFicheAss"
        Me.NomFicheAss.Size = New System.Drawing.Size(230, 21)
        Me.NomFicheAss.TabIndex = 1
        Me.UltraLabel62.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel62.Location = New System.Drawing.Point(10, 39)
        Me.UltraLabel62.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel62.Name = "UltraLabel62"
        Me.UltraLabel62.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel62.TabIndex = 0
        Me.UltraLabel62.Text = "Nom affiché:"
        Me.UltraGroupBox14.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox14.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Me.UltraGroupBox14.Controls.Add(Me.TelTravailAss)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel67)
        Me.UltraGroupBox14.Controls.Add(Me.TelMaisonAss)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel68)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel69)
        Me.UltraGroupBox14.Controls.Add(Me.CellAss)
        Me.UltraGroupBox14.Controls.Add(Me.FaxAss)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel70)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel71)
        Me.UltraGroupBox14.Controls.Add(Me.CourrielAss)
        Me.UltraGroupBox14.Controls.Add(Me.TelTravail2Ass)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel72)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel73)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel74)
        Me.UltraGroupBox14.Controls.Add(Me.PosteTravailAss)
        Me.UltraGroupBox14.Controls.Add(Me.PosteTravail2Ass)
        Appearance152.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox14.HeaderAppearance = Appearance152
        Me.UltraGroupBox14.Location = New System.Drawing.Point(393, 13)
        Me.UltraGroupBox14.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox14.Name = "UltraGroupBox14"
        Me.UltraGroupBox14.Size = New System.Drawing.Size(377, 221)
        Me.UltraGroupBox14.TabIndex = 12
        Me.UltraGroupBox14.Text = "Infos"
        Me.TelTravailAss.Location = New System.Drawing.Point(102, 39)
        Me.TelTravailAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TelTravailAss.Name = "TelTravailAss"
        Me.TelTravailAss.Size = New System.Drawing.Size(119, 21)
        Me.TelTravailAss.TabIndex = 0
        Me.UltraLabel67.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel67.Location = New System.Drawing.Point(10, 39)
        Me.UltraLabel67.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel67.Name = "UltraLabel67"
        Me.UltraLabel67.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel67.TabIndex = 0
        Me.UltraLabel67.Text = "Tél. travail:"
        Me.TelMaisonAss.Location = New System.Drawing.Point(102, 96)
        Me.TelMaisonAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TelMaisonAss.Name = "TelMaisonAss"
        Me.TelMaisonAss.Size = New System.Drawing.Size(119, 21)
        Me.TelMaisonAss.TabIndex = 2
        Me.UltraLabel68.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel68.Location = New System.Drawing.Point(10, 96)
        Me.UltraLabel68.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel68.Name = "UltraLabel68"
        Me.UltraLabel68.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel68.TabIndex = 0
        Me.UltraLabel68.Text = "Tél. maison:"
        Me.UltraLabel69.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel69.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel69.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel69.Name = "UltraLabel69"
        Me.UltraLabel69.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel69.TabIndex = 0
        Me.UltraLabel69.Text = "Cellulaire:"
        Me.CellAss.Location = New System.Drawing.Point(102, 125)
        Me.CellAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CellAss.Name = "CellAss"
        Me.CellAss.Size = New System.Drawing.Size(119, 21)
        Me.CellAss.TabIndex = 3
        Me.FaxAss.Location = New System.Drawing.Point(102, 153)
        Me.FaxAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.FaxAss.Name = "FaxAss"
        Me.FaxAss.Size = New System.Drawing.Size(119, 21)
        Me.FaxAss.TabIndex = 4
        Me.UltraLabel70.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel70.Location = New System.Drawing.Point(10, 153)
        Me.UltraLabel70.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel70.Name = "UltraLabel70"
        Me.UltraLabel70.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel70.TabIndex = 0
        Me.UltraLabel70.Text = "Fax:"
        Me.UltraLabel71.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel71.Location = New System.Drawing.Point(10, 182)
        Me.UltraLabel71.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel71.Name = "UltraLabel71"
        Me.UltraLabel71.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel71.TabIndex = 0
        Me.UltraLabel71.Text = "Courriel:"
        Me.CourrielAss.Location = New System.Drawing.Point(102, 182)
        Me.CourrielAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CourrielAss.Name = "CourrielAss"
        Me.CourrielAss.Size = New System.Drawing.Size(257, 21)
        Me.CourrielAss.TabIndex = 5
        Me.TelTravail2Ass.Location = New System.Drawing.Point(102, 68)
        Me.TelTravail2Ass.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TelTravail2Ass.Name = "TelTravail2Ass"
        Me.TelTravail2Ass.Size = New System.Drawing.Size(119, 21)
        Me.TelTravail2Ass.TabIndex = 1
        Me.UltraLabel72.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel72.Location = New System.Drawing.Point(10, 68)
        Me.UltraLabel72.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel72.Name = "UltraLabel72"
        Me.UltraLabel72.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel72.TabIndex = 0
        Me.UltraLabel72.Text = "Tél. travail 2:"
        Me.UltraLabel73.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel73.Location = New System.Drawing.Point(230, 39)
        Me.UltraLabel73.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel73.Name = "UltraLabel73"
        Me.UltraLabel73.Size = New System.Drawing.Size(36, 27)
        Me.UltraLabel73.TabIndex = 0
        Me.UltraLabel73.Text = "poste "
        Me.UltraLabel74.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel74.Location = New System.Drawing.Point(230, 68)
        Me.UltraLabel74.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel74.Name = "UltraLabel74"
        Me.UltraLabel74.Size = New System.Drawing.Size(36, 27)
        Me.UltraLabel74.TabIndex = 0
        Me.UltraLabel74.Text = "poste "
        Me.PosteTravailAss.Location = New System.Drawing.Point(276, 39)
        Me.PosteTravailAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PosteTravailAss.Name = "PosteTravailAss"
        Me.PosteTravailAss.Size = New System.Drawing.Size(83, 21)
        Me.PosteTravailAss.TabIndex = 6
        Me.PosteTravail2Ass.Location = New System.Drawing.Point(276, 68)
        Me.PosteTravail2Ass.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PosteTravail2Ass.Name = "PosteTravail2Ass"
        Me.PosteTravail2Ass.Size = New System.Drawing.Size(83, 21)
        Me.PosteTravail2Ass.TabIndex = 7
        Me.UltraGroupBox15.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox15.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Me.UltraGroupBox15.Controls.Add(Me.NoRueAss)
        Me.UltraGroupBox15.Controls.Add(Me.UltraLabel75)
        Me.UltraGroupBox15.Controls.Add(Me.VilleAss)
        Me.UltraGroupBox15.Controls.Add(Me.UltraLabel76)
        Me.UltraGroupBox15.Controls.Add(Me.UltraLabel77)
        Me.UltraGroupBox15.Controls.Add(Me.CodePostalAss)
        Me.UltraGroupBox15.Controls.Add(Me.PaysAss)
        Me.UltraGroupBox15.Controls.Add(Me.UltraLabel78)
        Me.UltraGroupBox15.Controls.Add(Me.ProvinceAss)
        Me.UltraGroupBox15.Controls.Add(Me.UltraLabel79)
        Me.UltraGroupBox15.Controls.Add(Me.UltraLabel80)
        Me.UltraGroupBox15.Controls.Add(Me.wwwAss)
        Appearance153.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox15.HeaderAppearance = Appearance153
        Me.UltraGroupBox15.Location = New System.Drawing.Point(5, 235)
        Me.UltraGroupBox15.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox15.Name = "UltraGroupBox15"
        Me.UltraGroupBox15.Size = New System.Drawing.Size(378, 191)
        Me.UltraGroupBox15.TabIndex = 9
        Me.UltraGroupBox15.Text = "Adresse"
        Me.NoRueAss.Location = New System.Drawing.Point(102, 39)
        Me.NoRueAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NoRueAss.Name = "NoRueAss"
        Me.NoRueAss.Size = New System.Drawing.Size(257, 21)
        Me.NoRueAss.TabIndex = 0
        Me.UltraLabel75.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel75.Location = New System.Drawing.Point(10, 39)
        Me.UltraLabel75.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel75.Name = "UltraLabel75"
        Me.UltraLabel75.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel75.TabIndex = 0
        Me.UltraLabel75.Text = "No. et rue:"
        Me.VilleAss.Location = New System.Drawing.Point(102, 68)
        Me.VilleAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.VilleAss.Name = "VilleAss"
        Me.VilleAss.Size = New System.Drawing.Size(257, 21)
        Me.VilleAss.TabIndex = 1
        Me.UltraLabel76.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel76.Location = New System.Drawing.Point(10, 68)
        Me.UltraLabel76.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel76.Name = "UltraLabel76"
        Me.UltraLabel76.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel76.TabIndex = 0
        Me.UltraLabel76.Text = "Ville:"
        Me.UltraLabel77.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel77.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel77.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel77.Name = "UltraLabel77"
        Me.UltraLabel77.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel77.TabIndex = 0
        Me.UltraLabel77.Text = "Code postal:"
        Me.CodePostalAss.Location = New System.Drawing.Point(102, 125)
        Me.CodePostalAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CodePostalAss.Name = "CodePostalAss"
        Me.CodePostalAss.Size = New System.Drawing.Size(119, 21)
        Me.CodePostalAss.TabIndex = 4
        Me.PaysAss.Location = New System.Drawing.Point(266, 96)
        Me.PaysAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PaysAss.Name = "PaysAss"
        Me.PaysAss.Size = New System.Drawing.Size(92, 21)
        Me.PaysAss.TabIndex = 3
        Me.UltraLabel78.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel78.Location = New System.Drawing.Point(230, 96)
        Me.UltraLabel78.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel78.Name = "UltraLabel78"
        Me.UltraLabel78.Size = New System.Drawing.Size(46, 29)
        Me.UltraLabel78.TabIndex = 0
        Me.UltraLabel78.Text = "Pays:"
        Me.ProvinceAss.Location = New System.Drawing.Point(102, 96)
        Me.ProvinceAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ProvinceAss.Name = "ProvinceAss"
        Me.ProvinceAss.Size = New System.Drawing.Size(119, 21)
        Me.ProvinceAss.TabIndex = 2
        Me.ProvinceAss.Text = "Québec"
        Me.UltraLabel79.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel79.Location = New System.Drawing.Point(10, 96)
        Me.UltraLabel79.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel79.Name = "UltraLabel79"
        Me.UltraLabel79.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel79.TabIndex = 0
        Me.UltraLabel79.Text = "Province:"
        Me.UltraLabel80.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel80.Location = New System.Drawing.Point(10, 153)
        Me.UltraLabel80.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel80.Name = "UltraLabel80"
        Me.UltraLabel80.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel80.TabIndex = 0
        Me.UltraLabel80.Text = "Site web:"
        Me.wwwAss.Location = New System.Drawing.Point(102, 153)
        Me.wwwAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.wwwAss.Name = "wwwAss"
        Me.wwwAss.Size = New System.Drawing.Size(257, 21)
        Me.wwwAss.TabIndex = 5
        Me.wwwAss.Text = "www."
        Me.UltraGroupBox16.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox16.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Me.UltraGroupBox16.Controls.Add(Me.NotesAss)
        Appearance154.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox16.HeaderAppearance = Appearance154
        Me.UltraGroupBox16.Location = New System.Drawing.Point(393, 235)
        Me.UltraGroupBox16.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox16.Name = "UltraGroupBox16"
        Me.UltraGroupBox16.Size = New System.Drawing.Size(377, 191)
        Me.UltraGroupBox16.TabIndex = 10
    End Sub

End Class
