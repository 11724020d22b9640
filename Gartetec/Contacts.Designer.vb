<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Contacts
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Contacts))
        Dim appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoContact")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomFiche")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomCompagnie")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("PrenomPersonne")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NomPersonne")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Poste")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoRue")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ville")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Province")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Pays")
        Dim UltraDataColumn11 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CodePostal")
        Dim UltraDataColumn12 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TelTravail")
        Dim UltraDataColumn13 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("PosteTravail")
        Dim UltraDataColumn14 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TelTravail2")
        Dim UltraDataColumn15 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("PosteTravail2")
        Dim UltraDataColumn16 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TelMaison")
        Dim UltraDataColumn17 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Cell")
        Dim UltraDataColumn18 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Fax")
        Dim UltraDataColumn19 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Courriel")
        Dim UltraDataColumn20 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Notes")
        Dim UltraDataColumn21 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("www")
        Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoContact")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomFiche", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Descending, False)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomCompagnie")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrenomPersonne")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NomPersonne")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Poste")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoRue")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ville")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Province")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pays")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CodePostal")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TelTravail")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PosteTravail")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TelTravail2")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PosteTravail2")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TelMaison")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cell")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Fax")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Courriel")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Notes")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("www")
        Dim appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim scrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim scrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn22 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Override1 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override
        Dim Override2 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override
        Dim UltraTreeNode1 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode2 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode3 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode4 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode5 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode6 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode7 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim Override3 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override
        Dim appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim scrollBarLook3 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.IconesOutilsBig = New System.Windows.Forms.ImageList(Me.components)
        Me.ImprimerBouton = New Infragistics.Win.Misc.UltraButton
        Me.IconesOutils = New System.Windows.Forms.ImageList(Me.components)
        Me.ListePersonnes = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.TableauPersonnes = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.card = New System.Windows.Forms.ImageList(Me.components)
        Me.Colonne1 = New System.Windows.Forms.RichTextBox
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.TypeAgendaCombo = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.TypeAgenda = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.BoiteRecherche = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.PanelTout = New System.Windows.Forms.Panel
        Me.AjouterAuProjLabel = New System.Windows.Forms.Label
        Me.Arbre = New Infragistics.Win.UltraWinTree.UltraTree
        Me.IconesArbre = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocumentFiche = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocumentEnv = New System.Drawing.Printing.PrintDocument
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.IconesArbrebakk = New System.Windows.Forms.ImageList(Me.components)
        Me.MiniLogo = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ListePersonnes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TableauPersonnes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.TypeAgendaCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeAgenda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoiteRecherche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTout.SuspendLayout()
        CType(Me.Arbre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IconesOutilsBig
        '
        Me.IconesOutilsBig.ImageStream = CType(resources.GetObject("IconesOutilsBig.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconesOutilsBig.TransparentColor = System.Drawing.Color.Transparent
        Me.IconesOutilsBig.Images.SetKeyName(0, "")
        Me.IconesOutilsBig.Images.SetKeyName(1, "")
        Me.IconesOutilsBig.Images.SetKeyName(2, "")
        '
        'ImprimerBouton
        '
        Me.ImprimerBouton.AcceptsFocus = False
        appearance1.BackColor = System.Drawing.Color.Transparent
        appearance1.BackColor2 = System.Drawing.Color.Transparent
        Me.ImprimerBouton.Appearance = appearance1
        Me.ImprimerBouton.BackColorInternal = System.Drawing.Color.Transparent
        Me.ImprimerBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ImprimerBouton.HotTrackAppearance = appearance2
        Me.ImprimerBouton.ImageSize = New System.Drawing.Size(21, 20)
        Me.ImprimerBouton.Location = New System.Drawing.Point(56, 56)
        Me.ImprimerBouton.Name = "ImprimerBouton"
        Me.ImprimerBouton.Size = New System.Drawing.Size(26, 24)
        Me.ImprimerBouton.TabIndex = 15
        Me.ImprimerBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ImprimerBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ImprimerBouton.Visible = False
        '
        'IconesOutils
        '
        Me.IconesOutils.ImageStream = CType(resources.GetObject("IconesOutils.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconesOutils.TransparentColor = System.Drawing.Color.Transparent
        Me.IconesOutils.Images.SetKeyName(0, "")
        Me.IconesOutils.Images.SetKeyName(1, "")
        Me.IconesOutils.Images.SetKeyName(2, "")
        Me.IconesOutils.Images.SetKeyName(3, "")
        Me.IconesOutils.Images.SetKeyName(4, "")
        Me.IconesOutils.Images.SetKeyName(5, "")
        Me.IconesOutils.Images.SetKeyName(6, "")
        Me.IconesOutils.Images.SetKeyName(7, "")
        Me.IconesOutils.Images.SetKeyName(8, "")
        Me.IconesOutils.Images.SetKeyName(9, "")
        Me.IconesOutils.Images.SetKeyName(10, "")
        '
        'ListePersonnes
        '
        Me.ListePersonnes.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn3, UltraDataColumn2, UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7, UltraDataColumn8, UltraDataColumn9, UltraDataColumn10, UltraDataColumn11, UltraDataColumn12, UltraDataColumn13, UltraDataColumn14, UltraDataColumn15, UltraDataColumn16, UltraDataColumn17, UltraDataColumn18, UltraDataColumn19, UltraDataColumn20, UltraDataColumn21})
        '
        'TableauPersonnes
        '
        Me.TableauPersonnes.AllowDrop = True
        Me.TableauPersonnes.DataSource = Me.ListePersonnes
        appearance3.BackColor = System.Drawing.Color.White
        appearance3.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TableauPersonnes.DisplayLayout.Appearance = appearance3
        Me.TableauPersonnes.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.Header.VisiblePosition = 17
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.Header.Caption = "Nom affiché"
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn2.Width = 162
        UltraGridColumn3.Header.Caption = "Compagnie"
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridColumn3.Width = 165
        UltraGridColumn4.Header.Caption = "Prénom"
        UltraGridColumn4.Header.VisiblePosition = 5
        UltraGridColumn5.Header.Caption = "Nom"
        UltraGridColumn5.Header.VisiblePosition = 6
        UltraGridColumn6.Header.VisiblePosition = 16
        UltraGridColumn6.Hidden = True
        UltraGridColumn7.Header.VisiblePosition = 15
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.Caption = "Tel. travail"
        UltraGridColumn12.Header.VisiblePosition = 2
        UltraGridColumn13.Header.VisiblePosition = 19
        UltraGridColumn13.Hidden = True
        UltraGridColumn14.Header.VisiblePosition = 18
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.Header.VisiblePosition = 20
        UltraGridColumn15.Hidden = True
        UltraGridColumn16.Header.Caption = "Tel. maison"
        UltraGridColumn16.Header.VisiblePosition = 3
        UltraGridColumn17.Header.VisiblePosition = 11
        UltraGridColumn17.Hidden = True
        UltraGridColumn18.Header.VisiblePosition = 12
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.Header.VisiblePosition = 4
        UltraGridColumn20.Header.VisiblePosition = 13
        UltraGridColumn20.Hidden = True
        UltraGridColumn21.Header.VisiblePosition = 14
        UltraGridColumn21.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21})
        Me.TableauPersonnes.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.TableauPersonnes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauPersonnes.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauPersonnes.DisplayLayout.GroupByBox.Appearance = appearance4
        appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauPersonnes.DisplayLayout.GroupByBox.BandLabelAppearance = appearance5
        Me.TableauPersonnes.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        appearance6.BackColor = System.Drawing.SystemColors.ControlLightLight
        appearance6.BackColor2 = System.Drawing.SystemColors.Control
        appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        appearance6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauPersonnes.DisplayLayout.GroupByBox.PromptAppearance = appearance6
        Me.TableauPersonnes.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauPersonnes.DisplayLayout.MaxRowScrollRegions = 1
        appearance7.BackColor = System.Drawing.SystemColors.Highlight
        appearance7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TableauPersonnes.DisplayLayout.Override.ActiveCellAppearance = appearance7
        appearance8.BackColor = System.Drawing.SystemColors.Highlight
        appearance8.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauPersonnes.DisplayLayout.Override.ActiveRowAppearance = appearance8
        Me.TableauPersonnes.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.TableauPersonnes.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.WithinBand
        Me.TableauPersonnes.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.[Free]
        Me.TableauPersonnes.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.WithinBand
        Me.TableauPersonnes.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauPersonnes.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauPersonnes.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauPersonnes.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        appearance9.BackColor = System.Drawing.Color.Transparent
        Me.TableauPersonnes.DisplayLayout.Override.CardAreaAppearance = appearance9
        appearance10.BackColor = System.Drawing.Color.Transparent
        appearance10.BorderColor = System.Drawing.Color.Transparent
        appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.TableauPersonnes.DisplayLayout.Override.CellAppearance = appearance10
        Me.TableauPersonnes.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.TableauPersonnes.DisplayLayout.Override.CellPadding = 3
        Me.TableauPersonnes.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Me.TableauPersonnes.DisplayLayout.Override.ColumnSizingArea = Infragistics.Win.UltraWinGrid.ColumnSizingArea.HeadersOnly
        appearance11.BackColor = System.Drawing.SystemColors.Control
        appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauPersonnes.DisplayLayout.Override.GroupByRowAppearance = appearance11
        appearance12.BorderAlpha = Infragistics.Win.Alpha.Transparent
        appearance12.TextHAlignAsString = "Left"
        Me.TableauPersonnes.DisplayLayout.Override.HeaderAppearance = appearance12
        Me.TableauPersonnes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.TableauPersonnes.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        appearance13.BackColor = System.Drawing.Color.Transparent
        appearance13.BorderColor = System.Drawing.Color.LightGray
        appearance13.TextVAlignAsString = "Middle"
        Me.TableauPersonnes.DisplayLayout.Override.RowAppearance = appearance13
        Me.TableauPersonnes.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
        Me.TableauPersonnes.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauPersonnes.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.TableauPersonnes.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.TableauPersonnes.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauPersonnes.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        appearance14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauPersonnes.DisplayLayout.Override.TemplateAddRowAppearance = appearance14
        Me.TableauPersonnes.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauPersonnes.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        appearance15.BackColor = System.Drawing.SystemColors.Control
        appearance15.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        scrollBarLook1.Appearance = appearance15
        appearance16.BackColor = System.Drawing.SystemColors.Control
        appearance16.BackColor2 = System.Drawing.Color.White
        appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        scrollBarLook1.TrackAppearance = appearance16
        Me.TableauPersonnes.DisplayLayout.ScrollBarLook = scrollBarLook1
        Me.TableauPersonnes.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Both
        Me.TableauPersonnes.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TableauPersonnes.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TableauPersonnes.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.TableauPersonnes.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.TableauPersonnes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauPersonnes.ImageList = Me.card
        Me.TableauPersonnes.Location = New System.Drawing.Point(256, 24)
        Me.TableauPersonnes.Name = "TableauPersonnes"
        Me.TableauPersonnes.Size = New System.Drawing.Size(680, 280)
        Me.TableauPersonnes.TabIndex = 10
        Me.TableauPersonnes.Text = "UltraGrid2"
        Me.TableauPersonnes.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauPersonnes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'card
        '
        Me.card.ImageStream = CType(resources.GetObject("card.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.card.TransparentColor = System.Drawing.Color.Transparent
        Me.card.Images.SetKeyName(0, "")
        '
        'Colonne1
        '
        Me.Colonne1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Colonne1.Location = New System.Drawing.Point(16, 16)
        Me.Colonne1.Name = "Colonne1"
        Me.Colonne1.ReadOnly = True
        Me.Colonne1.RightMargin = 640
        Me.Colonne1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.Colonne1.Size = New System.Drawing.Size(664, 360)
        Me.Colonne1.TabIndex = 0
        Me.Colonne1.Text = "you are my sunshineyou are my sunshineyou are my sunshineyou are my sunshineyou a" & _
            "re my sunshineyou are my sunshine"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.BackColorInternal = System.Drawing.Color.White
        Me.UltraGroupBox1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangleRounded
        Me.UltraGroupBox1.Controls.Add(Me.ImprimerBouton)
        Me.UltraGroupBox1.Controls.Add(Me.Colonne1)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(256, 304)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(680, 384)
        Me.UltraGroupBox1.TabIndex = 9
        '
        'TypeAgendaCombo
        '
        appearance17.BackColor = System.Drawing.Color.White
        appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.TypeAgendaCombo.Appearance = appearance17
        Me.TypeAgendaCombo.AutoSize = False
        appearance18.BackColor = System.Drawing.SystemColors.Control
        appearance18.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        appearance18.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.TypeAgendaCombo.ButtonAppearance = appearance18
        Me.TypeAgendaCombo.DataMember = "Band 0"
        Me.TypeAgendaCombo.DataSource = Me.TypeAgenda
        appearance19.BackColor = System.Drawing.Color.White
        appearance19.BorderColor = System.Drawing.Color.LightGray
        appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        appearance19.TextVAlignAsString = "Middle"
        Me.TypeAgendaCombo.DisplayLayout.Appearance = appearance19
        Me.TypeAgendaCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.ColHeadersVisible = False
        UltraGridColumn22.Header.VisiblePosition = 0
        UltraGridColumn22.Width = 254
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn22})
        UltraGridBand2.GroupHeadersVisible = False
        Me.TypeAgendaCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.TypeAgendaCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        appearance20.BackColor = System.Drawing.SystemColors.ActiveBorder
        appearance20.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance20.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeAgendaCombo.DisplayLayout.GroupByBox.Appearance = appearance20
        appearance21.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeAgendaCombo.DisplayLayout.GroupByBox.BandLabelAppearance = appearance21
        Me.TypeAgendaCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        appearance22.BackColor = System.Drawing.SystemColors.ControlLightLight
        appearance22.BackColor2 = System.Drawing.SystemColors.Control
        appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        appearance22.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeAgendaCombo.DisplayLayout.GroupByBox.PromptAppearance = appearance22
        Me.TypeAgendaCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.TypeAgendaCombo.DisplayLayout.MaxRowScrollRegions = 1
        appearance23.BackColor = System.Drawing.SystemColors.Window
        appearance23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TypeAgendaCombo.DisplayLayout.Override.ActiveCellAppearance = appearance23
        appearance24.BackColor = System.Drawing.SystemColors.Window
        appearance24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TypeAgendaCombo.DisplayLayout.Override.ActiveRowAppearance = appearance24
        Me.TypeAgendaCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.TypeAgendaCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        appearance25.BackColor = System.Drawing.SystemColors.Window
        Me.TypeAgendaCombo.DisplayLayout.Override.CardAreaAppearance = appearance25
        Me.TypeAgendaCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TypeAgendaCombo.DisplayLayout.Override.CellPadding = 0
        Me.TypeAgendaCombo.DisplayLayout.Override.DefaultRowHeight = 24
        appearance26.BackColor = System.Drawing.SystemColors.Control
        appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeAgendaCombo.DisplayLayout.Override.GroupByRowAppearance = appearance26
        appearance27.BackColor = System.Drawing.SystemColors.Highlight
        appearance27.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TypeAgendaCombo.DisplayLayout.Override.HotTrackCellAppearance = appearance27
        Me.TypeAgendaCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.TypeAgendaCombo.DisplayLayout.Override.RowSpacingAfter = 0
        Me.TypeAgendaCombo.DisplayLayout.Override.RowSpacingBefore = 0
        appearance28.BackColor = System.Drawing.Color.White
        appearance28.ForeColor = System.Drawing.Color.Black
        Me.TypeAgendaCombo.DisplayLayout.Override.SelectedRowAppearance = appearance28
        appearance29.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TypeAgendaCombo.DisplayLayout.Override.TemplateAddRowAppearance = appearance29
        appearance30.BackColor = System.Drawing.SystemColors.Control
        appearance30.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        scrollBarLook2.Appearance = appearance30
        appearance31.BackColor = System.Drawing.SystemColors.Control
        appearance31.BackColor2 = System.Drawing.Color.White
        appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        scrollBarLook2.TrackAppearance = appearance31
        Me.TypeAgendaCombo.DisplayLayout.ScrollBarLook = scrollBarLook2
        Me.TypeAgendaCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.TypeAgendaCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TypeAgendaCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TypeAgendaCombo.DisplayMember = "Column 0"
        Me.TypeAgendaCombo.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.TypeAgendaCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeAgendaCombo.Location = New System.Drawing.Point(0, 0)
        Me.TypeAgendaCombo.MaxDropDownItems = 55
        Me.TypeAgendaCombo.Name = "TypeAgendaCombo"
        Me.TypeAgendaCombo.Size = New System.Drawing.Size(256, 24)
        Me.TypeAgendaCombo.TabIndex = 15
        Me.TypeAgendaCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TypeAgendaCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TypeAgendaCombo.ValueMember = "Column 0"
        '
        'TypeAgenda
        '
        Me.TypeAgenda.Band.Columns.AddRange(New Object() {UltraDataColumn22})
        Me.TypeAgenda.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Travail"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Personnel"})})
        '
        'BoiteRecherche
        '
        appearance32.BackColor = System.Drawing.Color.White
        appearance32.BorderColor = System.Drawing.SystemColors.ControlDark
        appearance32.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        appearance32.ForeColor = System.Drawing.Color.DarkGray
        Me.BoiteRecherche.Appearance = appearance32
        Me.BoiteRecherche.AutoSize = False
        Me.BoiteRecherche.BackColor = System.Drawing.Color.White
        Me.BoiteRecherche.Location = New System.Drawing.Point(696, 0)
        Me.BoiteRecherche.Name = "BoiteRecherche"
        Me.BoiteRecherche.Size = New System.Drawing.Size(239, 24)
        Me.BoiteRecherche.TabIndex = 20
        Me.BoiteRecherche.Text = "Rechercher un nom"
        Me.BoiteRecherche.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.BoiteRecherche.Visible = False
        Me.BoiteRecherche.WordWrap = False
        '
        'UltraButton1
        '
        appearance33.BackColor = System.Drawing.Color.White
        appearance33.BackColor2 = System.Drawing.Color.White
        appearance33.BorderColor = System.Drawing.Color.Transparent
        appearance33.Image = 10
        Me.UltraButton1.Appearance = appearance33
        Me.UltraButton1.ImageList = Me.IconesOutils
        Me.UltraButton1.Location = New System.Drawing.Point(912, 2)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(23, 20)
        Me.UltraButton1.TabIndex = 21
        Me.UltraButton1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton1.Visible = False
        '
        'PanelTout
        '
        Me.PanelTout.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PanelTout.Controls.Add(Me.UltraButton1)
        Me.PanelTout.Controls.Add(Me.AjouterAuProjLabel)
        Me.PanelTout.Controls.Add(Me.TypeAgendaCombo)
        Me.PanelTout.Controls.Add(Me.BoiteRecherche)
        Me.PanelTout.Controls.Add(Me.Arbre)
        Me.PanelTout.Controls.Add(Me.TableauPersonnes)
        Me.PanelTout.Controls.Add(Me.UltraGroupBox1)
        Me.PanelTout.Location = New System.Drawing.Point(0, 0)
        Me.PanelTout.Name = "PanelTout"
        Me.PanelTout.Size = New System.Drawing.Size(944, 688)
        Me.PanelTout.TabIndex = 22
        '
        'AjouterAuProjLabel
        '
        Me.AjouterAuProjLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AjouterAuProjLabel.ForeColor = System.Drawing.Color.White
        Me.AjouterAuProjLabel.Location = New System.Drawing.Point(304, 4)
        Me.AjouterAuProjLabel.Name = "AjouterAuProjLabel"
        Me.AjouterAuProjLabel.Size = New System.Drawing.Size(272, 16)
        Me.AjouterAuProjLabel.TabIndex = 0
        Me.AjouterAuProjLabel.Text = "Double-cliquez sur un contact, pour l'ajouter au projet"
        Me.AjouterAuProjLabel.Visible = False
        '
        'Arbre
        '
        Me.Arbre.AllowDrop = True
        Me.Arbre.FullRowSelect = True
        Me.Arbre.ImageList = Me.IconesArbre
        Me.Arbre.ImagePadding = 0
        Me.Arbre.LeftImagesSize = New System.Drawing.Size(34, 24)
        Me.Arbre.Location = New System.Drawing.Point(0, 24)
        Me.Arbre.Name = "Arbre"
        Override1.CellClickAction = Infragistics.Win.UltraWinTree.CellClickAction.EditCell
        Override1.ImageSize = New System.Drawing.Size(34, 24)
        Override1.NodeSpacingAfter = 0
        Override1.NodeSpacingBefore = 0
        Override1.Sort = Infragistics.Win.UltraWinTree.SortType.Ascending
        Override2.CellClickAction = Infragistics.Win.UltraWinTree.CellClickAction.EditCell
        Override2.ImageSize = New System.Drawing.Size(24, 17)
        Override2.Sort = Infragistics.Win.UltraWinTree.SortType.Ascending
        Me.Arbre.NodeLevelOverrides.Add(Override1)
        Me.Arbre.NodeLevelOverrides.Add(Override2)
        UltraTreeNode2.Text = "Node0"
        UltraTreeNode3.Text = "Node3"
        UltraTreeNode4.Text = "Node4"
        UltraTreeNode1.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode2, UltraTreeNode3, UltraTreeNode4})
        UltraTreeNode1.Text = "Node0"
        UltraTreeNode5.Text = "Node1"
        UltraTreeNode6.Text = "Node2"
        UltraTreeNode7.Text = "Node3"
        Me.Arbre.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode1, UltraTreeNode5, UltraTreeNode6, UltraTreeNode7})
        appearance34.BackColor = System.Drawing.SystemColors.Highlight
        appearance34.ForeColor = System.Drawing.Color.White
        Override3.ActiveNodeAppearance = appearance34
        Override3.LabelEdit = Infragistics.Win.DefaultableBoolean.[False]
        appearance35.BackColor = System.Drawing.SystemColors.Highlight
        appearance35.ForeColor = System.Drawing.SystemColors.HighlightText
        Override3.SelectedNodeAppearance = appearance35
        Override3.SelectionType = Infragistics.Win.UltraWinTree.SelectType.Extended
        Override3.Sort = Infragistics.Win.UltraWinTree.SortType.None
        Me.Arbre.Override = Override3
        Me.Arbre.PathSeparator = " / "
        appearance36.BackColor = System.Drawing.SystemColors.ControlLight
        appearance36.BackColor2 = System.Drawing.Color.White
        appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        appearance36.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        scrollBarLook3.Appearance = appearance36
        appearance37.BackColor = System.Drawing.SystemColors.ControlLightLight
        appearance37.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        scrollBarLook3.TrackAppearance = appearance37
        Me.Arbre.ScrollBarLook = scrollBarLook3
        Me.Arbre.Size = New System.Drawing.Size(256, 664)
        Me.Arbre.TabIndex = 27
        Me.Arbre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'IconesArbre
        '
        Me.IconesArbre.ImageStream = CType(resources.GetObject("IconesArbre.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconesArbre.TransparentColor = System.Drawing.Color.Transparent
        Me.IconesArbre.Images.SetKeyName(0, "")
        Me.IconesArbre.Images.SetKeyName(1, "")
        Me.IconesArbre.Images.SetKeyName(2, "")
        Me.IconesArbre.Images.SetKeyName(3, "")
        Me.IconesArbre.Images.SetKeyName(4, "")
        Me.IconesArbre.Images.SetKeyName(5, "")
        Me.IconesArbre.Images.SetKeyName(6, "")
        Me.IconesArbre.Images.SetKeyName(7, "")
        Me.IconesArbre.Images.SetKeyName(8, "")
        Me.IconesArbre.Images.SetKeyName(9, "")
        Me.IconesArbre.Images.SetKeyName(10, "")
        Me.IconesArbre.Images.SetKeyName(11, "")
        Me.IconesArbre.Images.SetKeyName(12, "")
        Me.IconesArbre.Images.SetKeyName(13, "")
        Me.IconesArbre.Images.SetKeyName(14, "")
        Me.IconesArbre.Images.SetKeyName(15, "")
        Me.IconesArbre.Images.SetKeyName(16, "")
        Me.IconesArbre.Images.SetKeyName(17, "")
        Me.IconesArbre.Images.SetKeyName(18, "")
        Me.IconesArbre.Images.SetKeyName(19, "")
        Me.IconesArbre.Images.SetKeyName(20, "")
        Me.IconesArbre.Images.SetKeyName(21, "")
        Me.IconesArbre.Images.SetKeyName(22, "")
        Me.IconesArbre.Images.SetKeyName(23, "")
        Me.IconesArbre.Images.SetKeyName(24, "")
        Me.IconesArbre.Images.SetKeyName(25, "")
        Me.IconesArbre.Images.SetKeyName(26, "")
        Me.IconesArbre.Images.SetKeyName(27, "")
        Me.IconesArbre.Images.SetKeyName(28, "")
        Me.IconesArbre.Images.SetKeyName(29, "")
        Me.IconesArbre.Images.SetKeyName(30, "")
        Me.IconesArbre.Images.SetKeyName(31, "")
        Me.IconesArbre.Images.SetKeyName(32, "")
        Me.IconesArbre.Images.SetKeyName(33, "")
        Me.IconesArbre.Images.SetKeyName(34, "")
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'IconesArbrebakk
        '
        Me.IconesArbrebakk.ImageStream = CType(resources.GetObject("IconesArbrebakk.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconesArbrebakk.TransparentColor = System.Drawing.Color.Transparent
        Me.IconesArbrebakk.Images.SetKeyName(0, "")
        Me.IconesArbrebakk.Images.SetKeyName(1, "")
        Me.IconesArbrebakk.Images.SetKeyName(2, "")
        Me.IconesArbrebakk.Images.SetKeyName(3, "")
        Me.IconesArbrebakk.Images.SetKeyName(4, "")
        Me.IconesArbrebakk.Images.SetKeyName(5, "")
        Me.IconesArbrebakk.Images.SetKeyName(6, "")
        Me.IconesArbrebakk.Images.SetKeyName(7, "")
        Me.IconesArbrebakk.Images.SetKeyName(8, "")
        Me.IconesArbrebakk.Images.SetKeyName(9, "")
        Me.IconesArbrebakk.Images.SetKeyName(10, "")
        Me.IconesArbrebakk.Images.SetKeyName(11, "")
        Me.IconesArbrebakk.Images.SetKeyName(12, "")
        Me.IconesArbrebakk.Images.SetKeyName(13, "")
        Me.IconesArbrebakk.Images.SetKeyName(14, "")
        Me.IconesArbrebakk.Images.SetKeyName(15, "")
        Me.IconesArbrebakk.Images.SetKeyName(16, "")
        Me.IconesArbrebakk.Images.SetKeyName(17, "")
        Me.IconesArbrebakk.Images.SetKeyName(18, "")
        Me.IconesArbrebakk.Images.SetKeyName(19, "")
        Me.IconesArbrebakk.Images.SetKeyName(20, "")
        Me.IconesArbrebakk.Images.SetKeyName(21, "")
        Me.IconesArbrebakk.Images.SetKeyName(22, "")
        Me.IconesArbrebakk.Images.SetKeyName(23, "")
        Me.IconesArbrebakk.Images.SetKeyName(24, "")
        Me.IconesArbrebakk.Images.SetKeyName(25, "")
        Me.IconesArbrebakk.Images.SetKeyName(26, "")
        Me.IconesArbrebakk.Images.SetKeyName(27, "")
        Me.IconesArbrebakk.Images.SetKeyName(28, "")
        Me.IconesArbrebakk.Images.SetKeyName(29, "")
        Me.IconesArbrebakk.Images.SetKeyName(30, "")
        Me.IconesArbrebakk.Images.SetKeyName(31, "")
        Me.IconesArbrebakk.Images.SetKeyName(32, "")
        Me.IconesArbrebakk.Images.SetKeyName(33, "")
        Me.IconesArbrebakk.Images.SetKeyName(34, "")
        Me.IconesArbrebakk.Images.SetKeyName(35, "")
        Me.IconesArbrebakk.Images.SetKeyName(36, "")
        Me.IconesArbrebakk.Images.SetKeyName(37, "")
        Me.IconesArbrebakk.Images.SetKeyName(38, "")
        Me.IconesArbrebakk.Images.SetKeyName(39, "")
        '
        'MiniLogo
        '
        Me.MiniLogo.ImageStream = CType(resources.GetObject("MiniLogo.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.MiniLogo.TransparentColor = System.Drawing.Color.Transparent
        Me.MiniLogo.Images.SetKeyName(0, "")
        '
        'Contacts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(938, 686)
        Me.Controls.Add(Me.PanelTout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Contacts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Insertion d'un contact dans le projet"
        CType(Me.ListePersonnes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TableauPersonnes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.TypeAgendaCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeAgenda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BoiteRecherche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTout.ResumeLayout(False)
        CType(Me.Arbre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents IconesOutils As ImageList
    Friend WithEvents ListePersonnes As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Colonne1 As System.Windows.Forms.RichTextBox
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents IconesOutilsBig As System.Windows.Forms.ImageList
    Friend WithEvents TypeAgenda As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents TypeAgendaCombo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Arbre As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents card As System.Windows.Forms.ImageList
    Friend WithEvents TableauPersonnes As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents BoiteRecherche As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents AjouterAuProjLabel As System.Windows.Forms.Label
    Friend WithEvents PanelTout As System.Windows.Forms.Panel
    Friend WithEvents ImprimerBouton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocumentFiche As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocumentEnv As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents IconesArbre As System.Windows.Forms.ImageList
    Friend WithEvents IconesArbrebakk As System.Windows.Forms.ImageList
    Friend WithEvents MiniLogo As System.Windows.Forms.ImageList
End Class
