Imports Infragistics.Win.UltraWinScrollBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports System.Data.SqlClient

Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProprietesBase))
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Schéma (couche 2)", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Schéma (couche 3)", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim scrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ultraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoLigne")
        Dim ultraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Type")
        Dim ultraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Quantité")
        Dim ultraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Unités")
        Dim ultraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Coût unitaire")
        Dim ultraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Total")
        Dim ultraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("QuantiteAuto")

        UltraToolTipInfo6.ToolTipText = "Schéma (couche 2)"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.PhotoBouton2, UltraToolTipInfo6)
        Me.PhotoBouton2.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.PhotoBouton2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PhotoBouton3
        '
        Me.PhotoBouton3.AcceptsFocus = False
        appearance3.Image = 5
        Me.PhotoBouton3.Appearance = appearance3
        Me.PhotoBouton3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.PhotoBouton3.HotTrackAppearance = appearance4
        Me.PhotoBouton3.ImageList = Me.ImageList2
        Me.PhotoBouton3.Location = New System.Drawing.Point(1291, 71)
        Me.PhotoBouton3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PhotoBouton3.Name = "PhotoBouton3"
        Me.PhotoBouton3.Size = New System.Drawing.Size(27, 25)
        Me.PhotoBouton3.TabIndex = 16
        UltraToolTipInfo1.ToolTipText = "Schéma (couche 3)"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.PhotoBouton3, UltraToolTipInfo1)
        Me.PhotoBouton3.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.PhotoBouton3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PhotoCheck1
        '
        Me.PhotoCheck1.BackColor = System.Drawing.Color.Transparent
        Me.PhotoCheck1.BackColorInternal = System.Drawing.Color.Transparent
        Me.PhotoCheck1.Checked = True
        Me.PhotoCheck1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PhotoCheck1.Location = New System.Drawing.Point(1267, 9)
        Me.PhotoCheck1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PhotoCheck1.Name = "PhotoCheck1"
        Me.PhotoCheck1.Size = New System.Drawing.Size(24, 26)
        Me.PhotoCheck1.TabIndex = 17
        '
        'PhotoCheck2
        '
        Me.PhotoCheck2.BackColor = System.Drawing.Color.Transparent
        Me.PhotoCheck2.BackColorInternal = System.Drawing.Color.Transparent
        Me.PhotoCheck2.Checked = True
        Me.PhotoCheck2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PhotoCheck2.Location = New System.Drawing.Point(1267, 41)
        Me.PhotoCheck2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PhotoCheck2.Name = "PhotoCheck2"
        Me.PhotoCheck2.Size = New System.Drawing.Size(24, 26)
        Me.PhotoCheck2.TabIndex = 17
        '
        'PhotoCheck3
        '
        Me.PhotoCheck3.BackColor = System.Drawing.Color.Transparent
        Me.PhotoCheck3.BackColorInternal = System.Drawing.Color.Transparent
        Me.PhotoCheck3.Location = New System.Drawing.Point(1267, 74)
        Me.PhotoCheck3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PhotoCheck3.Name = "PhotoCheck3"
        Me.PhotoCheck3.Size = New System.Drawing.Size(24, 26)
        Me.PhotoCheck3.TabIndex = 17
        '
        'PhotoPB1
        '
        Me.PhotoPB1.BackColor = System.Drawing.Color.White
        Me.PhotoPB1.Location = New System.Drawing.Point(1281, 135)
        Me.PhotoPB1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PhotoPB1.Name = "PhotoPB1"
        Me.PhotoPB1.Size = New System.Drawing.Size(37, 34)
        Me.PhotoPB1.TabIndex = 0
        Me.PhotoPB1.TabStop = False
        Me.PhotoPB1.Visible = False
        '
        'PhotoPB2
        '
        Me.PhotoPB2.BackColor = System.Drawing.Color.White
        Me.PhotoPB2.Location = New System.Drawing.Point(1281, 186)
        Me.PhotoPB2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PhotoPB2.Name = "PhotoPB2"
        Me.PhotoPB2.Size = New System.Drawing.Size(37, 34)
        Me.PhotoPB2.TabIndex = 0
        Me.PhotoPB2.TabStop = False
        Me.PhotoPB2.Visible = False
        '
        'PhotoPB3
        '
        Me.PhotoPB3.BackColor = System.Drawing.Color.White
        Me.PhotoPB3.Location = New System.Drawing.Point(1283, 238)
        Me.PhotoPB3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PhotoPB3.Name = "PhotoPB3"
        Me.PhotoPB3.Size = New System.Drawing.Size(37, 34)
        Me.PhotoPB3.TabIndex = 0
        Me.PhotoPB3.TabStop = False
        Me.PhotoPB3.Visible = False
        '
        'PhotoPBVide
        '
        Me.PhotoPBVide.BackColor = System.Drawing.Color.White
        Me.PhotoPBVide.Image = CType(resources.GetObject("PhotoPBVide.Image"), System.Drawing.Image)
        Me.PhotoPBVide.Location = New System.Drawing.Point(1281, 289)
        Me.PhotoPBVide.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PhotoPBVide.Name = "PhotoPBVide"
        Me.PhotoPBVide.Size = New System.Drawing.Size(37, 34)
        Me.PhotoPBVide.TabIndex = 0
        Me.PhotoPBVide.TabStop = False
        Me.PhotoPBVide.Visible = False
        '
        'PanelPhotos
        '
        Me.PanelPhotos.BackColor = System.Drawing.Color.White
        Me.PanelPhotos.Location = New System.Drawing.Point(485, 6)
        Me.PanelPhotos.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelPhotos.Name = "PanelPhotos"
        Me.PanelPhotos.Size = New System.Drawing.Size(773, 466)
        Me.PanelPhotos.TabIndex = 22
        '
        'UltraScrollBar1
        '
        Me.UltraScrollBar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.UltraScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraScrollBar1.Location = New System.Drawing.Point(1117, 0)
        Me.UltraScrollBar1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UltraScrollBar1.Name = "UltraScrollBar1"
        Me.UltraScrollBar1.NonAutoSize = New System.Drawing.Size(17, 746)
        Me.UltraScrollBar1.ScrollBarInfo.Enabled = True
        Me.UltraScrollBar1.ScrollBarInfo.LargeChange = 40
        Me.UltraScrollBar1.ScrollBarInfo.Orientation = System.Windows.Forms.Orientation.Vertical
        appearance1.BackColor = System.Drawing.SystemColors.Control
        appearance1.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        scrollBarLook1.Appearance = appearance1
        appearance2.BackColor = System.Drawing.SystemColors.Control
        appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        scrollBarLook1.ButtonAppearance = appearance2
        appearance5.BackColor = System.Drawing.SystemColors.ControlLight
        appearance5.BackColor2 = System.Drawing.SystemColors.ControlDark
        scrollBarLook1.ThumbAppearance = appearance5
        appearance6.BackColor = System.Drawing.SystemColors.ControlLight
        appearance6.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        scrollBarLook1.TrackAppearance = appearance6
        Me.UltraScrollBar1.ScrollBarInfo.ScrollBarLook = scrollBarLook1
        Me.UltraScrollBar1.ScrollBarInfo.SetFocusOnClick = True
        Me.UltraScrollBar1.ScrollBarInfo.SmallChange = 20
        Me.UltraScrollBar1.Size = New System.Drawing.Size(16, 958)
        Me.UltraScrollBar1.TabIndex = 9
        Me.UltraScrollBar1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraScrollBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.AutoPopDelay = 60000
        Me.UltraToolTipManager1.ContainingControl = Me
        Me.UltraToolTipManager1.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.Default
        '
        'DataCoutsTemp
        '
        ultraDataColumn1.DataType = GetType(Integer)
        ultraDataColumn2.DefaultValue = "Main d'oeuvre"
        ultraDataColumn3.DataType = GetType(Double)
        ultraDataColumn3.DefaultValue = CType(0, Double)
        ultraDataColumn4.DefaultValue = UNITESSURFACETXT
        ultraDataColumn5.DataType = GetType(Double)
        ultraDataColumn5.DefaultValue = CType(0, Double)
        ultraDataColumn6.DataType = GetType(Double)
        ultraDataColumn6.DefaultValue = CType(0, Double)
        ultraDataColumn7.DataType = GetType(Boolean)
        ultraDataColumn7.DefaultValue = True
        Me.DataCoutsTemp.Band.Columns.AddRange(New Object() {ultraDataColumn1, ultraDataColumn2, ultraDataColumn3, ultraDataColumn4, ultraDataColumn5, ultraDataColumn6, ultraDataColumn7})
        '
        'ChiffreEtRondCtl1
        '
        Me.ChiffreEtRondCtl1.Location = New System.Drawing.Point(33, 74)
        Me.ChiffreEtRondCtl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ChiffreEtRondCtl1.Name = "ChiffreEtRondCtl1"
        Me.ChiffreEtRondCtl1.Size = New System.Drawing.Size(31, 30)
        Me.ChiffreEtRondCtl1.TabIndex = 18
        Me.ChiffreEtRondCtl1.Text = "ChiffreEtRondCtl1"
        Me.ChiffreEtRondCtl1.Visible = False
        '
        'ProprietesBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1133, 958)
        Me.Controls.Add(Me.UltraScrollBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "ProprietesBase"
        Me.Text = "Bâtiment / Intérieur / Rez-de-chaussée / Salle de bain (12pi x 25pi x 8pi)"
        CType(Me.TypeCoutsCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCalcManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FormuleText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultatFormuleText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeCouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitesCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Unites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValeurAvecBouton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailsActivitesGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.detailsActivitesGrp.ResumeLayout(False)
        Me.detailsActivitesGrpPanel.ResumeLayout(False)
        CType(Me.TempsUnites2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitesAlloc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitesAllocData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFormuleLieu.ResumeLayout(False)
        CType(Me.FormuleUnites, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PourcentMursText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PourcentPlafondText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PourcentPlancherText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PourcentPerimetreText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckPlafond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckPlancher, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckAutre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckMurs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboAutreLieu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataAutresLieux, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckPerimetre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempsUnites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nomItemText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TableauCouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataCouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeActivitesCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeActivites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescriptionText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckGenererDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategorieItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.STCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempsNbHeuresParUni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Separateur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempsQuantite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempsNbHeures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckInsertUnites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listeActivitesGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.listeActivitesGrp.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel3.ResumeLayout(False)
        CType(Me.FiltreCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FiltreData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TableauActivites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataActivites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EntreeCodeText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlowLayoutPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.schemaGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.schemaGrp.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        CType(Me.TableauVariables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataVariables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoCheck1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoCheck2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoCheck3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoPB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoPB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoPB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoPBVide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraScrollBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataCoutsTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
