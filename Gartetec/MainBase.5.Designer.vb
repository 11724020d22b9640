Partial Class MainBase
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim TableauVerification_DisplayLayout_Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim ColonneNode As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Node")
        Dim ColonneNomPiece As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomPiece")
        Dim ColonneIndexActivite As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IndexActivite")
        Dim ColonneDescriptionActivite As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DescriptionActivite")
        Dim ColonneNoLigne As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoLigne")
        Dim ColonneErreur As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Erreur")
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn52 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Node")
        Dim UltraDataColumn53 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomPiece")
        Dim UltraDataColumn54 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("IndexActivite")
        Dim UltraDataColumn55 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DescriptionActivite")
        Dim UltraDataColumn56 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoLigne")
        Dim UltraDataColumn57 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Erreur")
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn22 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ToolTipInfo_Supprimer As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Supprimer", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ToolTipInfo_AjoutDiv As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Ajouter des divisions", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim GridBagConstraint2 As Infragistics.Win.Layout.GridBagConstraint = New Infragistics.Win.Layout.GridBagConstraint()
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'Node
        '
        ColonneNode.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        ColonneNode.Header.VisiblePosition = 0
        ColonneNode.Hidden = True
        '
        'NomPiece
        '
        ColonneNomPiece.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        ColonneNomPiece.Header.Caption = "Division"
        ColonneNomPiece.Header.VisiblePosition = 2
        ColonneNomPiece.Width = 147
        '
        'IndexActivite
        '
        ColonneIndexActivite.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        ColonneIndexActivite.Header.VisiblePosition = 4
        ColonneIndexActivite.Hidden = True
        '
        'DescriptionActivite
        '
        ColonneDescriptionActivite.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        ColonneDescriptionActivite.Header.Caption = "Activité"
        ColonneDescriptionActivite.Header.VisiblePosition = 3
        ColonneDescriptionActivite.Width = 57
        '
        'NoLigne
        '
        ColonneNoLigne.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        ColonneNoLigne.Header.VisiblePosition = 5
        ColonneNoLigne.Hidden = True
        '
        'Erreur
        '
        ColonneErreur.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Appearance45.ForeColor = System.Drawing.Color.Red
        ColonneErreur.CellAppearance = Appearance45
        ColonneErreur.Header.Caption = "Description de l'erreur"
        ColonneErreur.Header.VisiblePosition = 1
        ColonneErreur.Width = 310
        '
        'TableauVerification
        '
        TableauVerification_DisplayLayout_Band0.Columns.AddRange(New Object() {ColonneNode, ColonneNomPiece, ColonneIndexActivite, ColonneDescriptionActivite, ColonneNoLigne, ColonneErreur})
        Me.TableauVerification.DisplayLayout.BandsSerializer.Add(TableauVerification_DisplayLayout_Band0)
        Me.TableauVerification.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauVerification.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance51.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance51.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance51.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauVerification.DisplayLayout.GroupByBox.Appearance = Appearance51
        Appearance41.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauVerification.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance41
        Me.TableauVerification.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance42.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance42.BackColor2 = System.Drawing.SystemColors.Control
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance42.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauVerification.DisplayLayout.GroupByBox.PromptAppearance = Appearance42
        Me.TableauVerification.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauVerification.DisplayLayout.MaxRowScrollRegions = 1
        Appearance43.BackColor = System.Drawing.SystemColors.Highlight
        Appearance43.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TableauVerification.DisplayLayout.Override.ActiveCellAppearance = Appearance43
        Me.TableauVerification.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.TableauVerification.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.TableauVerification.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.TableauVerification.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.TableauVerification.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauVerification.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauVerification.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauVerification.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance47.BackColor = System.Drawing.Color.Transparent
        Me.TableauVerification.DisplayLayout.Override.CardAreaAppearance = Appearance47
        Appearance31.BorderColor = System.Drawing.Color.Silver
        Appearance31.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.TableauVerification.DisplayLayout.Override.CellAppearance = Appearance31
        Me.TableauVerification.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.TableauVerification.DisplayLayout.Override.CellPadding = 3
        Me.TableauVerification.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Me.TableauVerification.DisplayLayout.Override.ColumnSizingArea = Infragistics.Win.UltraWinGrid.ColumnSizingArea.HeadersOnly
        Appearance50.BackColor = System.Drawing.SystemColors.Control
        Appearance50.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance50.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauVerification.DisplayLayout.Override.GroupByRowAppearance = Appearance50
        Appearance29.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance29.TextHAlignAsString = "Left"
        Me.TableauVerification.DisplayLayout.Override.HeaderAppearance = Appearance29
        Me.TableauVerification.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance36.BorderColor = System.Drawing.Color.LightGray
        Appearance36.TextVAlignAsString = "Middle"
        Me.TableauVerification.DisplayLayout.Override.RowAppearance = Appearance36
        Me.TableauVerification.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.None
        Me.TableauVerification.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauVerification.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance37.BackColor = System.Drawing.SystemColors.Highlight
        Appearance37.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauVerification.DisplayLayout.Override.SelectedRowAppearance = Appearance37
        Me.TableauVerification.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.TableauVerification.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauVerification.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauVerification.DisplayLayout.Override.TemplateAddRowAppearance = Appearance30
        Me.TableauVerification.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauVerification.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance7.BackColor = System.Drawing.SystemColors.Control
        Appearance7.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ScrollBarLook2.Appearance = Appearance7
        Appearance5.BackColor = System.Drawing.SystemColors.Control
        Appearance5.BackColor2 = System.Drawing.Color.White
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        ScrollBarLook2.TrackAppearance = Appearance5
        Me.TableauVerification.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.TableauVerification.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.TableauVerification.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TableauVerification.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TableauVerification.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.TableauVerification.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.TableauVerification.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauVerification.Location = New System.Drawing.Point(8, 32)
        Me.TableauVerification.Name = "TableauVerification"
        Me.TableauVerification.Size = New System.Drawing.Size(773, 168)
        Me.TableauVerification.TabIndex = 1
        Me.TableauVerification.Text = "UltraGrid2"
        Me.TableauVerification.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauVerification.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'VerificationErreurs
        '
        UltraDataColumn52.DataType = GetType(Object)
        UltraDataColumn54.DataType = GetType(Integer)
        Me.VerificationErreurs.Band.Columns.AddRange(New Object() {UltraDataColumn52, UltraDataColumn53, UltraDataColumn54, UltraDataColumn55, UltraDataColumn56, UltraDataColumn57})
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.UltraGroupBox2)
        Me.UltraGroupBox1.Controls.Add(Me.BoutonSuivant)
        Me.UltraGroupBox1.Controls.Add(Me.UltraGroupBox3)
        Me.UltraGroupBox1.Controls.Add(Me.BoutonRemplacer)
        Me.UltraGroupBox1.Controls.Add(Me.BoutonRemplacerTout)
        Me.UltraGroupBox1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOnBorder
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 20)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(784, 142)
        Me.UltraGroupBox1.TabIndex = 0
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraGroupBox2.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance34.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox2.ContentAreaAppearance = Appearance34
        Me.UltraGroupBox2.Controls.Add(Me.ChampRechercheCombo)
        Me.UltraGroupBox2.Controls.Add(Me.ValeurRecherchee)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel9)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel12)
        Appearance35.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox2.HeaderAppearance = Appearance35
        Me.UltraGroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(327, 87)
        Me.UltraGroupBox2.TabIndex = 0
        Me.UltraGroupBox2.Text = "Rechercher"
        '
        'ChampRechercheCombo
        '
        Appearance39.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.ChampRechercheCombo.Appearance = Appearance39
        Appearance40.BackColor = System.Drawing.SystemColors.Control
        Appearance40.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance40.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.ChampRechercheCombo.ButtonAppearance = Appearance40
        Me.ChampRechercheCombo.DataMember = "Band 0"
        Me.ChampRechercheCombo.DataSource = Me.ChampRecherche
        Appearance38.BorderColor = System.Drawing.Color.LightGray
        Me.ChampRechercheCombo.DisplayLayout.Appearance = Appearance38
        Me.ChampRechercheCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand6.ColHeadersVisible = False
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn13.Header.VisiblePosition = 0
        UltraGridColumn13.Width = 195
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn13})
        UltraGridBand6.GroupHeadersVisible = False
        Me.ChampRechercheCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.ChampRechercheCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.ChampRechercheCombo.DisplayLayout.GroupByBox.Appearance = Appearance12
        Appearance13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ChampRechercheCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance13
        Me.ChampRechercheCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance14.BackColor2 = System.Drawing.SystemColors.Control
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ChampRechercheCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance14
        Me.ChampRechercheCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.ChampRechercheCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Appearance15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChampRechercheCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance15
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Appearance16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ChampRechercheCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance16
        Me.ChampRechercheCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.ChampRechercheCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Me.ChampRechercheCombo.DisplayLayout.Override.CardAreaAppearance = Appearance17
        Me.ChampRechercheCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.ChampRechercheCombo.DisplayLayout.Override.CellPadding = 0
        Appearance18.BackColor = System.Drawing.SystemColors.Control
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance18.BorderColor = System.Drawing.SystemColors.Window
        Me.ChampRechercheCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.SystemColors.Highlight
        Appearance19.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.ChampRechercheCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance19
        Me.ChampRechercheCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance20.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ChampRechercheCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance20
        Me.ChampRechercheCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.ChampRechercheCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ChampRechercheCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ChampRechercheCombo.DisplayMember = "Column 0"
        Me.ChampRechercheCombo.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ChampRechercheCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChampRechercheCombo.Location = New System.Drawing.Point(112, 24)
        Me.ChampRechercheCombo.MaxDropDownItems = 55
        Me.ChampRechercheCombo.Name = "ChampRechercheCombo"
        Me.ChampRechercheCombo.Size = New System.Drawing.Size(197, 20)
        Me.ChampRechercheCombo.TabIndex = 0
        Me.ChampRechercheCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.ChampRechercheCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ChampRechercheCombo.ValueMember = "Column 0"
        '
        'ChampRecherche
        '
        Me.ChampRecherche.Band.Columns.AddRange(New Object() {UltraDataColumn22})
        Me.ChampRecherche.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Description d'une activité"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Nom d'item"})})
        '
        'ValeurRecherchee
        '
        Me.ValeurRecherchee.Location = New System.Drawing.Point(112, 56)
        Me.ValeurRecherchee.Name = "ValeurRecherchee"
        Me.ValeurRecherchee.Size = New System.Drawing.Size(197, 21)
        Me.ValeurRecherchee.TabIndex = 1
        '
        'UltraLabel9
        '
        Me.UltraLabel9.Location = New System.Drawing.Point(8, 56)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(96, 23)
        Me.UltraLabel9.TabIndex = 0
        Me.UltraLabel9.Text = "Valeur du champ:"
        '
        'UltraLabel12
        '
        Me.UltraLabel12.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(104, 23)
        Me.UltraLabel12.TabIndex = 0
        Me.UltraLabel12.Text = "Champ recherché:"
        '
        'BoutonSuivant
        '
        Me.BoutonSuivant.AcceptsFocus = False
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.BoutonSuivant.Appearance = Appearance1
        Me.BoutonSuivant.Enabled = False
        Appearance2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.BoutonSuivant.HotTrackAppearance = Appearance2
        Me.BoutonSuivant.Location = New System.Drawing.Point(682, 20)
        Me.BoutonSuivant.Name = "BoutonSuivant"
        Me.BoutonSuivant.Size = New System.Drawing.Size(96, 24)
        Me.BoutonSuivant.TabIndex = 2
        Me.BoutonSuivant.Text = "Suivant"
        Me.BoutonSuivant.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoutonSuivant.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoutonSuivant.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.BoutonSuivant.WrapText = False
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraGroupBox3.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance3.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox3.ContentAreaAppearance = Appearance3
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel10)
        Me.UltraGroupBox3.Controls.Add(Me.ValeurRemplacement)
        Appearance4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox3.HeaderAppearance = Appearance4
        Me.UltraGroupBox3.Location = New System.Drawing.Point(341, 8)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(335, 87)
        Me.UltraGroupBox3.TabIndex = 1
        Me.UltraGroupBox3.Text = "Remplacer"
        '
        'UltraLabel10
        '
        Me.UltraLabel10.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(96, 23)
        Me.UltraLabel10.TabIndex = 0
        Me.UltraLabel10.Text = "Nouvelle valeur:"
        '
        'ValeurRemplacement
        '
        Me.ValeurRemplacement.Location = New System.Drawing.Point(112, 24)
        Me.ValeurRemplacement.Name = "ValeurRemplacement"
        Me.ValeurRemplacement.Size = New System.Drawing.Size(204, 21)
        Me.ValeurRemplacement.TabIndex = 0
        '
        'BoutonRemplacer
        '
        Me.BoutonRemplacer.AcceptsFocus = False
        Appearance101.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance101.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance101.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance101.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.BoutonRemplacer.Appearance = Appearance101
        Me.BoutonRemplacer.Enabled = False
        Appearance102.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance102.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.BoutonRemplacer.HotTrackAppearance = Appearance102
        Me.BoutonRemplacer.Location = New System.Drawing.Point(682, 44)
        Me.BoutonRemplacer.Name = "BoutonRemplacer"
        Me.BoutonRemplacer.Size = New System.Drawing.Size(96, 24)
        Me.BoutonRemplacer.TabIndex = 3
        Me.BoutonRemplacer.Text = "Remplacer"
        Me.BoutonRemplacer.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoutonRemplacer.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoutonRemplacer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.BoutonRemplacer.WrapText = False
        '
        'BoutonRemplacerTout
        '
        Me.BoutonRemplacerTout.AcceptsFocus = False
        Appearance52.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance52.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance52.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.BoutonRemplacerTout.Appearance = Appearance52
        Me.BoutonRemplacerTout.Enabled = False
        Appearance53.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance53.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.BoutonRemplacerTout.HotTrackAppearance = Appearance53
        Me.BoutonRemplacerTout.Location = New System.Drawing.Point(682, 68)
        Me.BoutonRemplacerTout.Name = "BoutonRemplacerTout"
        Me.BoutonRemplacerTout.Size = New System.Drawing.Size(96, 24)
        Me.BoutonRemplacerTout.TabIndex = 4
        Me.BoutonRemplacerTout.Text = "Remplacer tout"
        Me.BoutonRemplacerTout.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoutonRemplacerTout.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoutonRemplacerTout.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.BoutonRemplacerTout.WrapText = False
        '
        'PanelPortesFenetres
        '
        Me.PanelPortesFenetres.Controls.Add(Me.SupprimerPorte)
        Me.PanelPortesFenetres.Controls.Add(Me.AjoutPorteBarreBouton)
        Me.PanelPortesFenetres.Controls.Add(Me.BarreCalcul)
        Me.PanelPortesFenetres.Controls.Add(Me.ModeSuppressionPorte)
        Me.PanelPortesFenetres.Location = New System.Drawing.Point(0, 20)
        Me.PanelPortesFenetres.Name = "PanelPortesFenetres"
        Me.PanelPortesFenetres.Size = New System.Drawing.Size(362, 603)
        Me.PanelPortesFenetres.TabIndex = 69
        '
        'SupprimerPorte
        '
        Me.SupprimerPorte.AcceptsFocus = False
        Appearance6.BackColor = System.Drawing.SystemColors.Control
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.Image = 1
        Me.SupprimerPorte.Appearance = Appearance6
        Me.SupprimerPorte.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SupprimerPorte.HotTrackAppearance = Appearance8
        Me.SupprimerPorte.ImageList = Me.Icones
        Me.UltraGridBagLayoutManagerPortesFen.SetIncludeInLayout(Me.SupprimerPorte, False)
        Me.SupprimerPorte.Location = New System.Drawing.Point(24, 0)
        Me.SupprimerPorte.Name = "SupprimerPorte"
        Me.SupprimerPorte.Padding = New System.Drawing.Size(2, 0)
        Me.SupprimerPorte.Size = New System.Drawing.Size(24, 24)
        Me.SupprimerPorte.TabIndex = 70
        ToolTipInfo_Supprimer.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        ToolTipInfo_Supprimer.ToolTipText = "Supprimer"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.SupprimerPorte, ToolTipInfo_Supprimer)
        Me.SupprimerPorte.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprimerPorte.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AjoutPorteBarreBouton
        '
        Me.AjoutPorteBarreBouton.AcceptsFocus = False
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BackColor2 = System.Drawing.SystemColors.Control
        Appearance26.Image = 2
        Me.AjoutPorteBarreBouton.Appearance = Appearance26
        Me.AjoutPorteBarreBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.AjoutPorteBarreBouton.HotTrackAppearance = Appearance27
        Me.AjoutPorteBarreBouton.ImageList = Me.Icones
        Me.UltraGridBagLayoutManagerPortesFen.SetIncludeInLayout(Me.AjoutPorteBarreBouton, False)
        Me.AjoutPorteBarreBouton.Location = New System.Drawing.Point(0, 0)
        Me.AjoutPorteBarreBouton.Name = "AjoutPorteBarreBouton"
        Me.AjoutPorteBarreBouton.Padding = New System.Drawing.Size(1, 0)
        Me.AjoutPorteBarreBouton.Size = New System.Drawing.Size(24, 24)
        Me.AjoutPorteBarreBouton.TabIndex = 69
        ToolTipInfo_AjoutDiv.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        ToolTipInfo_AjoutDiv.ToolTipText = "Ajouter des divisions"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.AjoutPorteBarreBouton, ToolTipInfo_AjoutDiv)
        Me.AjoutPorteBarreBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutPorteBarreBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BarreCalcul
        '
        Me.BarreCalcul.AllowDrop = True
        Me.BarreCalcul.AnimationEnabled = False
        Appearance68.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.BarreCalcul.Appearance = Appearance68
        Me.BarreCalcul.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        GridBagConstraint2.Fill = Infragistics.Win.Layout.FillType.Both
        GridBagConstraint2.Insets.Top = 24
        Me.UltraGridBagLayoutManagerPortesFen.SetGridBagConstraint(Me.BarreCalcul, GridBagConstraint2)
        UltraExplorerBarGroup1.Text = "New Group"
        Me.BarreCalcul.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1})
        Appearance70.BackColor = System.Drawing.SystemColors.Control
        Appearance70.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance70.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance70.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.BarreCalcul.GroupSettings.AppearancesSmall.ActiveHeaderAppearance = Appearance70
        Appearance71.BackColor = System.Drawing.SystemColors.Control
        Appearance71.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance71.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.BarreCalcul.GroupSettings.AppearancesSmall.HeaderAppearance = Appearance71
        Me.BarreCalcul.GroupSettings.HeaderVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.BarreCalcul.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.Office2003
        Me.BarreCalcul.ImageListSmall = Me.IconesActions
        Me.BarreCalcul.ItemSettings.AllowDragCopy = Infragistics.Win.UltraWinExplorerBar.ItemDragStyle.None
        Me.BarreCalcul.ItemSettings.AllowDragMove = Infragistics.Win.UltraWinExplorerBar.ItemDragStyle.All
        Me.BarreCalcul.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Appearance72.Image = 0
        Me.BarreCalcul.ItemSettings.AppearancesSmall.Appearance = Appearance72
        Appearance73.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Appearance73.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance73.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.BarreCalcul.ItemSettings.AppearancesSmall.HotTrackAppearance = Appearance73
        Me.BarreCalcul.ItemSettings.HotTrackBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.BarreCalcul.ItemSettings.HotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.BarreCalcul.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.UnderlineOnHotColors
        Me.BarreCalcul.ItemSettings.UseDefaultImage = Infragistics.Win.DefaultableBoolean.[False]
        Me.BarreCalcul.Location = New System.Drawing.Point(0, 24)
        Me.BarreCalcul.Name = "BarreCalcul"
        Me.UltraGridBagLayoutManagerPortesFen.SetPreferredSize(Me.BarreCalcul, New System.Drawing.Size(1000, 1000))
        Me.BarreCalcul.Size = New System.Drawing.Size(362, 579)
        Me.BarreCalcul.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.Outlook2003
        Me.BarreCalcul.TabIndex = 68
        Me.BarreCalcul.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.OutlookExplorer
        '
        'ModeSuppressionPorte
        '
        Me.ModeSuppressionPorte.BackColor = System.Drawing.Color.Transparent
        Me.ModeSuppressionPorte.ForeColor = System.Drawing.Color.Red
        Me.UltraGridBagLayoutManagerPortesFen.SetIncludeInLayout(Me.ModeSuppressionPorte, False)
        Me.ModeSuppressionPorte.Location = New System.Drawing.Point(48, 8)
        Me.ModeSuppressionPorte.Name = "ModeSuppressionPorte"
        Me.ModeSuppressionPorte.Size = New System.Drawing.Size(124, 23)
        Me.ModeSuppressionPorte.TabIndex = 71
        Me.ModeSuppressionPorte.Text = "Mode suppression actif"
        Me.ModeSuppressionPorte.Visible = False
        '
        'UltraGroupBox4
        '
        Me.UltraGroupBox4.Controls.Add(Me.UltraGroupBox5)
        Me.UltraGroupBox4.Controls.Add(Me.BoutonSuivantQte)
        Me.UltraGroupBox4.Controls.Add(Me.UltraGroupBox6)
        Me.UltraGroupBox4.Controls.Add(Me.BoutonRemplacerQte)
        Me.UltraGroupBox4.Controls.Add(Me.BoutonRemplacerToutQte)
        Me.UltraGroupBox4.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOnBorder
        Me.UltraGroupBox4.Location = New System.Drawing.Point(0, 20)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(784, 229)
        Me.UltraGroupBox4.TabIndex = 0
        Me.UltraGroupBox4.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraGroupBox5
        '
        Me.UltraGroupBox5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraGroupBox5.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance74.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox5.ContentAreaAppearance = Appearance74
        Me.UltraGroupBox5.Controls.Add(Me.QteRecherchee)
        Me.UltraGroupBox5.Controls.Add(Me.UltraLabel11)
        Me.UltraGroupBox5.Controls.Add(Me.UltraLabel13)
        Me.UltraGroupBox5.Controls.Add(Me.DescriptionActivite)
        Me.UltraGroupBox5.Controls.Add(Me.UltraLabel15)
        Me.UltraGroupBox5.Controls.Add(Me.UltraLabel16)
        Me.UltraGroupBox5.Controls.Add(Me.CoutRecherche)
        Me.UltraGroupBox5.Controls.Add(Me.ComboTypeCout)
        Appearance75.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox5.HeaderAppearance = Appearance75
        Me.UltraGroupBox5.Location = New System.Drawing.Point(3, 10)
        Me.UltraGroupBox5.Name = "UltraGroupBox5"
        Me.UltraGroupBox5.Size = New System.Drawing.Size(314, 136)
        Me.UltraGroupBox5.TabIndex = 0
        Me.UltraGroupBox5.Text = "Rechercher"
        '
        'QteRecherchee
        '
        Me.QteRecherchee.Location = New System.Drawing.Point(112, 80)
        Me.QteRecherchee.Name = "QteRecherchee"
        Me.QteRecherchee.Size = New System.Drawing.Size(190, 21)
        Me.QteRecherchee.TabIndex = 2
        '
        'UltraLabel11
        '
        Me.UltraLabel11.Location = New System.Drawing.Point(8, 80)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(96, 23)
        Me.UltraLabel11.TabIndex = 0
        Me.UltraLabel11.Text = "Quantité:"
        '
        'UltraLabel13
        '
        Me.UltraLabel13.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(104, 24)
        Me.UltraLabel13.TabIndex = 0
        Me.UltraLabel13.Text = "Description de l'activité:"
        '
        'DescriptionActivite
        '
        Me.DescriptionActivite.Location = New System.Drawing.Point(112, 32)
        Me.DescriptionActivite.Name = "DescriptionActivite"
        Me.DescriptionActivite.Size = New System.Drawing.Size(190, 21)
        Me.DescriptionActivite.TabIndex = 0
        '
        'UltraLabel15
        '
        Me.UltraLabel15.Location = New System.Drawing.Point(8, 56)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(96, 23)
        Me.UltraLabel15.TabIndex = 0
        Me.UltraLabel15.Text = "Type de coût"
        '
        'UltraLabel16
        '
        Me.UltraLabel16.Location = New System.Drawing.Point(8, 104)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(96, 23)
        Me.UltraLabel16.TabIndex = 0
        Me.UltraLabel16.Text = "Coût unitaire:"
        '
        'CoutRecherche
        '
        Me.CoutRecherche.Location = New System.Drawing.Point(112, 104)
        Me.CoutRecherche.Name = "CoutRecherche"
        Me.CoutRecherche.Size = New System.Drawing.Size(190, 21)
        Me.CoutRecherche.TabIndex = 3
        '
        'ComboTypeCout
        '
        Appearance77.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.ComboTypeCout.Appearance = Appearance77
        Appearance78.BackColor = System.Drawing.SystemColors.Control
        Appearance78.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance78.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.ComboTypeCout.ButtonAppearance = Appearance78
        Me.ComboTypeCout.DataMember = "Band 0"
        Me.ComboTypeCout.DataSource = Me.TypeCouts
        Appearance76.BorderColor = System.Drawing.Color.LightGray
        Me.ComboTypeCout.DisplayLayout.Appearance = Appearance76
        Me.ComboTypeCout.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 188
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1})
        UltraGridBand1.GroupHeadersVisible = False
        Me.ComboTypeCout.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.ComboTypeCout.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance9.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.ComboTypeCout.DisplayLayout.GroupByBox.Appearance = Appearance9
        Appearance10.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ComboTypeCout.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance10
        Me.ComboTypeCout.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance11.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance11.BackColor2 = System.Drawing.SystemColors.Control
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ComboTypeCout.DisplayLayout.GroupByBox.PromptAppearance = Appearance11
        Me.ComboTypeCout.DisplayLayout.MaxColScrollRegions = 1
        Me.ComboTypeCout.DisplayLayout.MaxRowScrollRegions = 1
        Appearance25.BackColor = System.Drawing.SystemColors.Window
        Appearance25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComboTypeCout.DisplayLayout.Override.ActiveCellAppearance = Appearance25
        Appearance54.BackColor = System.Drawing.SystemColors.Window
        Appearance54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboTypeCout.DisplayLayout.Override.ActiveRowAppearance = Appearance54
        Me.ComboTypeCout.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.ComboTypeCout.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance55.BackColor = System.Drawing.SystemColors.Window
        Me.ComboTypeCout.DisplayLayout.Override.CardAreaAppearance = Appearance55
        Me.ComboTypeCout.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.ComboTypeCout.DisplayLayout.Override.CellPadding = 0
        Appearance56.BackColor = System.Drawing.SystemColors.Control
        Appearance56.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance56.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance56.BorderColor = System.Drawing.SystemColors.Window
        Me.ComboTypeCout.DisplayLayout.Override.GroupByRowAppearance = Appearance56
        Appearance57.BackColor = System.Drawing.SystemColors.Highlight
        Appearance57.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.ComboTypeCout.DisplayLayout.Override.HotTrackCellAppearance = Appearance57
    End Sub

End Class
