Partial Class InfosProjet
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()

        UltraGroupBox2.Size = New System.Drawing.Size(377, 221)
        UltraGroupBox2.TabIndex = 12
        UltraGroupBox2.Text = "Infos"
        TelTravailST.Location = New System.Drawing.Point(102, 39)
        TelTravailST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        TelTravailST.Name = "TelTravailST"
        TelTravailST.Size = New System.Drawing.Size(119, 21)
        TelTravailST.TabIndex = 0
        UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel6.Location = New System.Drawing.Point(10, 39)
        UltraLabel6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel6.Name = "UltraLabel6"
        UltraLabel6.Size = New System.Drawing.Size(83, 27)
        UltraLabel6.TabIndex = 0
        UltraLabel6.Text = "Tél. travail:"
        TelMaisonST.Location = New System.Drawing.Point(102, 96)
        TelMaisonST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        TelMaisonST.Name = "TelMaisonST"
        TelMaisonST.Size = New System.Drawing.Size(119, 21)
        TelMaisonST.TabIndex = 4
        UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel7.Location = New System.Drawing.Point(10, 96)
        UltraLabel7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel7.Name = "UltraLabel7"
        UltraLabel7.Size = New System.Drawing.Size(83, 29)
        UltraLabel7.TabIndex = 0
        UltraLabel7.Text = "Tél. maison:"
        UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel8.Location = New System.Drawing.Point(10, 125)
        UltraLabel8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel8.Name = "UltraLabel8"
        UltraLabel8.Size = New System.Drawing.Size(83, 29)
        UltraLabel8.TabIndex = 0
        UltraLabel8.Text = "Cellulaire:"
        CellST.Location = New System.Drawing.Point(102, 125)
        CellST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        CellST.Name = "CellST"
        CellST.Size = New System.Drawing.Size(119, 21)
        CellST.TabIndex = 5
        FaxST.Location = New System.Drawing.Point(102, 153)
        FaxST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        FaxST.Name = "FaxST"
        FaxST.Size = New System.Drawing.Size(119, 21)
        FaxST.TabIndex = 6
        UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel9.Location = New System.Drawing.Point(10, 153)
        UltraLabel9.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel9.Name = "UltraLabel9"
        UltraLabel9.Size = New System.Drawing.Size(83, 27)
        UltraLabel9.TabIndex = 0
        UltraLabel9.Text = "Fax:"
        UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel10.Location = New System.Drawing.Point(10, 182)
        UltraLabel10.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel10.Name = "UltraLabel10"
        UltraLabel10.Size = New System.Drawing.Size(83, 29)
        UltraLabel10.TabIndex = 0
        UltraLabel10.Text = "Courriel:"
        CourrielST.Location = New System.Drawing.Point(102, 182)
        CourrielST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        CourrielST.Name = "CourrielST"
        CourrielST.Size = New System.Drawing.Size(257, 21)
        CourrielST.TabIndex = 7
        TelTravail2ST.Location = New System.Drawing.Point(102, 68)
        TelTravail2ST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        TelTravail2ST.Name = "TelTravail2ST"
        TelTravail2ST.Size = New System.Drawing.Size(119, 21)
        TelTravail2ST.TabIndex = 2
        UltraLabel16.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel16.Location = New System.Drawing.Point(10, 68)
        UltraLabel16.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel16.Name = "UltraLabel16"
        UltraLabel16.Size = New System.Drawing.Size(83, 27)
        UltraLabel16.TabIndex = 0
        UltraLabel16.Text = "Tél. travail 2:"
        UltraLabel17.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel17.Location = New System.Drawing.Point(230, 39)
        UltraLabel17.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel17.Name = "UltraLabel17"
        UltraLabel17.Size = New System.Drawing.Size(36, 27)
        UltraLabel17.TabIndex = 0
        UltraLabel17.Text = "poste "
        UltraLabel18.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel18.Location = New System.Drawing.Point(230, 68)
        UltraLabel18.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel18.Name = "UltraLabel18"
        UltraLabel18.Size = New System.Drawing.Size(36, 27)
        UltraLabel18.TabIndex = 0
        UltraLabel18.Text = "poste "
        PosteTravailST.Location = New System.Drawing.Point(276, 39)
        PosteTravailST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        PosteTravailST.Name = "PosteTravailST"
        PosteTravailST.Size = New System.Drawing.Size(83, 21)
        PosteTravailST.TabIndex = 1
        PosteTravail2ST.Location = New System.Drawing.Point(276, 68)
        PosteTravail2ST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        PosteTravail2ST.Name = "PosteTravail2ST"
        PosteTravail2ST.Size = New System.Drawing.Size(83, 21)
        PosteTravail2ST.TabIndex = 3
        UltraGroupBox3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        UltraGroupBox3.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedRaisedBorders
        UltraGroupBox3.Controls.Add(Me.NoRueST)
        UltraGroupBox3.Controls.Add(Me.Lablewh)
        UltraGroupBox3.Controls.Add(Me.VilleST)
        UltraGroupBox3.Controls.Add(Me.UltraLabel12)
        UltraGroupBox3.Controls.Add(Me.UltraLabel13)
        UltraGroupBox3.Controls.Add(Me.CodePostalST)
        UltraGroupBox3.Controls.Add(Me.PaysST)
        UltraGroupBox3.Controls.Add(Me.UltraLabel14)
        UltraGroupBox3.Controls.Add(Me.ProvinceST)
        UltraGroupBox3.Controls.Add(Me.UltraLabel15)
        UltraGroupBox3.Controls.Add(Me.UltraLabel11)
        UltraGroupBox3.Controls.Add(Me.wwwST)
        Appearance1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        UltraGroupBox3.HeaderAppearance = Appearance1
        UltraGroupBox3.Location = New System.Drawing.Point(5, 274)
        UltraGroupBox3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraGroupBox3.Name = "UltraGroupBox3"
        UltraGroupBox3.Size = New System.Drawing.Size(378, 192)
        UltraGroupBox3.TabIndex = 9
        UltraGroupBox3.Text = "Adresse"
        NoRueST.Location = New System.Drawing.Point(102, 39)
        NoRueST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        NoRueST.Name = "NoRueST"
        NoRueST.Size = New System.Drawing.Size(257, 21)
        NoRueST.TabIndex = 0
        Lablewh.BackColorInternal = System.Drawing.Color.Transparent
        Lablewh.Location = New System.Drawing.Point(10, 39)
        Lablewh.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Lablewh.Name = "Lablewh"
        Lablewh.Size = New System.Drawing.Size(83, 27)
        Lablewh.TabIndex = 0
        Lablewh.Text = "No. et rue:"
        VilleST.Location = New System.Drawing.Point(102, 68)
        VilleST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        VilleST.Name = "VilleST"
        VilleST.Size = New System.Drawing.Size(257, 21)
        VilleST.TabIndex = 1
        UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel12.Location = New System.Drawing.Point(10, 68)
        UltraLabel12.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel12.Name = "UltraLabel12"
        UltraLabel12.Size = New System.Drawing.Size(83, 27)
        UltraLabel12.TabIndex = 0
        UltraLabel12.Text = "Ville:"
        UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel13.Location = New System.Drawing.Point(10, 125)
        UltraLabel13.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel13.Name = "UltraLabel13"
        UltraLabel13.Size = New System.Drawing.Size(83, 29)
        UltraLabel13.TabIndex = 0
        UltraLabel13.Text = "Code postal:"
        CodePostalST.Location = New System.Drawing.Point(102, 125)
        CodePostalST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        CodePostalST.Name = "CodePostalST"
        CodePostalST.Size = New System.Drawing.Size(119, 21)
        CodePostalST.TabIndex = 4
        PaysST.Location = New System.Drawing.Point(266, 96)
        PaysST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        PaysST.Name = "PaysST"
        PaysST.Size = New System.Drawing.Size(92, 21)
        PaysST.TabIndex = 3
        UltraLabel14.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel14.Location = New System.Drawing.Point(230, 96)
        UltraLabel14.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel14.Name = "UltraLabel14"
        UltraLabel14.Size = New System.Drawing.Size(46, 29)
        UltraLabel14.TabIndex = 0
        UltraLabel14.Text = "Pays:"
        ProvinceST.Location = New System.Drawing.Point(102, 96)
        ProvinceST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        ProvinceST.Name = "ProvinceST"
        ProvinceST.Size = New System.Drawing.Size(119, 21)
        ProvinceST.TabIndex = 2
        ProvinceST.Text = "Québec"
        UltraLabel15.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel15.Location = New System.Drawing.Point(10, 96)
        UltraLabel15.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel15.Name = "UltraLabel15"
        UltraLabel15.Size = New System.Drawing.Size(83, 29)
        UltraLabel15.TabIndex = 0
        UltraLabel15.Text = "Province:"
        UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel11.Location = New System.Drawing.Point(10, 153)
        UltraLabel11.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel11.Name = "UltraLabel11"
        UltraLabel11.Size = New System.Drawing.Size(83, 27)
        UltraLabel11.TabIndex = 0
        UltraLabel11.Text = "Site web:"
        wwwST.Location = New System.Drawing.Point(102, 153)
        wwwST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        wwwST.Name = "wwwST"
        wwwST.Size = New System.Drawing.Size(257, 21)
        wwwST.TabIndex = 5
        wwwST.Text = "www."
        UltraGroupBox4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        UltraGroupBox4.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedRaisedBorders
        UltraGroupBox4.Controls.Add(Me.NotesST)
        Appearance2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        UltraGroupBox4.HeaderAppearance = Appearance2
        UltraGroupBox4.Location = New System.Drawing.Point(393, 274)
        UltraGroupBox4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraGroupBox4.Name = "UltraGroupBox4"
        UltraGroupBox4.Size = New System.Drawing.Size(377, 192)
        UltraGroupBox4.TabIndex = 10
        UltraGroupBox4.Text = "Notes"
        NotesST.AcceptsReturn = True
        NotesST.Location = New System.Drawing.Point(18, 39)
        NotesST.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        NotesST.Multiline = True
        NotesST.Name = "NotesST"
        NotesST.Size = New System.Drawing.Size(341, 143)
        NotesST.TabIndex = 0
        UltraTabPageControl1.Controls.Add(Me.TypeFour)
        UltraTabPageControl1.Controls.Add(Me.UltraGroupBox5)
        UltraTabPageControl1.Controls.Add(Me.UltraGroupBox6)
        UltraTabPageControl1.Controls.Add(Me.UltraGroupBox7)
        UltraTabPageControl1.Controls.Add(Me.UltraGroupBox8)
        UltraTabPageControl1.Controls.Add(Me.UltraLabel120)
        UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraTabPageControl1.Name = "UltraTabPageControl1"
        UltraTabPageControl1.Size = New System.Drawing.Size(789, 472)
        TypeFour.Location = New System.Drawing.Point(110, 14)
        TypeFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        TypeFour.Name = "TypeFour"
        TypeFour.Size = New System.Drawing.Size(646, 21)
        TypeFour.TabIndex = 0
        TypeFour.WordWrap = False
        UltraGroupBox5.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        UltraGroupBox5.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedRaisedBorders
        UltraGroupBox5.Controls.Add(Me.NomCompagnieFour)
        UltraGroupBox5.Controls.Add(Me.UltraLabel25)
        UltraGroupBox5.Controls.Add(Me.UltraLabel26)
        UltraGroupBox5.Controls.Add(Me.PrenomPersonneFour)
        UltraGroupBox5.Controls.Add(Me.NomPersonneFour)
        UltraGroupBox5.Controls.Add(Me.UltraLabel27)
        UltraGroupBox5.Controls.Add(Me.UltraLabel28)
        UltraGroupBox5.Controls.Add(Me.PosteFour)
        UltraGroupBox5.Controls.Add(Me.OuvrirFenContactFour)
        UltraGroupBox5.Controls.Add(Me.NomFicheFour)
        UltraGroupBox5.Controls.Add(Me.UltraLabel24)
        Appearance3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        UltraGroupBox5.HeaderAppearance = Appearance3
        UltraGroupBox5.Location = New System.Drawing.Point(5, 52)
        UltraGroupBox5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraGroupBox5.Name = "UltraGroupBox5"
        UltraGroupBox5.Size = New System.Drawing.Size(378, 221)
        UltraGroupBox5.TabIndex = 11
        UltraGroupBox5.Text = "Contact"
        NomCompagnieFour.Location = New System.Drawing.Point(102, 68)
        NomCompagnieFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        NomCompagnieFour.Name = "NomCompagnieFour"
        NomCompagnieFour.Size = New System.Drawing.Size(257, 21)
        NomCompagnieFour.TabIndex = 0
        UltraLabel25.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel25.Location = New System.Drawing.Point(10, 68)
        UltraLabel25.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel25.Name = "UltraLabel25"
        UltraLabel25.Size = New System.Drawing.Size(83, 27)
        UltraLabel25.TabIndex = 0
        UltraLabel25.Text = "Compagnie:"
        UltraLabel26.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel26.Location = New System.Drawing.Point(10, 96)
        UltraLabel26.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel26.Name = "UltraLabel26"
        UltraLabel26.Size = New System.Drawing.Size(83, 29)
        UltraLabel26.TabIndex = 0
        UltraLabel26.Text = "Prénom:"
        PrenomPersonneFour.Location = New System.Drawing.Point(102, 96)
        PrenomPersonneFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        PrenomPersonneFour.Name = "PrenomPersonneFour"
        PrenomPersonneFour.Size = New System.Drawing.Size(257, 21)
        PrenomPersonneFour.TabIndex = 2
        NomPersonneFour.Location = New System.Drawing.Point(102, 125)
        NomPersonneFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        NomPersonneFour.Name = "NomPersonneFour"
        NomPersonneFour.Size = New System.Drawing.Size(257, 21)
        NomPersonneFour.TabIndex = 3
        UltraLabel27.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel27.Location = New System.Drawing.Point(10, 125)
        UltraLabel27.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel27.Name = "UltraLabel27"
        UltraLabel27.Size = New System.Drawing.Size(83, 29)
        UltraLabel27.TabIndex = 0
        UltraLabel27.Text = "Nom:"
        UltraLabel28.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel28.Location = New System.Drawing.Point(10, 153)
        UltraLabel28.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel28.Name = "UltraLabel28"
        UltraLabel28.Size = New System.Drawing.Size(92, 27)
        UltraLabel28.TabIndex = 0
        UltraLabel28.Text = "Poste occupé:"
        PosteFour.Location = New System.Drawing.Point(102, 153)
        PosteFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        PosteFour.Name = "PosteFour"
        PosteFour.Size = New System.Drawing.Size(257, 21)
        PosteFour.TabIndex = 4
        OuvrirFenContactFour.AcceptsFocus = False
        OuvrirFenContactFour.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = 0
        OuvrirFenContactFour.Appearance = Appearance4
        OuvrirFenContactFour.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        OuvrirFenContactFour.HotTrackAppearance = Appearance5
        OuvrirFenContactFour.ImageList = ImageList1
        OuvrirFenContactFour.ImageSize = New System.Drawing.Size(20, 13)
        OuvrirFenContactFour.Location = New System.Drawing.Point(332, 40)
        OuvrirFenContactFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        OuvrirFenContactFour.Name = "OuvrirFenContactFour"
        OuvrirFenContactFour.Size = New System.Drawing.Size(26, 22)
        OuvrirFenContactFour.TabIndex = 14
        OuvrirFenContactFour.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        OuvrirFenContactFour.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        NomFicheFour.Location = New System.Drawing.Point(102, 39)
        NomFicheFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        NomFicheFour.Name = "NomFicheFour"
        NomFicheFour.Size = New System.Drawing.Size(230, 21)
        NomFicheFour.TabIndex = 1
        UltraLabel24.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel24.Location = New System.Drawing.Point(10, 39)
        UltraLabel24.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel24.Name = "UltraLabel24"
        UltraLabel24.Size = New System.Drawing.Size(83, 27)
        UltraLabel24.TabIndex = 0
        UltraLabel24.Text = "Nom affiché:"
        UltraGroupBox6.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        UltraGroupBox6.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedRaisedBorders
        UltraGroupBox6.Controls.Add(Me.TelTravailFour)
        UltraGroupBox6.Controls.Add(Me.UltraLabel29)
        UltraGroupBox6.Controls.Add(Me.TelMaisonFour)
        UltraGroupBox6.Controls.Add(Me.UltraLabel30)
        UltraGroupBox6.Controls.Add(Me.UltraLabel31)
        UltraGroupBox6.Controls.Add(Me.CellFour)
        UltraGroupBox6.Controls.Add(Me.FaxFour)
        UltraGroupBox6.Controls.Add(Me.UltraLabel32)
        UltraGroupBox6.Controls.Add(Me.UltraLabel33)
        UltraGroupBox6.Controls.Add(Me.CourrielFour)
        UltraGroupBox6.Controls.Add(Me.TelTravail2Four)
        UltraGroupBox6.Controls.Add(Me.UltraLabel34)
        UltraGroupBox6.Controls.Add(Me.UltraLabel35)
        UltraGroupBox6.Controls.Add(Me.UltraLabel36)
        UltraGroupBox6.Controls.Add(Me.PosteTravailFour)
        UltraGroupBox6.Controls.Add(Me.PosteTravail2Four)
        Appearance6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        UltraGroupBox6.HeaderAppearance = Appearance6
        UltraGroupBox6.Location = New System.Drawing.Point(393, 53)
        UltraGroupBox6.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraGroupBox6.Name = "UltraGroupBox6"
        UltraGroupBox6.Size = New System.Drawing.Size(377, 221)
        UltraGroupBox6.TabIndex = 12
        UltraGroupBox6.Text = "Infos"
        TelTravailFour.Location = New System.Drawing.Point(102, 39)
        TelTravailFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        TelTravailFour.Name = "TelTravailFour"
        TelTravailFour.Size = New System.Drawing.Size(119, 21)
        TelTravailFour.TabIndex = 0
        UltraLabel29.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel29.Location = New System.Drawing.Point(10, 39)
        UltraLabel29.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel29.Name = "UltraLabel29"
        UltraLabel29.Size = New System.Drawing.Size(83, 27)
        UltraLabel29.TabIndex = 0
        UltraLabel29.Text = "Tél. travail:"
        TelMaisonFour.Location = New System.Drawing.Point(102, 96)
        TelMaisonFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        TelMaisonFour.Name = "TelMaisonFour"
        TelMaisonFour.Size = New System.Drawing.Size(119, 21)
        TelMaisonFour.TabIndex = 4
        UltraLabel30.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel30.Location = New System.Drawing.Point(10, 96)
        UltraLabel30.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel30.Name = "UltraLabel30"
        UltraLabel30.Size = New System.Drawing.Size(83, 29)
        UltraLabel30.TabIndex = 0
        UltraLabel30.Text = "Tél. maison:"
        UltraLabel31.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel31.Location = New System.Drawing.Point(10, 125)
        UltraLabel31.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel31.Name = "UltraLabel31"
        UltraLabel31.Size = New System.Drawing.Size(83, 29)
        UltraLabel31.TabIndex = 0
        UltraLabel31.Text = "Cellulaire:"
        CellFour.Location = New System.Drawing.Point(102, 125)
        CellFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        CellFour.Name = "CellFour"
        CellFour.Size = New System.Drawing.Size(119, 21)
        CellFour.TabIndex = 5
        FaxFour.Location = New System.Drawing.Point(102, 153)
        FaxFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        FaxFour.Name = "FaxFour"
        FaxFour.Size = New System.Drawing.Size(119, 21)
        FaxFour.TabIndex = 6
        UltraLabel32.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel32.Location = New System.Drawing.Point(10, 153)
        UltraLabel32.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel32.Name = "UltraLabel32"
        UltraLabel32.Size = New System.Drawing.Size(83, 27)
        UltraLabel32.TabIndex = 0
        UltraLabel32.Text = "Fax:"
        UltraLabel33.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel33.Location = New System.Drawing.Point(10, 182)
        UltraLabel33.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel33.Name = "UltraLabel33"
        UltraLabel33.Size = New System.Drawing.Size(83, 29)
        UltraLabel33.TabIndex = 0
        UltraLabel33.Text = "Courriel:"
        CourrielFour.Location = New System.Drawing.Point(102, 182)
        CourrielFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        CourrielFour.Name = "CourrielFour"
        CourrielFour.Size = New System.Drawing.Size(257, 21)
        CourrielFour.TabIndex = 7
        TelTravail2Four.Location = New System.Drawing.Point(102, 68)
        TelTravail2Four.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        TelTravail2Four.Name = "TelTravail2Four"
        TelTravail2Four.Size = New System.Drawing.Size(119, 21)
        TelTravail2Four.TabIndex = 2
        UltraLabel34.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel34.Location = New System.Drawing.Point(10, 68)
        UltraLabel34.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel34.Name = "UltraLabel34"
        UltraLabel34.Size = New System.Drawing.Size(83, 27)
        UltraLabel34.TabIndex = 0
        UltraLabel34.Text = "Tél. travail 2:"
        UltraLabel35.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel35.Location = New System.Drawing.Point(230, 39)
        UltraLabel35.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel35.Name = "UltraLabel35"
        UltraLabel35.Size = New System.Drawing.Size(36, 27)
        UltraLabel35.TabIndex = 0
        UltraLabel35.Text = "poste "
        UltraLabel36.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel36.Location = New System.Drawing.Point(230, 68)
        UltraLabel36.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel36.Name = "UltraLabel36"
        UltraLabel36.Size = New System.Drawing.Size(36, 27)
        UltraLabel36.TabIndex = 0
        UltraLabel36.Text = "poste "
        PosteTravailFour.Location = New System.Drawing.Point(276, 39)
        PosteTravailFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        PosteTravailFour.Name = "PosteTravailFour"
        PosteTravailFour.Size = New System.Drawing.Size(83, 21)
        PosteTravailFour.TabIndex = 1
        PosteTravail2Four.Location = New System.Drawing.Point(276, 68)
        PosteTravail2Four.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        PosteTravail2Four.Name = "PosteTravail2Four"
        PosteTravail2Four.Size = New System.Drawing.Size(83, 21)
        PosteTravail2Four.TabIndex = 3
        UltraGroupBox7.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        UltraGroupBox7.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedRaisedBorders
        UltraGroupBox7.Controls.Add(Me.NoRueFour)
        UltraGroupBox7.Controls.Add(Me.UltraLabel37)
        UltraGroupBox7.Controls.Add(Me.VilleFour)
        UltraGroupBox7.Controls.Add(Me.UltraLabel38)
        UltraGroupBox7.Controls.Add(Me.UltraLabel39)
        UltraGroupBox7.Controls.Add(Me.CodePostalFour)
        UltraGroupBox7.Controls.Add(Me.PaysFour)
        UltraGroupBox7.Controls.Add(Me.UltraLabel40)
        UltraGroupBox7.Controls.Add(Me.ProvinceFour)
        UltraGroupBox7.Controls.Add(Me.UltraLabel41)
        UltraGroupBox7.Controls.Add(Me.UltraLabel42)
        UltraGroupBox7.Controls.Add(Me.wwwFour)
        Appearance7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        UltraGroupBox7.HeaderAppearance = Appearance7
        UltraGroupBox7.Location = New System.Drawing.Point(5, 274)
        UltraGroupBox7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraGroupBox7.Name = "UltraGroupBox7"
        UltraGroupBox7.Size = New System.Drawing.Size(378, 192)
        UltraGroupBox7.TabIndex = 9
        UltraGroupBox7.Text = "Adresse"
        NoRueFour.Location = New System.Drawing.Point(102, 39)
        NoRueFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        NoRueFour.Name = "NoRueFour"
        NoRueFour.Size = New System.Drawing.Size(257, 21)
        NoRueFour.TabIndex = 0
        UltraLabel37.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel37.Location = New System.Drawing.Point(10, 39)
        UltraLabel37.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel37.Name = "UltraLabel37"
        UltraLabel37.Size = New System.Drawing.Size(83, 27)
        UltraLabel37.TabIndex = 0
        UltraLabel37.Text = "No. et rue:"
        VilleFour.Location = New System.Drawing.Point(102, 68)
        VilleFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        VilleFour.Name = "VilleFour"
        VilleFour.Size = New System.Drawing.Size(257, 21)
        VilleFour.TabIndex = 1
        UltraLabel38.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel38.Location = New System.Drawing.Point(10, 68)
        UltraLabel38.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel38.Name = "UltraLabel38"
        UltraLabel38.Size = New System.Drawing.Size(83, 27)
        UltraLabel38.TabIndex = 0
        UltraLabel38.Text = "Ville:"
        UltraLabel39.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel39.Location = New System.Drawing.Point(10, 125)
        UltraLabel39.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel39.Name = "UltraLabel39"
        UltraLabel39.Size = New System.Drawing.Size(83, 29)
        UltraLabel39.TabIndex = 0
        UltraLabel39.Text = "Code postal:"
        CodePostalFour.Location = New System.Drawing.Point(102, 125)
        CodePostalFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        CodePostalFour.Name = "CodePostalFour"
        CodePostalFour.Size = New System.Drawing.Size(119, 21)
        CodePostalFour.TabIndex = 4
        PaysFour.Location = New System.Drawing.Point(266, 96)
        PaysFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        PaysFour.Name = "PaysFour"
        PaysFour.Size = New System.Drawing.Size(92, 21)
        PaysFour.TabIndex = 3
        UltraLabel40.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel40.Location = New System.Drawing.Point(230, 96)
        UltraLabel40.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel40.Name = "UltraLabel40"
        UltraLabel40.Size = New System.Drawing.Size(46, 29)
        UltraLabel40.TabIndex = 0
        UltraLabel40.Text = "Pays:"
        ProvinceFour.Location = New System.Drawing.Point(102, 96)
        ProvinceFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        ProvinceFour.Name = "ProvinceFour"
        ProvinceFour.Size = New System.Drawing.Size(119, 21)
        ProvinceFour.TabIndex = 2
        ProvinceFour.Text = "Québec"
        UltraLabel41.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel41.Location = New System.Drawing.Point(10, 96)
        UltraLabel41.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel41.Name = "UltraLabel41"
        UltraLabel41.Size = New System.Drawing.Size(83, 29)
        UltraLabel41.TabIndex = 0
        UltraLabel41.Text = "Province:"
        UltraLabel42.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel42.Location = New System.Drawing.Point(10, 153)
        UltraLabel42.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel42.Name = "UltraLabel42"
        UltraLabel42.Size = New System.Drawing.Size(83, 27)
        UltraLabel42.TabIndex = 0
        UltraLabel42.Text = "Site web:"
        wwwFour.Location = New System.Drawing.Point(102, 153)
        wwwFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        wwwFour.Name = "wwwFour"
        wwwFour.Size = New System.Drawing.Size(257, 21)
        wwwFour.TabIndex = 5
        wwwFour.Text = "www."
        UltraGroupBox8.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        UltraGroupBox8.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedRaisedBorders
        UltraGroupBox8.Controls.Add(Me.NotesFour)
        Appearance8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        UltraGroupBox8.HeaderAppearance = Appearance8
        UltraGroupBox8.Location = New System.Drawing.Point(393, 274)
        UltraGroupBox8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraGroupBox8.Name = "UltraGroupBox8"
        UltraGroupBox8.Size = New System.Drawing.Size(377, 192)
        UltraGroupBox8.TabIndex = 10
        UltraGroupBox8.Text = "Notes"
        NotesFour.AcceptsReturn = True
        NotesFour.Location = New System.Drawing.Point(18, 39)
        NotesFour.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        NotesFour.Multiline = True
        NotesFour.Name = "NotesFour"
        NotesFour.Size = New System.Drawing.Size(341, 143)
        NotesFour.TabIndex = 0
        UltraLabel120.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel120.Location = New System.Drawing.Point(10, 16)
        UltraLabel120.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel120.Name = "UltraLabel120"
        UltraLabel120.Size = New System.Drawing.Size(92, 29)
        UltraLabel120.TabIndex = 0
        UltraLabel120.Text = "Matériel fourni:"
        UltraTabPageControl2.Controls.Add(Me.UltraGroupBox9)
        UltraTabPageControl2.Controls.Add(Me.UltraGroupBox10)
        UltraTabPageControl2.Controls.Add(Me.UltraGroupBox11)
        UltraTabPageControl2.Controls.Add(Me.UltraGroupBox12)
        UltraTabPageControl2.Location = New System.Drawing.Point(1, 23)
        UltraTabPageControl2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraTabPageControl2.Name = "UltraTabPageControl2"
        UltraTabPageControl2.Size = New System.Drawing.Size(789, 434)
        UltraGroupBox9.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        UltraGroupBox9.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedRaisedBorders
        UltraGroupBox9.Controls.Add(Me.NomCompagnieExp)
        UltraGroupBox9.Controls.Add(Me.UltraLabel44)
        UltraGroupBox9.Controls.Add(Me.UltraLabel45)
        UltraGroupBox9.Controls.Add(Me.PrenomPersonneExp)
        UltraGroupBox9.Controls.Add(Me.NomPersonneExp)
        UltraGroupBox9.Controls.Add(Me.UltraLabel46)
        UltraGroupBox9.Controls.Add(Me.UltraLabel47)
        UltraGroupBox9.Controls.Add(Me.PosteExp)
        UltraGroupBox9.Controls.Add(Me.OuvrirFenContactExp)
        UltraGroupBox9.Controls.Add(Me.NomFicheExp)
        UltraGroupBox9.Controls.Add(Me.UltraLabel43)
        Appearance9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        UltraGroupBox9.HeaderAppearance = Appearance9
        UltraGroupBox9.Location = New System.Drawing.Point(5, 13)
        UltraGroupBox9.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraGroupBox9.Name = "UltraGroupBox9"
        UltraGroupBox9.Size = New System.Drawing.Size(378, 221)
        UltraGroupBox9.TabIndex = 11
        UltraGroupBox9.Text = "Contact"
        NomCompagnieExp.Location = New System.Drawing.Point(102, 68)
        NomCompagnieExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        NomCompagnieExp.Name = "NomCompagnieExp"
        NomCompagnieExp.Size = New System.Drawing.Size(257, 21)
        NomCompagnieExp.TabIndex = 0
        UltraLabel44.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel44.Location = New System.Drawing.Point(10, 68)
        UltraLabel44.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel44.Name = "UltraLabel44"
        UltraLabel44.Size = New System.Drawing.Size(83, 27)
        UltraLabel44.TabIndex = 0
        UltraLabel44.Text = "Compagnie:"
        UltraLabel45.BackColorInternal = System.Drawing.Color.Transparent
        UltraLabel45.Location = New System.Drawing.Point(10, 96)
        UltraLabel45.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        UltraLabel45.Name = "UltraLabel45"
        UltraLabel45.Size = New System.Drawing.Size(83, 29)
        UltraLabel45.TabIndex = 0
        UltraLabel45.Text = "Prénom:"
        PrenomPersonneExp.Location = New System.Drawing.Point(102, 96)
        PrenomPersonneExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        PrenomPersonneExp.Name = "PrenomPersonneExp"
        PrenomPersonneExp.Size = New System.Drawing.Size(257, 21)
        PrenomPersonneExp.TabIndex = 2
        NomPersonneExp.Location = New System.Drawing.Point(102, 125)
        NomPersonneExp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        NomPersonneExp.Name = "NomPersonneExp"
    End Sub

End Class
