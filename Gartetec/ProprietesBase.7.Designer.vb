Imports Gartetec.DLL
Imports Gartetec.VarGlobales
Partial Public Class ProprietesBase
    Inherits System.Windows.Forms.Form
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Private Sub InitializeComponentPart5()
        Dim UltraDataColumn30 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoActivite")
        Dim UltraDataColumn31 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Description")
        Dim UltraDataColumn32 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Matériel")
        Dim UltraDataColumn33 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Main d'oeuvre")
        Dim UltraDataColumn34 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Divers")
        Dim UltraDataColumn35 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Total")
        Dim UltraDataColumn36 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TypeActivite")
        Dim UltraDataColumn37 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoItem")
        Dim UltraDataColumn38 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomItem")
        Dim UltraDataColumn39 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Plancher")
        Dim UltraDataColumn40 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Plafond")
        Dim UltraDataColumn41 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Murs")
        Dim UltraDataColumn42 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Perimetre")
        Dim UltraDataColumn43 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("AutreLieu")
        Dim UltraDataColumn44 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("qteMat")
        Dim UltraDataColumn45 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("unitesMat")
        Dim UltraDataColumn46 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("coutUniMat")
        Dim UltraDataColumn47 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("qteMD")
        Dim UltraDataColumn48 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("unitesMD")
        Dim UltraDataColumn49 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("coutUniMD")
        Dim UltraDataColumn50 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Transferer")
        Dim UltraDataColumn51 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("GenererDesc")
        Dim UltraDataColumn52 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("categItem")
        Dim UltraDataColumn53 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
        Dim UltraDataColumn54 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("SousCategItem")
        Dim UltraDataColumn55 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ST")
        Dim UltraDataColumn56 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("PourcentPlancher")
        Dim UltraDataColumn57 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("PourcentPlafond")
        Dim UltraDataColumn58 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("PourcentMurs")
        Dim UltraDataColumn59 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("PourcentPerimetre")
        Dim UltraDataColumn60 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Separateur")
        Dim UltraDataColumn61 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TempsNbHeuresParUni")
        Dim UltraDataColumn62 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TempsUnites")
        Dim UltraDataColumn63 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TempsQuantite")
        Dim UltraDataColumn64 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TempsNbHeures")
        Dim UltraDataColumn65 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TempsQuantiteAuto")
        Dim UltraDataColumn66 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TempsCoutHoraire")
        Dim UltraDataColumn67 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DataCouts")
        Dim UltraDataColumn68 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("IndexMursSelectionnes")
        Dim UltraDataColumn69 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("SurfaceSelectionneeBool")
        Dim UltraDataColumn70 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoDansRond")
        Dim UltraDataColumn71 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Formule")
        Dim UltraDataColumn72 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("FormuleResultat")
        Dim UltraDataColumn73 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("FormuleUnites")
        Dim UltraDataColumn74 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("InsertCommeUnites")
        Dim UltraDataColumn75 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("UnitesAlloc")
        Dim UltraDataColumn76 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("FournitQte")
        Dim UltraDataColumn77 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("FournitUnites")
        Dim Appearance157 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance158 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo33 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fusionner les activités du même nom", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance159 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance162 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance163 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance164 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo34 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Ajouter une activité vierge ou à l'aide d'un code", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance165 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance166 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo35 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Supprimer les activités sélectionnées", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo36 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Insérer une activité à partir de la base de données d'items", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance169 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance170 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo37 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Importer les activités d'une autre division", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance171 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance172 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance173 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance174 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo38 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Insérer des activités à partir d'une feuille de calcul", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance175 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Valeur")
        Dim Appearance176 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ValeurCalculee")
        Dim Appearance177 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance178 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance179 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance180 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance181 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance182 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance183 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance184 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance185 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance186 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance187 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance188 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance189 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance190 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance191 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance192 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance193 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance194 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance195 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance196 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Description")
        Dim DataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Valeur")
        Dim DataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ValeurCalculee")
        Dim Appearance197 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance198 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo39 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Schéma (couche1)", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Gartetec.ProprietesBase))
        Dim Appearance199 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance200 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraDataColumn30.DataType = GetType(Integer)
        UltraDataColumn32.DataType = GetType(Double)
        UltraDataColumn33.DataType = GetType(Double)
        UltraDataColumn34.DataType = GetType(Double)
        UltraDataColumn35.DataType = GetType(Double)
        UltraDataColumn39.DataType = GetType(Boolean)
        UltraDataColumn40.DataType = GetType(Boolean)
        UltraDataColumn41.DataType = GetType(Boolean)
        UltraDataColumn42.DataType = GetType(Boolean)
        UltraDataColumn44.DataType = GetType(Double)
        UltraDataColumn46.DataType = GetType(Double)
        UltraDataColumn47.DataType = GetType(Double)
        UltraDataColumn49.DataType = GetType(Double)
        UltraDataColumn50.DataType = GetType(Boolean)
        UltraDataColumn50.DefaultValue = False
        UltraDataColumn51.DataType = GetType(Boolean)
        UltraDataColumn51.DefaultValue = True
        UltraDataColumn53.DataType = GetType(Integer)
        UltraDataColumn55.DataType = GetType(Boolean)
        UltraDataColumn56.DataType = GetType(Double)
        UltraDataColumn57.DataType = GetType(Double)
        UltraDataColumn58.DataType = GetType(Double)
        UltraDataColumn59.DataType = GetType(Double)
        UltraDataColumn60.DataType = GetType(Boolean)
        UltraDataColumn61.DataType = GetType(Double)
        UltraDataColumn63.DataType = GetType(Double)
        UltraDataColumn64.DataType = GetType(Double)
        UltraDataColumn65.DataType = GetType(Boolean)
        UltraDataColumn66.DataType = GetType(Double)
        UltraDataColumn67.DataType = GetType(Object)
        UltraDataColumn69.DataType = GetType(Boolean)
        UltraDataColumn71.DefaultValue = ""
        UltraDataColumn72.DataType = GetType(Double)
        UltraDataColumn72.DefaultValue = 0.0R
        UltraDataColumn73.DefaultValue = UNITESSURFACETXT
        UltraDataColumn74.DataType = GetType(Boolean)
        UltraDataColumn74.DefaultValue = False
        UltraDataColumn75.DefaultValue = "Unité(s)"
        UltraDataColumn76.DataType = GetType(Double)
        UltraDataColumn76.DefaultValue = 0.0R
        UltraDataColumn77.DefaultValue = ""
        Me.DataActivites.Band.Columns.AddRange(New Object() {UltraDataColumn30, UltraDataColumn31, UltraDataColumn32, UltraDataColumn33, UltraDataColumn34, UltraDataColumn35, UltraDataColumn36, UltraDataColumn37, UltraDataColumn38, UltraDataColumn39, UltraDataColumn40, UltraDataColumn41, UltraDataColumn42, UltraDataColumn43, UltraDataColumn44, UltraDataColumn45, UltraDataColumn46, UltraDataColumn47, UltraDataColumn48, UltraDataColumn49, UltraDataColumn50, UltraDataColumn51, UltraDataColumn52, UltraDataColumn53, UltraDataColumn54, UltraDataColumn55, UltraDataColumn56, UltraDataColumn57, UltraDataColumn58, UltraDataColumn59, UltraDataColumn60, UltraDataColumn61, UltraDataColumn62, UltraDataColumn63, UltraDataColumn64, UltraDataColumn65, UltraDataColumn66, UltraDataColumn67, UltraDataColumn68, UltraDataColumn69, UltraDataColumn70, UltraDataColumn71, UltraDataColumn72, UltraDataColumn73, UltraDataColumn74, UltraDataColumn75, UltraDataColumn76, UltraDataColumn77})
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(336, 2)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(103, 31)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "Button1"
        Me.Button1.Visible = False
        '
        'FusionActivites
        '
        Me.FusionActivites.AcceptsFocus = False
        Me.FusionActivites.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance157.Image = 8
        Appearance157.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance157.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.FusionActivites.Appearance = Appearance157
        Me.FusionActivites.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance158.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance158.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.FusionActivites.HotTrackAppearance = Appearance158
        Me.FusionActivites.ImageList = Me.ImageList1
        Me.FusionActivites.Location = New System.Drawing.Point(245, 324)
        Me.FusionActivites.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FusionActivites.Name = "FusionActivites"
        Me.FusionActivites.Size = New System.Drawing.Size(27, 25)
        Me.FusionActivites.TabIndex = 23
        UltraToolTipInfo33.ToolTipText = "Fusionner les activités du même nom"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.FusionActivites, UltraToolTipInfo33)
        Me.FusionActivites.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.FusionActivites.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(349, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 54)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Label2"
        Me.Label2.Visible = False
        '
        'OKFeuilleCalcul
        '
        Me.OKFeuilleCalcul.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance159.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance159.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance159.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance159.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.OKFeuilleCalcul.Appearance = Appearance159
        Appearance160.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance160.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.OKFeuilleCalcul.HotTrackAppearance = Appearance160
        Me.OKFeuilleCalcul.Location = New System.Drawing.Point(341, 324)
        Me.OKFeuilleCalcul.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.OKFeuilleCalcul.Name = "OKFeuilleCalcul"
        Me.OKFeuilleCalcul.Size = New System.Drawing.Size(373, 25)
        Me.OKFeuilleCalcul.TabIndex = 19
        Me.OKFeuilleCalcul.Text = "Insérer les activités cochées dans la division active"
        Me.OKFeuilleCalcul.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.OKFeuilleCalcul.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.OKFeuilleCalcul.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.OKFeuilleCalcul.Visible = False
        Me.OKFeuilleCalcul.WrapText = False
        '
        'EntreeCodeText
        '
        Me.EntreeCodeText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance161.BackColor = System.Drawing.Color.White
        Appearance161.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance161.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.EntreeCodeText.Appearance = Appearance161
        Me.EntreeCodeText.AutoSize = False
        Me.EntreeCodeText.BackColor = System.Drawing.Color.White
        Me.EntreeCodeText.Location = New System.Drawing.Point(21, 324)
        Me.EntreeCodeText.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.EntreeCodeText.Name = "EntreeCodeText"
        Me.EntreeCodeText.Size = New System.Drawing.Size(77, 25)
        Me.EntreeCodeText.TabIndex = 2
        Me.EntreeCodeText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.EntreeCodeText.WordWrap = False
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance162.TextVAlignAsString = "Bottom"
        Me.UltraLabel7.Appearance = Appearance162
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 324)
        Me.UltraLabel7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(33, 22)
        Me.UltraLabel7.TabIndex = 17
        Me.UltraLabel7.Text = "#"
        '
        'AjoutActiviteVierge
        '
        Me.AjoutActiviteVierge.AcceptsFocus = False
        Me.AjoutActiviteVierge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance163.Image = 0
        Appearance163.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance163.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.AjoutActiviteVierge.Appearance = Appearance163
        Me.AjoutActiviteVierge.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance164.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance164.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.AjoutActiviteVierge.HotTrackAppearance = Appearance164
        Me.AjoutActiviteVierge.ImageList = Me.ImageList1
        Me.AjoutActiviteVierge.Location = New System.Drawing.Point(99, 324)
        Me.AjoutActiviteVierge.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AjoutActiviteVierge.Name = "AjoutActiviteVierge"
        Me.AjoutActiviteVierge.Size = New System.Drawing.Size(27, 25)
        Me.AjoutActiviteVierge.TabIndex = 3
        UltraToolTipInfo34.ToolTipText = "Ajouter une activité vierge ou à l'aide d'un code"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.AjoutActiviteVierge, UltraToolTipInfo34)
        Me.AjoutActiviteVierge.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutActiviteVierge.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'TotalCoutsLabel
        '
        Me.TotalCoutsLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotalCoutsLabel.BackColorInternal = System.Drawing.Color.Transparent
        Me.TotalCoutsLabel.Location = New System.Drawing.Point(926, 330)
        Me.TotalCoutsLabel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TotalCoutsLabel.Name = "TotalCoutsLabel"
        Me.TotalCoutsLabel.Size = New System.Drawing.Size(55, 30)
        Me.TotalCoutsLabel.TabIndex = 0
        Me.TotalCoutsLabel.Text = "Total:"
        '
        'SupprActivite
        '
        Me.SupprActivite.AcceptsFocus = False
        Me.SupprActivite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance165.Image = 3
        Appearance165.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance165.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.SupprActivite.Appearance = Appearance165
        Me.SupprActivite.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance166.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance166.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SupprActivite.HotTrackAppearance = Appearance166
        Me.SupprActivite.ImageList = Me.ImageList1
        Me.SupprActivite.Location = New System.Drawing.Point(273, 324)
        Me.SupprActivite.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SupprActivite.Name = "SupprActivite"
        Me.SupprActivite.Size = New System.Drawing.Size(27, 25)
        Me.SupprActivite.TabIndex = 6
        UltraToolTipInfo35.ToolTipText = "Supprimer les activités sélectionnées"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.SupprActivite, UltraToolTipInfo35)
        Me.SupprActivite.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprActivite.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AjoutActivite
        '
        Me.AjoutActivite.AcceptsFocus = False
        Me.AjoutActivite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance167.Image = 0
        Me.AjoutActivite.Appearance = Appearance167
        Me.AjoutActivite.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.AjoutActivite.Font = New System.Drawing.Font("Arial", 6.25!)
        Appearance168.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance168.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.AjoutActivite.HotTrackAppearance = Appearance168
        Me.AjoutActivite.Location = New System.Drawing.Point(127, 324)
        Me.AjoutActivite.Margin = New System.Windows.Forms.Padding(0)
        Me.AjoutActivite.Name = "AjoutActivite"
        Me.AjoutActivite.Size = New System.Drawing.Size(29, 25)
        Me.AjoutActivite.TabIndex = 4
        Me.AjoutActivite.Text = "BD"
        UltraToolTipInfo36.ToolTipText = "Insérer une activité à partir de la base de données d'items"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.AjoutActivite, UltraToolTipInfo36)
        Me.AjoutActivite.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutActivite.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.AjoutActivite.WrapText = False
        '
        'TransferButton
        '
        Me.TransferButton.AcceptsFocus = False
        Me.TransferButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance169.Image = 4
        Appearance169.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance169.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.TransferButton.Appearance = Appearance169
        Me.TransferButton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance170.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance170.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TransferButton.HotTrackAppearance = Appearance170
        Me.TransferButton.ImageList = Me.ImageList1
        Me.TransferButton.Location = New System.Drawing.Point(185, 324)
        Me.TransferButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TransferButton.Name = "TransferButton"
        Me.TransferButton.Size = New System.Drawing.Size(29, 25)
        Me.TransferButton.TabIndex = 5
        UltraToolTipInfo37.ToolTipText = "Importer les activités d'une autre division"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.TransferButton, UltraToolTipInfo37)
        Me.TransferButton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.TransferButton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'totalCoutsFiltered
        '
        Me.totalCoutsFiltered.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.totalCoutsFiltered.BackColorInternal = System.Drawing.Color.Transparent
        Me.totalCoutsFiltered.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalCoutsFiltered.Location = New System.Drawing.Point(993, 330)
        Me.totalCoutsFiltered.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.totalCoutsFiltered.Name = "totalCoutsFiltered"
        Me.totalCoutsFiltered.Size = New System.Drawing.Size(109, 30)
        Me.totalCoutsFiltered.TabIndex = 0
        Me.totalCoutsFiltered.Text = "5550,45 $"
        Me.totalCoutsFiltered.WrapText = False
        '
        'totalCouts
        '
        Me.totalCouts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.totalCouts.BackColorInternal = System.Drawing.Color.Transparent
        Me.totalCouts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalCouts.Location = New System.Drawing.Point(993, 330)
        Me.totalCouts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.totalCouts.Name = "totalCouts"
        Me.totalCouts.Size = New System.Drawing.Size(109, 30)
        Me.totalCouts.TabIndex = 0
        Me.totalCouts.Text = "5550,45 $"
        Me.totalCouts.WrapText = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(757, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 21)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Filtre:"
        '
        'OKFeuilleCalculBarre
        '
        Me.OKFeuilleCalculBarre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance171.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance171.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance171.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance171.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.OKFeuilleCalculBarre.Appearance = Appearance171
        Appearance172.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance172.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.OKFeuilleCalculBarre.HotTrackAppearance = Appearance172
        Me.OKFeuilleCalculBarre.Location = New System.Drawing.Point(725, 324)
        Me.OKFeuilleCalculBarre.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.OKFeuilleCalculBarre.Name = "OKFeuilleCalculBarre"
        Me.OKFeuilleCalculBarre.Size = New System.Drawing.Size(371, 25)
        Me.OKFeuilleCalculBarre.TabIndex = 19
        Me.OKFeuilleCalculBarre.Text = "Insérer dans la barre de feuilles de calcul du projet"
        Me.OKFeuilleCalculBarre.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.OKFeuilleCalculBarre.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.OKFeuilleCalculBarre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.OKFeuilleCalculBarre.Visible = False
        Me.OKFeuilleCalculBarre.WrapText = False
        '
        'FcalculBouton
        '
        Me.FcalculBouton.AcceptsFocus = False
        Me.FcalculBouton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance173.Image = 7
        Appearance173.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance173.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.FcalculBouton.Appearance = Appearance173
        Me.FcalculBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance174.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance174.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.FcalculBouton.HotTrackAppearance = Appearance174
        Me.FcalculBouton.ImageList = Me.ImageList1
        Me.FcalculBouton.Location = New System.Drawing.Point(157, 324)
        Me.FcalculBouton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FcalculBouton.Name = "FcalculBouton"
        Me.FcalculBouton.Size = New System.Drawing.Size(27, 25)
        Me.FcalculBouton.TabIndex = 5
        UltraToolTipInfo38.ToolTipText = "Insérer des activités à partir d'une feuille de calcul"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.FcalculBouton, UltraToolTipInfo38)
        Me.FcalculBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.FcalculBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'FlowLayoutPanel
        '
        Me.FlowLayoutPanel.HorizontalGap = 0
        Me.FlowLayoutPanel.Margins.Right = 15
        Me.FlowLayoutPanel.Margins.Top = 3
        Me.FlowLayoutPanel.VerticalGap = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.schemaGrp)
        Me.Panel1.Controls.Add(Me.UnitesCombo)
        Me.Panel1.Controls.Add(Me.detailsActivitesGrp)
        Me.Panel1.Controls.Add(Me.listeActivitesGrp)
        Me.Panel1.Controls.Add(Me.TypeCoutsCombo)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0, 2, 17, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Panel1.Size = New System.Drawing.Size(1343, 802)
        Me.Panel1.TabIndex = 10
        '
        'schemaGrp
        '
        Me.schemaGrp.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.schemaGrp.Expanded = False
        Me.schemaGrp.ExpandedSize = New System.Drawing.Size(1325, CInt((383 * VarGlob.dpiScaleGlob)))
        Me.schemaGrp.Location = New System.Drawing.Point(0, 2)
        Me.schemaGrp.Margin = New System.Windows.Forms.Padding(0)
        Me.schemaGrp.Name = "schemaGrp"
        Me.schemaGrp.Size = New System.Drawing.Size(1325, 23)
        Me.schemaGrp.TabIndex = 9
        Me.schemaGrp.Text = "Références"
        Me.schemaGrp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.schemaGrp.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.schemaGrp.Visible = False
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.ValeurAvecBouton)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.TableauVariables)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.UltraLabel14)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.PhotoBouton1)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.PhotoBouton2)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.PhotoBouton3)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.PhotoCheck1)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.PhotoCheck2)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.PhotoCheck3)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.PhotoPB1)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.PhotoPB2)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.PhotoPB3)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.PhotoPBVide)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.PanelPhotos)
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraExpandableGroupBoxPanel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(1349, 489)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel1.Visible = False
        '
        'TableauVariables
        '
        Me.TableauVariables.CalcManager = Me.UltraCalcManager1
        Me.TableauVariables.DataMember = "Band 0"
        Me.TableauVariables.DataSource = Me.DataVariables
        Appearance175.BackColor = System.Drawing.Color.White
        Appearance175.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TableauVariables.DisplayLayout.Appearance = Appearance175
        Me.TableauVariables.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.Header.VisiblePosition = 0
        UltraGridColumn27.RowLayoutColumnInfo.LabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.None
        UltraGridColumn27.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(0, 1)
        UltraGridColumn27.Width = 250
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance176.BackColor = System.Drawing.SystemColors.Control
        Appearance176.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance176.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        UltraGridColumn28.CellButtonAppearance = Appearance176
        UltraGridColumn28.EditorComponent = Me.ValeurAvecBouton
        UltraGridColumn28.Header.VisiblePosition = 1
        UltraGridColumn28.RowLayoutColumnInfo.LabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.None
        UltraGridColumn28.Width = 44
        UltraGridColumn29.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn29.Header.VisiblePosition = 2
        UltraGridColumn29.Hidden = True
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn27, UltraGridColumn28, UltraGridColumn29})
        Me.TableauVariables.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.TableauVariables.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauVariables.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance177.BackColor = System.Drawing.Color.White
        Me.TableauVariables.DisplayLayout.EmptyRowSettings.CellAppearance = Appearance177
        Appearance178.BackColor = System.Drawing.Color.White
        Me.TableauVariables.DisplayLayout.EmptyRowSettings.RowAppearance = Appearance178
        Appearance179.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance179.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance179.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance179.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauVariables.DisplayLayout.GroupByBox.Appearance = Appearance179
        Appearance180.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauVariables.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance180
        Me.TableauVariables.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance181.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance181.BackColor2 = System.Drawing.SystemColors.Control
        Appearance181.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance181.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauVariables.DisplayLayout.GroupByBox.PromptAppearance = Appearance181
        Me.TableauVariables.DisplayLayout.GroupByBox.ShowBandLabels = Infragistics.Win.UltraWinGrid.ShowBandLabels.IntermediateBandsOnly
        Me.TableauVariables.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauVariables.DisplayLayout.MaxRowScrollRegions = 1
        Appearance182.BackColor = System.Drawing.Color.White
        Me.TableauVariables.DisplayLayout.Override.AddRowAppearance = Appearance182
        Appearance183.BackColor = System.Drawing.Color.White
        Me.TableauVariables.DisplayLayout.Override.AddRowCellAppearance = Appearance183
        Me.TableauVariables.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.TableauVariables.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.TableauVariables.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauVariables.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauVariables.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauVariables.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.TableauVariables.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance184.BackColor = System.Drawing.Color.Transparent
        Me.TableauVariables.DisplayLayout.Override.CardAreaAppearance = Appearance184
        Appearance185.BackColor = System.Drawing.SystemColors.Control
        Appearance185.ForeColor = System.Drawing.Color.Black
        Me.TableauVariables.DisplayLayout.Override.CardCaptionAppearance = Appearance185
        Appearance186.BackColor = System.Drawing.Color.White
        Appearance186.BorderColor = System.Drawing.Color.Silver
        Appearance186.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.TableauVariables.DisplayLayout.Override.CellAppearance = Appearance186
        Me.TableauVariables.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TableauVariables.DisplayLayout.Override.CellPadding = 3
        Appearance187.BackColor = System.Drawing.SystemColors.Control
        Appearance187.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance187.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance187.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance187.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauVariables.DisplayLayout.Override.GroupByRowAppearance = Appearance187
        Appearance188.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance188.BackColor2 = System.Drawing.SystemColors.ControlLight
        Appearance188.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance188.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance188.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Appearance188.TextHAlignAsString = "Left"
        Me.TableauVariables.DisplayLayout.Override.HeaderAppearance = Appearance188
        Me.TableauVariables.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance189.BorderColor = System.Drawing.Color.LightGray
        Appearance189.TextVAlignAsString = "Middle"
        Me.TableauVariables.DisplayLayout.Override.RowAppearance = Appearance189
        Me.TableauVariables.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.DisableFilteredOutRows
        Appearance190.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance190.BackColor2 = System.Drawing.SystemColors.ControlLight
        Appearance190.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.TableauVariables.DisplayLayout.Override.RowSelectorAppearance = Appearance190
        Me.TableauVariables.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauVariables.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance191.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauVariables.DisplayLayout.Override.SelectedCellAppearance = Appearance191
        Appearance192.BorderColor = System.Drawing.Color.Black
        Appearance192.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauVariables.DisplayLayout.Override.SelectedRowAppearance = Appearance192
        Me.TableauVariables.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.TableauVariables.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauVariables.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
        Appearance193.BackColor = System.Drawing.Color.White
        Me.TableauVariables.DisplayLayout.Override.TemplateAddRowAppearance = Appearance193
        Appearance194.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauVariables.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance194
        Me.TableauVariables.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauVariables.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance195.BackColor = System.Drawing.SystemColors.Control
        Appearance195.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance195.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ScrollBarLook1.Appearance = Appearance195
        Appearance196.BackColor = System.Drawing.SystemColors.Control
        Appearance196.BackColor2 = System.Drawing.Color.White
        ScrollBarLook1.TrackAppearance = Appearance196
        Me.TableauVariables.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.TableauVariables.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.TableauVariables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauVariables.Location = New System.Drawing.Point(7, 31)
        Me.TableauVariables.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableauVariables.Name = "TableauVariables"
        Me.TableauVariables.Size = New System.Drawing.Size(467, 441)
        Me.TableauVariables.TabIndex = 19
        Me.TableauVariables.Text = "Coûts engendrés par l'activité"
        Me.TableauVariables.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnUpdate
        Me.TableauVariables.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauVariables.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        DataColumn3.DefaultValue = ""
        DataColumn4.DefaultValue = "0"
        DataColumn5.DefaultValue = "0"
        Me.DataVariables.Band.Columns.AddRange(New Object() {DataColumn3, DataColumn4, DataColumn5})
        '
        'UltraLabel14
        '
        Me.UltraLabel14.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel14.Location = New System.Drawing.Point(8, 7)
        Me.UltraLabel14.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(389, 30)
        Me.UltraLabel14.TabIndex = 20
        Me.UltraLabel14.Text = "Valeurs utilisées pour les calculs"
        '
        'PhotoBouton1
        '
        Me.PhotoBouton1.AcceptsFocus = False
        Appearance197.Image = 5
        Me.PhotoBouton1.Appearance = Appearance197
        Me.PhotoBouton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance198.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance198.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.PhotoBouton1.HotTrackAppearance = Appearance198
        Me.PhotoBouton1.ImageList = Me.ImageList2
        Me.PhotoBouton1.Location = New System.Drawing.Point(1291, 10)
        Me.PhotoBouton1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PhotoBouton1.Name = "PhotoBouton1"
        Me.PhotoBouton1.Size = New System.Drawing.Size(27, 26)
        Me.PhotoBouton1.TabIndex = 16
        UltraToolTipInfo39.ToolTipText = "Schéma (couche1)"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.PhotoBouton1, UltraToolTipInfo39)
        Me.PhotoBouton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.PhotoBouton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "")
        Me.ImageList2.Images.SetKeyName(2, "")
        Me.ImageList2.Images.SetKeyName(3, "")
        Me.ImageList2.Images.SetKeyName(4, "")
        Me.ImageList2.Images.SetKeyName(5, "")
        Me.ImageList2.Images.SetKeyName(6, "")
        '
        'PhotoBouton2
        '
        Me.PhotoBouton2.AcceptsFocus = False
        Appearance199.Image = 5
        Me.PhotoBouton2.Appearance = Appearance199
        Me.PhotoBouton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance200.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance200.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.PhotoBouton2.HotTrackAppearance = Appearance200
        Me.PhotoBouton2.ImageList = Me.ImageList2
        Me.PhotoBouton2.Location = New System.Drawing.Point(1291, 41)
        Me.PhotoBouton2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PhotoBouton2.Name = "PhotoBouton2"
        Me.PhotoBouton2.Size = New System.Drawing.Size(27, 26)
        Me.PhotoBouton2.TabIndex = 16
    End Sub
End Class
