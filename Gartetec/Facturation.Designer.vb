<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Facturation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents DataCouts As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents TableauCouts As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents SupprCout As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraCalcManager1 As Infragistics.Win.UltraWinCalcManager.UltraCalcManager
    Friend WithEvents AjoutActiviteVierge As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents TableauFactures As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DataFactures As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents NoRueClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents VilleClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PaysClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ProvinceClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NomFicheClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CodePostalClient As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents SupprFacture As Infragistics.Win.Misc.UltraButton
    Friend WithEvents DetailsGrp As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents NoFactureText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BasPageText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ApercuFacture As Infragistics.Win.Misc.UltraButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Facturation))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("No. Facture", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Compagnie")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Date modif.")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Montant")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoRue")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ville")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Province")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pays")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CodePostal")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BasPage")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TableauCouts")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("No. Facture")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Compagnie")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Date modif.")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Montant")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoRue")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ville")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Province")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Pays")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CodePostal")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("BasPage")
        Dim UltraDataColumn11 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("TableauCouts")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoLigne")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Heures")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Taux")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Total")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SummarySettings1 As Infragistics.Win.UltraWinGrid.SummarySettings = New Infragistics.Win.UltraWinGrid.SummarySettings("", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Nothing, "Total", 4, True, "Band 0", 0, Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, "Total", 4, True)
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn12 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoLigne")
        Dim UltraDataColumn13 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Description")
        Dim UltraDataColumn14 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Heures")
        Dim UltraDataColumn15 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Taux")
        Dim UltraDataColumn16 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Total")
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.AjoutActiviteVierge = New Infragistics.Win.Misc.UltraButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TableauFactures = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraCalcManager1 = New Infragistics.Win.UltraWinCalcManager.UltraCalcManager(Me.components)
        Me.DataFactures = New Infragistics.Win.UltraWinDataSource.UltraDataSource
        Me.SupprFacture = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.NoRueClient = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.VilleClient = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.CodePostalClient = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.PaysClient = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.ProvinceClient = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.NomFicheClient = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.NoFactureText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.BasPageText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ApercuFacture = New Infragistics.Win.Misc.UltraButton
        Me.DetailsGrp = New Infragistics.Win.Misc.UltraGroupBox
        Me.TableauCouts = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.DataCouts = New Infragistics.Win.UltraWinDataSource.UltraDataSource
        Me.SupprCout = New Infragistics.Win.Misc.UltraButton
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.TableauFactures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCalcManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataFactures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.NoRueClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VilleClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodePostalClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PaysClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProvinceClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NomFicheClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.NoFactureText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BasPageText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailsGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailsGrp.SuspendLayout()
        CType(Me.TableauCouts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataCouts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.AjoutActiviteVierge)
        Me.UltraGroupBox1.Controls.Add(Me.TableauFactures)
        Me.UltraGroupBox1.Controls.Add(Me.SupprFacture)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 440)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(800, 192)
        Me.UltraGroupBox1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox1.TabIndex = 14
        Me.UltraGroupBox1.Text = "Factures émises"
        Me.UltraGroupBox1.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'AjoutActiviteVierge
        '
        Me.AjoutActiviteVierge.AcceptsFocus = False
        Me.AjoutActiviteVierge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = 0
        Me.AjoutActiviteVierge.Appearance = Appearance1
        Me.AjoutActiviteVierge.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.AjoutActiviteVierge.HotTrackAppearance = Appearance2
        Me.AjoutActiviteVierge.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutActiviteVierge.ImageList = Me.ImageList1
        Me.AjoutActiviteVierge.Location = New System.Drawing.Point(8, 168)
        Me.AjoutActiviteVierge.Name = "AjoutActiviteVierge"
        Me.AjoutActiviteVierge.Size = New System.Drawing.Size(19, 18)
        Me.AjoutActiviteVierge.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.AjoutActiviteVierge.TabIndex = 23
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TableauFactures
        '
        Me.TableauFactures.AllowDrop = True
        Me.TableauFactures.CalcManager = Me.UltraCalcManager1
        Me.TableauFactures.DataSource = Me.DataFactures
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TableauFactures.DisplayLayout.Appearance = Appearance3
        Me.TableauFactures.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 129
        UltraGridColumn2.Format = ""
        UltraGridColumn2.Header.Fixed = True
        UltraGridColumn2.Header.FixedHeaderIndicator = CType(1, Infragistics.Win.UltraWinGrid.FixedHeaderIndicator)
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.RowLayoutColumnInfo.LabelSpan = 2
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(224, 0)
        UltraGridColumn2.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 29)
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn2.Width = 483
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn3.Width = 76
        UltraGridColumn4.Format = "C2"
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridColumn4.Width = 78
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.Hidden = True
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.Hidden = True
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11})
        Me.TableauFactures.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.TableauFactures.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauFactures.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauFactures.DisplayLayout.GroupByBox.Appearance = Appearance4
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauFactures.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance5
        Me.TableauFactures.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauFactures.DisplayLayout.GroupByBox.PromptAppearance = Appearance6
        Me.TableauFactures.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauFactures.DisplayLayout.MaxRowScrollRegions = 1
        Appearance7.BackColor = System.Drawing.SystemColors.Highlight
        Appearance7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TableauFactures.DisplayLayout.Override.ActiveCellAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.SystemColors.Highlight
        Appearance8.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauFactures.DisplayLayout.Override.ActiveRowAppearance = Appearance8
        Me.TableauFactures.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.TableauFactures.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.TableauFactures.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.TableauFactures.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.TableauFactures.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauFactures.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauFactures.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauFactures.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.TableauFactures.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Appearance10.TextTrimming = CType(3, Infragistics.Win.TextTrimming)
        Me.TableauFactures.DisplayLayout.Override.CellAppearance = Appearance10
        Me.TableauFactures.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.TableauFactures.DisplayLayout.Override.CellPadding = 3
        Me.TableauFactures.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Me.TableauFactures.DisplayLayout.Override.ColumnSizingArea = CType(1, Infragistics.Win.UltraWinGrid.ColumnSizingArea)
        Me.TableauFactures.DisplayLayout.Override.FilterOperatorDefaultValue = CType(1, Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue)
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauFactures.DisplayLayout.Override.GroupByRowAppearance = Appearance11
        Appearance12.BorderAlpha = Infragistics.Win.Alpha.Opaque
        Appearance12.TextHAlign = Infragistics.Win.HAlign.Left
        Me.TableauFactures.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.TableauFactures.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.TableauFactures.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.BorderColor = System.Drawing.Color.LightGray
        Appearance13.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.TableauFactures.DisplayLayout.Override.RowAppearance = Appearance13
        Me.TableauFactures.DisplayLayout.Override.RowSelectorHeaderStyle = CType(1, Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle)
        Me.TableauFactures.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauFactures.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.TableauFactures.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.TableauFactures.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauFactures.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauFactures.DisplayLayout.Override.TemplateAddRowAppearance = Appearance14
        Me.TableauFactures.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauFactures.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance15.BackColor = System.Drawing.SystemColors.Control
        Appearance15.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook1.Appearance = Appearance15
        Appearance16.BackColor = System.Drawing.SystemColors.Control
        Appearance16.BackColor2 = System.Drawing.Color.White
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook1.TrackAppearance = Appearance16
        Me.TableauFactures.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.TableauFactures.DisplayLayout.Scrollbars = CType(2, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.TableauFactures.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.TableauFactures.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TableauFactures.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.TableauFactures.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.TableauFactures.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauFactures.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauFactures.Location = New System.Drawing.Point(4, 24)
        Me.TableauFactures.Name = "TableauFactures"
        Me.TableauFactures.Size = New System.Drawing.Size(791, 144)
        Me.TableauFactures.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauFactures.TabIndex = 2
        Me.TableauFactures.Text = "UltraGrid2"
        '
        'UltraCalcManager1
        '
        Me.UltraCalcManager1.ContainingControl = Me
        '
        'DataFactures
        '
        UltraDataColumn1.DefaultValue = "0"
        UltraDataColumn2.DefaultValue = ""
        UltraDataColumn4.DataType = GetType(Double)
        UltraDataColumn4.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        UltraDataColumn5.DefaultValue = ""
        UltraDataColumn6.DefaultValue = ""
        UltraDataColumn7.DefaultValue = "Québec"
        UltraDataColumn8.DefaultValue = ""
        UltraDataColumn9.DefaultValue = ""
        UltraDataColumn10.DefaultValue = "Payable dans les 30 jours suivant la date d'émission de la facture"
        UltraDataColumn11.DataType = GetType(Object)
        Me.DataFactures.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7, UltraDataColumn8, UltraDataColumn9, UltraDataColumn10, UltraDataColumn11})
        '
        'SupprFacture
        '
        Me.SupprFacture.AcceptsFocus = False
        Me.SupprFacture.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.Image = 3
        Me.SupprFacture.Appearance = Appearance17
        Me.SupprFacture.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SupprFacture.HotTrackAppearance = Appearance18
        Me.SupprFacture.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprFacture.ImageList = Me.ImageList1
        Me.SupprFacture.Location = New System.Drawing.Point(64, 168)
        Me.SupprFacture.Name = "SupprFacture"
        Me.SupprFacture.Size = New System.Drawing.Size(19, 18)
        Me.SupprFacture.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SupprFacture.TabIndex = 22
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox2.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.UltraGroupBox2.Controls.Add(Me.NoRueClient)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox2.Controls.Add(Me.VilleClient)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox2.Controls.Add(Me.CodePostalClient)
        Me.UltraGroupBox2.Controls.Add(Me.PaysClient)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox2.Controls.Add(Me.ProvinceClient)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox2.Controls.Add(Me.UltraButton1)
        Me.UltraGroupBox2.Controls.Add(Me.NomFicheClient)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel6)
        Appearance19.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox2.HeaderAppearance = Appearance19
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 24)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(328, 152)
        Me.UltraGroupBox2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox2.TabIndex = 12
        Me.UltraGroupBox2.Text = "Client"
        '
        'NoRueClient
        '
        Me.NoRueClient.Location = New System.Drawing.Point(88, 48)
        Me.NoRueClient.Name = "NoRueClient"
        Me.NoRueClient.Size = New System.Drawing.Size(224, 21)
        Me.NoRueClient.TabIndex = 1
        '
        'UltraLabel1
        '
        Me.UltraLabel1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 48)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "No. et rue:"
        '
        'VilleClient
        '
        Me.VilleClient.Location = New System.Drawing.Point(88, 72)
        Me.VilleClient.Name = "VilleClient"
        Me.VilleClient.Size = New System.Drawing.Size(224, 21)
        Me.VilleClient.TabIndex = 1
        '
        'UltraLabel2
        '
        Me.UltraLabel2.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 72)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel2.TabIndex = 0
        Me.UltraLabel2.Text = "Ville:"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 120)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel3.TabIndex = 0
        Me.UltraLabel3.Text = "Code postal:"
        '
        'CodePostalClient
        '
        Me.CodePostalClient.Location = New System.Drawing.Point(88, 120)
        Me.CodePostalClient.Name = "CodePostalClient"
        Me.CodePostalClient.Size = New System.Drawing.Size(104, 21)
        Me.CodePostalClient.TabIndex = 1
        '
        'PaysClient
        '
        Me.PaysClient.Location = New System.Drawing.Point(232, 96)
        Me.PaysClient.Name = "PaysClient"
        Me.PaysClient.Size = New System.Drawing.Size(80, 21)
        Me.PaysClient.TabIndex = 1
        '
        'UltraLabel4
        '
        Me.UltraLabel4.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(200, 96)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(40, 23)
        Me.UltraLabel4.TabIndex = 0
        Me.UltraLabel4.Text = "Pays:"
        '
        'ProvinceClient
        '
        Me.ProvinceClient.Location = New System.Drawing.Point(88, 96)
        Me.ProvinceClient.Name = "ProvinceClient"
        Me.ProvinceClient.Size = New System.Drawing.Size(104, 21)
        Me.ProvinceClient.TabIndex = 1
        Me.ProvinceClient.Text = "Québec"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 96)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel5.TabIndex = 0
        Me.UltraLabel5.Text = "Province:"
        '
        'UltraButton1
        '
        Me.UltraButton1.AcceptsFocus = False
        Me.UltraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance20.Image = 0
        Me.UltraButton1.Appearance = Appearance20
        Me.UltraButton1.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.UltraButton1.HotTrackAppearance = Appearance21
        Me.UltraButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.ImageList = Me.ImageList2
        Me.UltraButton1.ImageSize = New System.Drawing.Size(20, 13)
        Me.UltraButton1.Location = New System.Drawing.Point(288, 24)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(24, 18)
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton1.TabIndex = 14
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = New System.Drawing.Size(20, 13)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'NomFicheClient
        '
        Me.NomFicheClient.Location = New System.Drawing.Point(88, 24)
        Me.NomFicheClient.Name = "NomFicheClient"
        Me.NomFicheClient.Size = New System.Drawing.Size(200, 21)
        Me.NomFicheClient.TabIndex = 1
        '
        'UltraLabel6
        '
        Me.UltraLabel6.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel6.TabIndex = 0
        Me.UltraLabel6.Text = "Compagnie:"
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox3.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.UltraGroupBox3.Controls.Add(Me.NoFactureText)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel7)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel8)
        Me.UltraGroupBox3.Controls.Add(Me.BasPageText)
        Me.UltraGroupBox3.Controls.Add(Me.ApercuFacture)
        Appearance22.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox3.HeaderAppearance = Appearance22
        Me.UltraGroupBox3.Location = New System.Drawing.Point(336, 24)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(456, 152)
        Me.UltraGroupBox3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox3.TabIndex = 12
        Me.UltraGroupBox3.Text = "Options"
        '
        'NoFactureText
        '
        Me.NoFactureText.Location = New System.Drawing.Point(104, 24)
        Me.NoFactureText.Name = "NoFactureText"
        Me.NoFactureText.Size = New System.Drawing.Size(88, 21)
        Me.NoFactureText.TabIndex = 1
        '
        'UltraLabel7
        '
        Me.UltraLabel7.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel7.TabIndex = 0
        Me.UltraLabel7.Text = "No. Facture:"
        '
        'UltraLabel8
        '
        Me.UltraLabel8.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel8.Location = New System.Drawing.Point(8, 48)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(88, 23)
        Me.UltraLabel8.TabIndex = 0
        Me.UltraLabel8.Text = "Bas de la page:"
        '
        'BasPageText
        '
        Me.BasPageText.AcceptsReturn = True
        Me.BasPageText.Location = New System.Drawing.Point(104, 48)
        Me.BasPageText.Multiline = True
        Me.BasPageText.Name = "BasPageText"
        Me.BasPageText.Size = New System.Drawing.Size(344, 72)
        Me.BasPageText.TabIndex = 1
        Me.BasPageText.Text = "Payable dans les 30 jours suivant la date d'émission de la facture"
        '
        'ApercuFacture
        '
        Appearance23.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance23.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.ApercuFacture.Appearance = Appearance23
        Me.ApercuFacture.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ApercuFacture.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance24.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.ApercuFacture.HotTrackAppearance = Appearance24
        Me.ApercuFacture.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ApercuFacture.Location = New System.Drawing.Point(104, 128)
        Me.ApercuFacture.Name = "ApercuFacture"
        Me.ApercuFacture.Size = New System.Drawing.Size(344, 21)
        Me.ApercuFacture.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ApercuFacture.TabIndex = 24
        Me.ApercuFacture.Text = "Générer la facture"
        Me.ApercuFacture.WrapText = False
        '
        'DetailsGrp
        '
        Me.DetailsGrp.Controls.Add(Me.TableauCouts)
        Me.DetailsGrp.Controls.Add(Me.SupprCout)
        Me.DetailsGrp.Controls.Add(Me.UltraGroupBox2)
        Me.DetailsGrp.Controls.Add(Me.UltraGroupBox3)
        Me.DetailsGrp.Enabled = False
        Me.DetailsGrp.Location = New System.Drawing.Point(0, 0)
        Me.DetailsGrp.Name = "DetailsGrp"
        Me.DetailsGrp.Size = New System.Drawing.Size(800, 440)
        Me.DetailsGrp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.DetailsGrp.TabIndex = 15
        Me.DetailsGrp.Text = "Détails de la facture"
        Me.DetailsGrp.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'TableauCouts
        '
        Me.TableauCouts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TableauCouts.CalcManager = Me.UltraCalcManager1
        Me.TableauCouts.DataMember = "Band 0"
        Me.TableauCouts.DataSource = Me.DataCouts
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TableauCouts.DisplayLayout.Appearance = Appearance25
        Me.TableauCouts.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn12.Header.VisiblePosition = 4
        UltraGridColumn12.Hidden = True
        UltraGridColumn13.ButtonDisplayStyle = CType(2, Infragistics.Win.UltraWinGrid.ButtonDisplayStyle)
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        UltraGridColumn13.CellButtonAppearance = Appearance26
        UltraGridColumn13.Header.VisiblePosition = 0
        UltraGridColumn13.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(493, 0)
        UltraGridColumn13.Style = CType(6, Infragistics.Win.UltraWinGrid.ColumnStyle)
        Appearance27.BackColor = System.Drawing.Color.Transparent
        Appearance27.BackColor2 = System.Drawing.Color.Transparent
        Appearance27.BorderColor = System.Drawing.Color.Transparent
        Appearance27.Image = resources.GetObject("Appearance27.Image")
        UltraGridColumn14.CellButtonAppearance = Appearance27
        UltraGridColumn14.Format = "N2"
        UltraGridColumn14.Header.VisiblePosition = 1
        UltraGridColumn14.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(84, 0)
        UltraGridColumn14.Style = CType(2, Infragistics.Win.UltraWinGrid.ColumnStyle)
        Appearance28.BackColor = System.Drawing.Color.Transparent
        Appearance28.BackColor2 = System.Drawing.Color.Transparent
        Appearance28.BorderColor = System.Drawing.Color.Transparent
        Appearance28.Image = resources.GetObject("Appearance28.Image")
        UltraGridColumn15.CellButtonAppearance = Appearance28
        UltraGridColumn15.Format = "c"
        UltraGridColumn15.Header.VisiblePosition = 2
        UltraGridColumn15.MaskInput = ""
        UltraGridColumn15.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(93, 0)
        UltraGridColumn15.Style = CType(2, Infragistics.Win.UltraWinGrid.ColumnStyle)
        UltraGridColumn16.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance29.ForeColorDisabled = System.Drawing.Color.Black
        UltraGridColumn16.CellAppearance = Appearance29
        UltraGridColumn16.Format = "c"
        UltraGridColumn16.Formula = "[Heures] *  [Taux]"
        UltraGridColumn16.Header.Caption = "Montant"
        UltraGridColumn16.Header.VisiblePosition = 3
        UltraGridColumn16.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(74, 0)
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16})
        Appearance30.ForeColorDisabled = System.Drawing.Color.White
        UltraGridBand2.Override.SelectedRowAppearance = Appearance30
        Appearance31.TextHAlign = Infragistics.Win.HAlign.Right
        SummarySettings1.Appearance = Appearance31
        SummarySettings1.DisplayFormat = "Total:  {0:C2}"
        SummarySettings1.GroupBySummaryValueAppearance = Appearance32
        UltraGridBand2.Summaries.AddRange(New Infragistics.Win.UltraWinGrid.SummarySettings() {SummarySettings1})
        UltraGridBand2.SummaryFooterCaption = "Totaux"
        UltraGridBand2.UseRowLayout = True
        Me.TableauCouts.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.TableauCouts.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TableauCouts.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance33.BackColor = System.Drawing.Color.White
        Me.TableauCouts.DisplayLayout.EmptyRowSettings.CellAppearance = Appearance33
        Appearance34.BackColor = System.Drawing.Color.White
        Me.TableauCouts.DisplayLayout.EmptyRowSettings.RowAppearance = Appearance34
        Appearance35.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance35.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauCouts.DisplayLayout.GroupByBox.Appearance = Appearance35
        Appearance36.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauCouts.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance36
        Me.TableauCouts.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance37.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance37.BackColor2 = System.Drawing.SystemColors.Control
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance37.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauCouts.DisplayLayout.GroupByBox.PromptAppearance = Appearance37
        Me.TableauCouts.DisplayLayout.GroupByBox.ShowBandLabels = CType(1, Infragistics.Win.UltraWinGrid.ShowBandLabels)
        Me.TableauCouts.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauCouts.DisplayLayout.MaxRowScrollRegions = 1
        Appearance38.BackColor = System.Drawing.Color.White
        Me.TableauCouts.DisplayLayout.Override.AddRowAppearance = Appearance38
        Appearance39.BackColor = System.Drawing.Color.White
        Me.TableauCouts.DisplayLayout.Override.AddRowCellAppearance = Appearance39
        Me.TableauCouts.DisplayLayout.Override.AllowAddNew = CType(6, Infragistics.Win.UltraWinGrid.AllowAddNew)
        Me.TableauCouts.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.TableauCouts.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauCouts.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauCouts.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauCouts.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.TableauCouts.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance40.BackColor = System.Drawing.Color.Transparent
        Me.TableauCouts.DisplayLayout.Override.CardAreaAppearance = Appearance40
        Appearance41.BackColor = System.Drawing.SystemColors.Control
        Appearance41.ForeColor = System.Drawing.Color.Black
        Me.TableauCouts.DisplayLayout.Override.CardCaptionAppearance = Appearance41
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BorderColor = System.Drawing.Color.Silver
        Appearance42.TextTrimming = CType(3, Infragistics.Win.TextTrimming)
        Me.TableauCouts.DisplayLayout.Override.CellAppearance = Appearance42
        Me.TableauCouts.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TableauCouts.DisplayLayout.Override.CellPadding = 3
        Appearance43.BackColor = System.Drawing.SystemColors.Control
        Appearance43.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance43.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauCouts.DisplayLayout.Override.GroupByRowAppearance = Appearance43
        Appearance44.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance44.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Appearance44.TextHAlign = Infragistics.Win.HAlign.Left
        Me.TableauCouts.DisplayLayout.Override.HeaderAppearance = Appearance44
        Me.TableauCouts.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance45.BorderColor = System.Drawing.Color.LightGray
        Appearance45.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.TableauCouts.DisplayLayout.Override.RowAppearance = Appearance45
        Me.TableauCouts.DisplayLayout.Override.RowFilterAction = CType(2, Infragistics.Win.UltraWinGrid.RowFilterAction)
        Me.TableauCouts.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauCouts.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance46.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauCouts.DisplayLayout.Override.SelectedCellAppearance = Appearance46
        Appearance47.BorderColor = System.Drawing.Color.Black
        Appearance47.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauCouts.DisplayLayout.Override.SelectedRowAppearance = Appearance47
        Me.TableauCouts.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.TableauCouts.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauCouts.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.TableauCouts.DisplayLayout.Override.SummaryDisplayArea = CType(8, Infragistics.Win.UltraWinGrid.SummaryDisplayAreas)
        Appearance48.BorderColor = System.Drawing.Color.Transparent
        Me.TableauCouts.DisplayLayout.Override.SummaryFooterAppearance = Appearance48
        Me.TableauCouts.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance49.BackColor = System.Drawing.SystemColors.Desktop
        Appearance49.BackColor2 = System.Drawing.Color.Transparent
        Appearance49.BorderColor = System.Drawing.Color.Transparent
        Me.TableauCouts.DisplayLayout.Override.SummaryValueAppearance = Appearance49
        Appearance50.BackColor = System.Drawing.Color.White
        Me.TableauCouts.DisplayLayout.Override.TemplateAddRowAppearance = Appearance50
        Appearance51.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauCouts.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance51
        Me.TableauCouts.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance52.BackColor = System.Drawing.SystemColors.Control
        Appearance52.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook2.Appearance = Appearance52
        Appearance53.BackColor = System.Drawing.SystemColors.Control
        Appearance53.BackColor2 = System.Drawing.Color.White
        ScrollBarLook2.TrackAppearance = Appearance53
        Me.TableauCouts.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.TableauCouts.DisplayLayout.Scrollbars = CType(2, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.TableauCouts.DisplayLayout.UseFixedHeaders = True
        Me.TableauCouts.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauCouts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauCouts.Location = New System.Drawing.Point(4, 184)
        Me.TableauCouts.Name = "TableauCouts"
        Me.TableauCouts.Size = New System.Drawing.Size(792, 232)
        Me.TableauCouts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauCouts.TabIndex = 23
        Me.TableauCouts.Text = "Coûts engendrés par l'activité"
        Me.TableauCouts.UpdateMode = CType(2, Infragistics.Win.UltraWinGrid.UpdateMode)
        '
        'DataCouts
        '
        UltraDataColumn12.DataType = GetType(Integer)
        UltraDataColumn13.DefaultValue = ""
        UltraDataColumn14.DataType = GetType(Double)
        UltraDataColumn14.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        UltraDataColumn15.DataType = GetType(Double)
        UltraDataColumn15.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        UltraDataColumn16.DataType = GetType(Double)
        UltraDataColumn16.DefaultValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DataCouts.Band.Columns.AddRange(New Object() {UltraDataColumn12, UltraDataColumn13, UltraDataColumn14, UltraDataColumn15, UltraDataColumn16})
        '
        'SupprCout
        '
        Me.SupprCout.AcceptsFocus = False
        Me.SupprCout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance54.Image = 3
        Me.SupprCout.Appearance = Appearance54
        Me.SupprCout.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Appearance55.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.SupprCout.HotTrackAppearance = Appearance55
        Me.SupprCout.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprCout.ImageList = Me.ImageList1
        Me.SupprCout.Location = New System.Drawing.Point(6, 416)
        Me.SupprCout.Name = "SupprCout"
        Me.SupprCout.Size = New System.Drawing.Size(19, 18)
        Me.SupprCout.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SupprCout.TabIndex = 22
        '
        'Facturation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(802, 632)
        Me.Controls.Add(Me.DetailsGrp)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Facturation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Facturation"
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.TableauFactures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCalcManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataFactures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.NoRueClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VilleClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodePostalClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PaysClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProvinceClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NomFicheClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        CType(Me.NoFactureText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BasPageText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailsGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailsGrp.ResumeLayout(False)
        CType(Me.TableauCouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataCouts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
