Partial Public Class MainBase
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainBase))
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 1")
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 1")

        'WindowDockingArea7
        '
        WindowDockingArea7.Controls.Add(Me.DockableWindow3)
        WindowDockingArea7.Dock = System.Windows.Forms.DockStyle.Top
        WindowDockingArea7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        WindowDockingArea7.Location = New System.Drawing.Point(203, 48)
        WindowDockingArea7.Name = "WindowDockingArea7"
        WindowDockingArea7.Owner = Me.UltraDockManager1
        WindowDockingArea7.Size = New System.Drawing.Size(784, 231)
        WindowDockingArea7.TabIndex = 0
        '
        'WindowDockingArea8
        '
        WindowDockingArea8.Dock = System.Windows.Forms.DockStyle.Fill
        WindowDockingArea8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        WindowDockingArea8.Location = New System.Drawing.Point(244, 561)
        WindowDockingArea8.Name = "WindowDockingArea8"
        WindowDockingArea8.Owner = Me.UltraDockManager1
        WindowDockingArea8.Size = New System.Drawing.Size(487, 178)
        WindowDockingArea8.TabIndex = 56
        '
        'PanelTaxes
        '
        PanelTaxes.Controls.Add(Me.TaxesMDCombo)
        PanelTaxes.Controls.Add(Me.Label7)
        PanelTaxes.Location = New System.Drawing.Point(515, 299)
        PanelTaxes.Name = "PanelTaxes"
        PanelTaxes.Size = New System.Drawing.Size(213, 23)
        PanelTaxes.TabIndex = 109
        PanelTaxes.Visible = False
        '
        'TaxesMDCombo
        '
        Appearance79.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.TaxesMDCombo.Appearance = Appearance79
        Me.TaxesMDCombo.AutoSize = False
        Appearance80.BackColor = System.Drawing.SystemColors.Control
        Appearance80.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance80.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.TaxesMDCombo.ButtonAppearance = Appearance80
        Me.TaxesMDCombo.DataMember = "Band 0"
        Me.TaxesMDCombo.DataSource = Me.TaxesData
        Appearance81.BorderColor = System.Drawing.Color.LightGray
        Me.TaxesMDCombo.DisplayLayout.Appearance = Appearance81
        Me.TaxesMDCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.ColHeadersVisible = False
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.Header.VisiblePosition = 0
        UltraGridColumn3.Hidden = True
        UltraGridColumn3.Width = 131
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.VisiblePosition = 1
        UltraGridColumn4.Width = 167
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn3, UltraGridColumn4})
        UltraGridBand2.GroupHeadersVisible = False
        Me.TaxesMDCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.TaxesMDCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance82.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance82.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance82.BorderColor = System.Drawing.SystemColors.Window
        Me.TaxesMDCombo.DisplayLayout.GroupByBox.Appearance = Appearance82
        Appearance83.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TaxesMDCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance83
        Me.TaxesMDCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance84.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance84.BackColor2 = System.Drawing.SystemColors.Control
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance84.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TaxesMDCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance84
        Me.TaxesMDCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.TaxesMDCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance85.BackColor = System.Drawing.SystemColors.Window
        Appearance85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TaxesMDCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance85
        Appearance86.BackColor = System.Drawing.SystemColors.Window
        Appearance86.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TaxesMDCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance86
        Me.TaxesMDCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.TaxesMDCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance87.BackColor = System.Drawing.SystemColors.Window
        Me.TaxesMDCombo.DisplayLayout.Override.CardAreaAppearance = Appearance87
        Me.TaxesMDCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TaxesMDCombo.DisplayLayout.Override.CellPadding = 0
        Appearance88.BackColor = System.Drawing.SystemColors.Control
        Appearance88.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance88.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance88.BorderColor = System.Drawing.SystemColors.Window
        Me.TaxesMDCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance88
        Appearance89.BackColor = System.Drawing.SystemColors.Highlight
        Appearance89.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TaxesMDCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance89
        Me.TaxesMDCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance90.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TaxesMDCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance90
        Me.TaxesMDCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.[Default]
        Me.TaxesMDCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.TaxesMDCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TaxesMDCombo.DisplayMember = "Column 1"
        Me.TaxesMDCombo.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.TaxesMDCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxesMDCombo.Location = New System.Drawing.Point(44, 2)
        Me.TaxesMDCombo.MaxDropDownItems = 55
        Me.TaxesMDCombo.Name = "TaxesMDCombo"
        Me.TaxesMDCombo.Size = New System.Drawing.Size(169, 20)
        Me.TaxesMDCombo.TabIndex = 107
        Me.TaxesMDCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TaxesMDCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TaxesMDCombo.ValueMember = "Column 0"
        '
        'TaxesData
        '
        UltraDataColumn5.DataType = GetType(Boolean)
        UltraDataColumn5.DefaultValue = False
        Me.TaxesData.Band.Columns.AddRange(New Object() {UltraDataColumn5, UltraDataColumn6})
        Me.TaxesData.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", True, "Column 1", "Matériel et main d'oeuvre"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", False, "Column 1", "Matériel seulement"})})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 108
        Me.Label7.Text = "Taxes:"
        '
        'WindowDockingArea9
        '
        WindowDockingArea9.Controls.Add(Me.DockableWindow2)
        WindowDockingArea9.Dock = System.Windows.Forms.DockStyle.Bottom
        WindowDockingArea9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        WindowDockingArea9.Location = New System.Drawing.Point(203, 507)
        WindowDockingArea9.Name = "WindowDockingArea9"
        WindowDockingArea9.Owner = Me.UltraDockManager1
        WindowDockingArea9.Size = New System.Drawing.Size(784, 164)
        WindowDockingArea9.TabIndex = 70
        '
        'WindowDockingArea10
        '
        WindowDockingArea10.Dock = System.Windows.Forms.DockStyle.Right
        WindowDockingArea10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        WindowDockingArea10.Location = New System.Drawing.Point(203, 48)
        WindowDockingArea10.Name = "WindowDockingArea10"
        WindowDockingArea10.Owner = Me.UltraDockManager1
        WindowDockingArea10.Size = New System.Drawing.Size(274, 623)
        WindowDockingArea10.TabIndex = 82
        '
        'WindowDockingArea6
        '
        WindowDockingArea6.Controls.Add(Me.DockableWindow8)
        WindowDockingArea6.Dock = System.Windows.Forms.DockStyle.Top
        WindowDockingArea6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        WindowDockingArea6.Location = New System.Drawing.Point(203, 48)
        WindowDockingArea6.Name = "WindowDockingArea6"
        WindowDockingArea6.Owner = Me.UltraDockManager1
        WindowDockingArea6.Size = New System.Drawing.Size(784, 251)
        WindowDockingArea6.TabIndex = 88
        '
        'WindowDockingArea11
        '
        WindowDockingArea11.Dock = System.Windows.Forms.DockStyle.Top
        WindowDockingArea11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        WindowDockingArea11.Location = New System.Drawing.Point(3, 3)
        WindowDockingArea11.Name = "WindowDockingArea11"
        WindowDockingArea11.Owner = Me.UltraDockManager1
        WindowDockingArea11.Size = New System.Drawing.Size(804, 144)
        WindowDockingArea11.TabIndex = 0
        '
        'WindowDockingArea1
        '
        WindowDockingArea1.Controls.Add(Me.DockableWindow4)
        WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Fill
        WindowDockingArea1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        WindowDockingArea1.Location = New System.Drawing.Point(4, 4)
        WindowDockingArea1.Name = "WindowDockingArea1"
        WindowDockingArea1.Owner = Me.UltraDockManager1
        WindowDockingArea1.Size = New System.Drawing.Size(496, 142)
        WindowDockingArea1.TabIndex = 0
        '
        'MainBase
        '
        Me.AccessibleName = "frmPrin"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1008, 694)
        Me.Controls.Add(Me._frmPrinAutoHideControl)
        Me.Controls.Add(Me.PanelTaxes)
        Me.Controls.Add(Me.PanelMode)
        Me.Controls.Add(Me.CalcuBoutonW)
        Me.Controls.Add(Me.rideau)
        Me.Controls.Add(Me.CalcuPanel)
        Me.Controls.Add(Me.UltraCalculatorDropDown2)
        Me.Controls.Add(Me.WindowDockingArea2)
        Me.Controls.Add(Me.WindowDockingArea7)
        Me.Controls.Add(Me.WindowDockingArea9)
        Me.Controls.Add(Me.WindowDockingArea10)
        Me.Controls.Add(Me.WindowDockingArea6)
        Me.Controls.Add(Me.WindowDockingArea11)
        Me.Controls.Add(Me.WindowDockingArea3)
        Me.Controls.Add(Me._frmPrinUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmPrinUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmPrinUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmPrinUnpinnedTabAreaRight)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me.UltraStatusBar1)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Top)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "MainBase"
        Me.Text = "Gartetec"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.surfacePlancher, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.surfacePlafond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.surfaceMurs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.perimetre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.aju_surfacePlancher, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.aju_surfacePlafond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.aju_surfaceMurs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.aju_perimetre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.ListeItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPourcentFrais.ResumeLayout(False)
        CType(Me.PourcentFraisCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPourcentAdmin.ResumeLayout(False)
        CType(Me.PourcentAdminCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPourcentProfit.ResumeLayout(False)
        CType(Me.PourcentProfitCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPourcentDepr.ResumeLayout(False)
        CType(Me.PourcentDeprCombo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelArbreSalles.ResumeLayout(False)
        Me.PanelArbreSalles.PerformLayout()
        CType(Me.Pieces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FiltreCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FiltreData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxProprietes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxProprietes.ResumeLayout(False)
        CType(Me.ModeGraphique, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.UltraTabSharedControlsPage1.ResumeLayout(False)
        CType(Me.ScreenShotShape, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDimensionsPiPo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DimensionsPiPo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ItemsBar.ResumeLayout(False)
        CType(Me.ListeItemsTabs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ListeItemsTabs.ResumeLayout(False)
        Me.UltraTabSharedControlsPage2.ResumeLayout(False)
        CType(Me.Verification, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Verification.ResumeLayout(False)
        CType(Me.TableauVerification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VerificationErreurs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.ChampRechercheCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChampRecherche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValeurRecherchee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        CType(Me.ValeurRemplacement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPortesFenetres.ResumeLayout(False)
        CType(Me.BarreCalcul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox5.ResumeLayout(False)
        Me.UltraGroupBox5.PerformLayout()
        CType(Me.QteRecherchee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescriptionActivite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoutRecherche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboTypeCout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeCouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox6.ResumeLayout(False)
        Me.UltraGroupBox6.PerformLayout()
        CType(Me.QteRemplacee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoutRemplace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FloatingAjoutDivision, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FloatingAjoutDivision.ResumeLayout(False)
        Me.FloatingAjoutDivision.PerformLayout()
        CType(Me.ComboNom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AjoutDiv_Niveaux, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboParent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AjoutDiv_Parents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AjoutDiv_Divisions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboGardeRobe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AjoutDiv_GardeRobes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CalcuPanel.ResumeLayout(False)
        Me.CalcuPanel.PerformLayout()
        CType(Me.UltraCalculatorDropDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dimensions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraStatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraStatusBar1.ResumeLayout(False)
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frmPrinAutoHideControl.ResumeLayout(False)
        Me.DockableWindow5.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.DockableWindow7.ResumeLayout(False)
        Me.DockableWindow3.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        Me.DockableWindow6.ResumeLayout(False)
        Me.DockableWindow8.ResumeLayout(False)
        Me.DockableWindow4.ResumeLayout(False)
        CType(Me.UltraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGridBagLayoutManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea3.ResumeLayout(False)
        CType(Me.AjoutDiv_Pieces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AjoutDiv_Batiments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AjoutDiv_Appart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGridBagLayoutManager2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AjoutDiv_Copy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGridBagLayoutManager3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGridBagLayoutManagerPortesFen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AjoutDiv_StDiv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataPieces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCalculatorDropDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModeCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModeData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMode.ResumeLayout(False)
        Me.PanelMode.PerformLayout()
        Me.WindowDockingArea7.ResumeLayout(False)
        Me.PanelTaxes.ResumeLayout(False)
        Me.PanelTaxes.PerformLayout()
        CType(Me.TaxesMDCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxesData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea9.ResumeLayout(False)
        Me.WindowDockingArea6.ResumeLayout(False)
        Me.WindowDockingArea1.ResumeLayout(False)

        Me.ResumeLayout(False)

    End Sub

End Class
