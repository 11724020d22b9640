Partial Class AjoutItem2
    Inherits System.Windows.Forms.Form

#Region " InitializeComponent "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NoLigne")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Type")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Qté")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Unités")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Coût unitaire")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NumeroSansPrefixe")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Numero")
        Dim UltraDataColumn11 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
        Dim UltraDataColumn12 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
        Dim UltraDataColumn13 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("searchData")
        Dim UltraDataColumn14 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Numero")
        Dim UltraDataColumn15 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
        Dim UltraDataColumn16 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
        Dim UltraDataColumn17 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Icone")
        Dim UltraDataColumn18 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("searchData")
        Dim UltraDataColumn19 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("NumeroSansPrefixe")
        Dim UltraDataColumn20 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Numero")
        Dim UltraDataColumn21 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
        Dim UltraDataColumn22 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DateModif")
        Dim UltraDataColumn23 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Commun")
        Dim UltraDataColumn24 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Image")
        Dim UltraDataColumn25 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Notes")
        Dim UltraDataColumn26 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Ordre")
        Dim UltraDataColumn27 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("FournitQte")
        Dim UltraDataColumn28 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("FournitUnites")
        Dim UltraDataColumn29 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("FournitParUnite")
        Dim UltraDataColumn30 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Code")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AjoutItem2))
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MenuDetails")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Texte seulement")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Image de l'item sélectionné")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Image de tous les items")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Texte seulement")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Image de l'item sélectionné")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Image de tous les items")
        Dim UltraDataColumn31 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim UltraDataColumn32 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Numero")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nom")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ordre", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Icone")
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("searchData")
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NumeroSansPrefixe")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Numero")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nom")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ordre", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("searchData")
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NumeroSansPrefixe")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Numero")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nom")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateModif")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Commun")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Image")
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Notes")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ordre", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FournitQte")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FournitUnites")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FournitParUnite")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Code")
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook3 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand7 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn33 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand8 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoLigne")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qté")
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unités")
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Coût unitaire")
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance136 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance137 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance138 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance139 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance140 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance141 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance142 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance143 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand9 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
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
        Dim Appearance155 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand10 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance156 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance157 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance158 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance159 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance162 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance163 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance164 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance165 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance166 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance169 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance170 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance171 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance172 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance173 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance174 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance175 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance176 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance177 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance178 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance179 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance180 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand11 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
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
        Me.TypeCoutsCombo = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.TypeCouts = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UnitesCombo = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Unites = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.QteCombo = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Qte = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.CoutsItems = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.SousCategData = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.CategoriesData = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.ItemsData = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImagesBarreMin = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.TypeActivites = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UnitesMesure = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.CategoriesList = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.AjoutCategBouton = New Infragistics.Win.Misc.UltraButton
        Me.SupprCategBouton = New Infragistics.Win.Misc.UltraButton
        Me.ModifCategBouton = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.SousCategList = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.AjoutSCatBouton = New Infragistics.Win.Misc.UltraButton
        Me.SupprSCatBouton = New Infragistics.Win.Misc.UltraButton
        Me.ModifSCatBouton = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.WarningDemo = New Infragistics.Win.Misc.UltraLabel
        Me.SearchTextBox = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ItemsList = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraDropDownButton1 = New Infragistics.Win.Misc.UltraDropDownButton
        Me.AjoutItemBouton = New Infragistics.Win.Misc.UltraButton
        Me.SupprItemBouton = New Infragistics.Win.Misc.UltraButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ImagesBouton = New Infragistics.Win.Misc.UltraButton
        Me.EntreeCodeText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.ProprietesGroup = New Infragistics.Win.Misc.UltraGroupBox
        Me.FournitUnites = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.RouleauxPlanchesEtc = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UnitesMat = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.TableauCouts = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.SupprCout = New Infragistics.Win.Misc.UltraButton
        Me.TypeActivitesCombo = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.UnitesMesureCombo = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.CoutHoraire = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TempsNbHeuresParUni = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.ChoisirPorteFen = New Infragistics.Win.Misc.UltraButton
        Me.Accept = New Infragistics.Win.Misc.UltraButton
        Me.NotesText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.nomItemText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.DateModifText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.AjoutBarreItems = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.FournitQte = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.CodeText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.TempsUnites = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Minimize = New Infragistics.Win.Misc.UltraButton
        Me._frmPrin_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmPrin_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmPrin_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        CType(Me.TypeCoutsCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeCouts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitesCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Unites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QteCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoutsItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SousCategData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoriesData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemsData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeActivites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitesMesure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.CategoriesList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.SousCategList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.SearchTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EntreeCodeText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProprietesGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ProprietesGroup.SuspendLayout()
        CType(Me.FournitUnites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RouleauxPlanchesEtc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitesMat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.TableauCouts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeActivitesCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitesMesureCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoutHoraire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempsNbHeuresParUni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotesText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nomItemText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateModifText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FournitQte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempsUnites, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TypeCoutsCombo
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.TypeCoutsCombo.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.SystemColors.Control
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance2.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.TypeCoutsCombo.ButtonAppearance = Appearance2
        Me.TypeCoutsCombo.DataMember = "Band 0"
        Me.TypeCoutsCombo.DataSource = Me.TypeCouts
        Appearance3.BorderColor = System.Drawing.Color.LightGray
        Me.TypeCoutsCombo.DisplayLayout.Appearance = Appearance3
        Me.TypeCoutsCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 93
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1})
        UltraGridBand1.GroupHeadersVisible = False
        Me.TypeCoutsCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.TypeCoutsCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeCoutsCombo.DisplayLayout.GroupByBox.Appearance = Appearance4
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeCoutsCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance5
        Me.TypeCoutsCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeCoutsCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance6
        Me.TypeCoutsCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.TypeCoutsCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Appearance7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TypeCoutsCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Appearance8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TypeCoutsCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance8
        Me.TypeCoutsCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.TypeCoutsCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Me.TypeCoutsCombo.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Me.TypeCoutsCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TypeCoutsCombo.DisplayLayout.Override.CellPadding = 0
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeCoutsCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance11.BackColor = System.Drawing.SystemColors.Highlight
        Appearance11.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TypeCoutsCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance11
        Me.TypeCoutsCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TypeCoutsCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.TypeCoutsCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.TypeCoutsCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TypeCoutsCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TypeCoutsCombo.DisplayMember = "Column 0"
        Me.TypeCoutsCombo.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.TypeCoutsCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeCoutsCombo.Location = New System.Drawing.Point(40, 235)
        Me.TypeCoutsCombo.MaxDropDownItems = 55
        Me.TypeCoutsCombo.Name = "TypeCoutsCombo"
        Me.TypeCoutsCombo.Size = New System.Drawing.Size(95, 20)
        Me.TypeCoutsCombo.TabIndex = 9
        Me.TypeCoutsCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TypeCoutsCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TypeCoutsCombo.ValueMember = "Column 0"
        Me.TypeCoutsCombo.Visible = False
        '
        'TypeCouts
        '
        Me.TypeCouts.Band.Columns.AddRange(New Object() {UltraDataColumn1})
        Me.TypeCouts.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Matériel"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Main d'oeuvre"})})
        '
        'UnitesCombo
        '
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.UnitesCombo.Appearance = Appearance13
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance14.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.UnitesCombo.ButtonAppearance = Appearance14
        Me.UnitesCombo.DataMember = "Band 0"
        Me.UnitesCombo.DataSource = Me.Unites
        Appearance15.BorderColor = System.Drawing.Color.LightGray
        Me.UnitesCombo.DisplayLayout.Appearance = Appearance15
        Me.UnitesCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.ColHeadersVisible = False
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn2.Width = 94
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn2})
        UltraGridBand2.GroupHeadersVisible = False
        Me.UnitesCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.UnitesCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance16.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance16.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.BorderColor = System.Drawing.SystemColors.Window
        Me.UnitesCombo.DisplayLayout.GroupByBox.Appearance = Appearance16
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UnitesCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance17
        Me.UnitesCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance18.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance18.BackColor2 = System.Drawing.SystemColors.Control
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UnitesCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance18
        Me.UnitesCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.UnitesCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance19.BackColor = System.Drawing.SystemColors.Window
        Appearance19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitesCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance19
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Appearance20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitesCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance20
        Me.UnitesCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UnitesCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Me.UnitesCombo.DisplayLayout.Override.CardAreaAppearance = Appearance21
        Me.UnitesCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UnitesCombo.DisplayLayout.Override.CellPadding = 0
        Appearance22.BackColor = System.Drawing.SystemColors.Control
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance22.BorderColor = System.Drawing.SystemColors.Window
        Me.UnitesCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance22
        Appearance23.BackColor = System.Drawing.SystemColors.Highlight
        Appearance23.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UnitesCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance23
        Me.UnitesCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UnitesCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance24
        Me.UnitesCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.UnitesCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UnitesCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UnitesCombo.DisplayMember = "Column 0"
        Me.UnitesCombo.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.UnitesCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitesCombo.Location = New System.Drawing.Point(128, 235)
        Me.UnitesCombo.MaxDropDownItems = 55
        Me.UnitesCombo.Name = "UnitesCombo"
        Me.UnitesCombo.Size = New System.Drawing.Size(96, 20)
        Me.UnitesCombo.TabIndex = 9
        Me.UnitesCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UnitesCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UnitesCombo.ValueMember = "Column 0"
        Me.UnitesCombo.Visible = False
        '
        'Unites
        '
        Me.Unites.Band.Columns.AddRange(New Object() {UltraDataColumn2})
        Me.Unites.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "P.C."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "P.L."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "P. cu."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Unité(s)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Alloc."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Verg. ca."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Verg. cu."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "M. ca."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "M. cu."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Heures"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Po."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Po. C."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Po. cu."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "lbs"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Ton. métr."})})
        '
        'QteCombo
        '
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.QteCombo.Appearance = Appearance25
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance26.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.QteCombo.ButtonAppearance = Appearance26
        Me.QteCombo.DataMember = "Band 0"
        Me.QteCombo.DataSource = Me.Qte
        Appearance27.BorderColor = System.Drawing.Color.LightGray
        Me.QteCombo.DisplayLayout.Appearance = Appearance27
        Me.QteCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand3.ColHeadersVisible = False
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.Header.VisiblePosition = 0
        UltraGridColumn3.Width = 62
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn3})
        UltraGridBand3.GroupHeadersVisible = False
        Me.QteCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.QteCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance28.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance28.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.BorderColor = System.Drawing.SystemColors.Window
        Me.QteCombo.DisplayLayout.GroupByBox.Appearance = Appearance28
        Appearance29.ForeColor = System.Drawing.SystemColors.GrayText
        Me.QteCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance29
        Me.QteCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance30.BackColor2 = System.Drawing.SystemColors.Control
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance30.ForeColor = System.Drawing.SystemColors.GrayText
        Me.QteCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance30
        Me.QteCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.QteCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance31.BackColor = System.Drawing.SystemColors.Window
        Appearance31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.QteCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance31
        Appearance32.BackColor = System.Drawing.SystemColors.Window
        Appearance32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.QteCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance32
        Me.QteCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.QteCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance33.BackColor = System.Drawing.SystemColors.Window
        Me.QteCombo.DisplayLayout.Override.CardAreaAppearance = Appearance33
        Me.QteCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.QteCombo.DisplayLayout.Override.CellPadding = 0
        Appearance34.BackColor = System.Drawing.SystemColors.Control
        Appearance34.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance34.BorderColor = System.Drawing.SystemColors.Window
        Me.QteCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance34
        Appearance35.BackColor = System.Drawing.SystemColors.Highlight
        Appearance35.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.QteCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance35
        Me.QteCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance36.BackColor = System.Drawing.SystemColors.ControlLight
        Me.QteCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance36
        Me.QteCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.QteCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.QteCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.QteCombo.DisplayMember = "Column 0"
        Me.QteCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QteCombo.Location = New System.Drawing.Point(136, 223)
        Me.QteCombo.MaxDropDownItems = 55
        Me.QteCombo.Name = "QteCombo"
        Me.QteCombo.Size = New System.Drawing.Size(64, 20)
        Me.QteCombo.TabIndex = 20
        Me.QteCombo.Text = "Text"
        Me.QteCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.QteCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.QteCombo.ValueMember = "Column 0"
        Me.QteCombo.Visible = False
        '
        'Qte
        '
        Me.Qte.Band.Columns.AddRange(New Object() {UltraDataColumn3})
        Me.Qte.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Graph."})})
        '
        'CoutsItems
        '
        UltraDataColumn4.DataType = GetType(Integer)
        UltraDataColumn5.DefaultValue = "Main d'oeuvre"
        UltraDataColumn6.DefaultValue = "0"
        UltraDataColumn7.DefaultValue = "P.C."
        UltraDataColumn8.DataType = GetType(Double)
        UltraDataColumn8.DefaultValue = 0.0R
        Me.CoutsItems.Band.Columns.AddRange(New Object() {UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7, UltraDataColumn8})
        Me.CoutsItems.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NoLigne", 0, "Type", "Matériel", "Coût unitaire", 20.0R}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NoLigne", 1, "Unités", "Heures", "Coût unitaire", 15.0R})})
        '
        'SousCategData
        '
        UltraDataColumn12.DataType = GetType(Integer)
        Me.SousCategData.Band.Columns.AddRange(New Object() {UltraDataColumn9, UltraDataColumn10, UltraDataColumn11, UltraDataColumn12, UltraDataColumn13})
        Me.SousCategData.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NumeroSansPrefixe", "100", "Numero", "10.100", "Nom", "Sous-catégorieff 1"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NumeroSansPrefixe", "101", "Numero", "10.101", "Nom", "Sous-catégorieff 2"})})
        '
        'CategoriesData
        '
        UltraDataColumn16.DataType = GetType(Integer)
        UltraDataColumn17.DataType = GetType(System.Drawing.Bitmap)
        Me.CategoriesData.Band.Columns.AddRange(New Object() {UltraDataColumn14, UltraDataColumn15, UltraDataColumn16, UltraDataColumn17, UltraDataColumn18})
        Me.CategoriesData.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Numero", "10", "Nom", "Catégorieff 1"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Numero", "11", "Nom", "Catégorieff 2"})})
        '
        'ItemsData
        '
        UltraDataColumn22.DataType = GetType(Date)
        UltraDataColumn23.DataType = GetType(Boolean)
        UltraDataColumn24.DataType = GetType(System.Drawing.Bitmap)
        UltraDataColumn26.DataType = GetType(Integer)
        UltraDataColumn27.DataType = GetType(Double)
        Me.ItemsData.Band.Columns.AddRange(New Object() {UltraDataColumn19, UltraDataColumn20, UltraDataColumn21, UltraDataColumn22, UltraDataColumn23, UltraDataColumn24, UltraDataColumn25, UltraDataColumn26, UltraDataColumn27, UltraDataColumn28, UltraDataColumn29, UltraDataColumn30})
        Me.ItemsData.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"NumeroSansPrefixe", "1", "Numero", "1.1.1", "Nom", "Fourrures 1"" x 3"" x   8' Lg.  en épinette", "DateModif", New Date(2006, 3, 10, 0, 0, 0, 0), "Commun", True})})
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        '
        'ImagesBarreMin
        '
        Me.ImagesBarreMin.ImageStream = CType(resources.GetObject("ImagesBarreMin.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImagesBarreMin.TransparentColor = System.Drawing.Color.Transparent
        Me.ImagesBarreMin.Images.SetKeyName(0, "")
        Me.ImagesBarreMin.Images.SetKeyName(1, "")
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        PopupMenuTool1.SharedPropsInternal.Caption = "MenuDetails"
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3})
        ButtonTool4.SharedPropsInternal.Caption = "Texte seulement"
        ButtonTool5.SharedPropsInternal.Caption = "Image de l'item sélectionné"
        ButtonTool6.SharedPropsInternal.Caption = "Image de tous les items"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, ButtonTool4, ButtonTool5, ButtonTool6})
        '
        'TypeActivites
        '
        Me.TypeActivites.Band.Columns.AddRange(New Object() {UltraDataColumn31})
        Me.TypeActivites.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Remplacer"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Fournir mat. m.d."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Fournir matériel"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Fournir main d'oeuvre"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Enlever réinst."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Enlever, remiser, réinst."})})
        '
        'UnitesMesure
        '
        Me.UnitesMesure.Band.Columns.AddRange(New Object() {UltraDataColumn32})
        Me.UnitesMesure.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "P.C."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "P.L."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Verges carrées"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Verges cubes"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Mètres carrés"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Mètres cubes"})})
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.CategoriesList)
        Me.UltraGroupBox1.Controls.Add(Me.AjoutCategBouton)
        Me.UltraGroupBox1.Controls.Add(Me.SupprCategBouton)
        Me.UltraGroupBox1.Controls.Add(Me.ModifCategBouton)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(221, 502)
        Me.UltraGroupBox1.TabIndex = 23
        Me.UltraGroupBox1.Text = "Catégories"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'CategoriesList
        '
        Me.CategoriesList.AllowDrop = True
        Me.CategoriesList.DataMember = "Band 0"
        Me.CategoriesList.DataSource = Me.CategoriesData
        Appearance37.BackColor = System.Drawing.SystemColors.Window
        Appearance37.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance37.TextVAlignAsString = "Middle"
        Me.CategoriesList.DisplayLayout.Appearance = Appearance37
        UltraGridBand4.ColHeadersVisible = False
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.VisiblePosition = 0
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.Width = 25
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.Header.VisiblePosition = 2
        UltraGridColumn5.Width = 145
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.Header.VisiblePosition = 3
        UltraGridColumn6.Hidden = True
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance38.BackColor = System.Drawing.SystemColors.ControlDarkDark
        UltraGridColumn7.CellAppearance = Appearance38
        UltraGridColumn7.Header.VisiblePosition = 1
        UltraGridColumn7.Width = 35
        UltraGridColumn8.Header.VisiblePosition = 4
        UltraGridColumn8.Hidden = True
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8})
        Me.CategoriesList.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.CategoriesList.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CategoriesList.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance39.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance39.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.BorderColor = System.Drawing.SystemColors.Window
        Me.CategoriesList.DisplayLayout.GroupByBox.Appearance = Appearance39
        Appearance40.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CategoriesList.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance40
        Me.CategoriesList.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance41.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance41.BackColor2 = System.Drawing.SystemColors.Control
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance41.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CategoriesList.DisplayLayout.GroupByBox.PromptAppearance = Appearance41
        Me.CategoriesList.DisplayLayout.MaxColScrollRegions = 1
        Me.CategoriesList.DisplayLayout.MaxRowScrollRegions = 1
        Me.CategoriesList.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.CategoriesList.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.CategoriesList.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.CategoriesList.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.CategoriesList.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.CategoriesList.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.CategoriesList.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.CategoriesList.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CategoriesList.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance42.BackColor = System.Drawing.SystemColors.Window
        Me.CategoriesList.DisplayLayout.Override.CardAreaAppearance = Appearance42
        Appearance43.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CategoriesList.DisplayLayout.Override.CellAppearance = Appearance43
        Me.CategoriesList.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CategoriesList.DisplayLayout.Override.CellPadding = 0
        Me.CategoriesList.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Me.CategoriesList.DisplayLayout.Override.DefaultRowHeight = 25
        Appearance44.BackColor = System.Drawing.SystemColors.Control
        Appearance44.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance44.BorderColor = System.Drawing.SystemColors.Window
        Me.CategoriesList.DisplayLayout.Override.GroupByRowAppearance = Appearance44
        Appearance45.TextHAlignAsString = "Left"
        Me.CategoriesList.DisplayLayout.Override.HeaderAppearance = Appearance45
        Appearance46.BackColor = System.Drawing.SystemColors.Window
        Me.CategoriesList.DisplayLayout.Override.RowAppearance = Appearance46
        Me.CategoriesList.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.CategoriesList.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.CategoriesList.DisplayLayout.Override.RowSpacingAfter = 0
        Me.CategoriesList.DisplayLayout.Override.RowSpacingBefore = 0
        Me.CategoriesList.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.CategoriesList.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.CategoriesList.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Appearance47.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CategoriesList.DisplayLayout.Override.TemplateAddRowAppearance = Appearance47
        Appearance48.BackColor = System.Drawing.SystemColors.Control
        Appearance48.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        ScrollBarLook1.Appearance = Appearance48
        Appearance49.BackColor = System.Drawing.SystemColors.Control
        Appearance49.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        ScrollBarLook1.TrackAppearance = Appearance49
        Me.CategoriesList.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.CategoriesList.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.CategoriesList.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CategoriesList.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CategoriesList.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.CategoriesList.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CategoriesList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoriesList.Location = New System.Drawing.Point(8, 24)
        Me.CategoriesList.Name = "CategoriesList"
        Me.CategoriesList.Size = New System.Drawing.Size(203, 352)
        Me.CategoriesList.TabIndex = 17
        Me.CategoriesList.Text = "CategoriesList"
        Me.CategoriesList.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        Me.CategoriesList.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.CategoriesList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AjoutCategBouton
        '
        Me.AjoutCategBouton.AcceptsFocus = False
        Me.AjoutCategBouton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance50.Image = 0
        Me.AjoutCategBouton.Appearance = Appearance50
        Me.AjoutCategBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Appearance51.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance51.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.AjoutCategBouton.HotTrackAppearance = Appearance51
        Me.AjoutCategBouton.ImageList = Me.ImageList1
        Me.AjoutCategBouton.Location = New System.Drawing.Point(8, 478)
        Me.AjoutCategBouton.Name = "AjoutCategBouton"
        Me.AjoutCategBouton.Size = New System.Drawing.Size(19, 18)
        Me.AjoutCategBouton.TabIndex = 14
        Me.AjoutCategBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutCategBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.AjoutCategBouton.Visible = False
        '
        'SupprCategBouton
        '
        Me.SupprCategBouton.AcceptsFocus = False
        Me.SupprCategBouton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance52.Image = 1
        Me.SupprCategBouton.Appearance = Appearance52
        Me.SupprCategBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Appearance53.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance53.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.SupprCategBouton.HotTrackAppearance = Appearance53
        Me.SupprCategBouton.ImageList = Me.ImageList1
        Me.SupprCategBouton.Location = New System.Drawing.Point(28, 478)
        Me.SupprCategBouton.Name = "SupprCategBouton"
        Me.SupprCategBouton.Size = New System.Drawing.Size(19, 18)
        Me.SupprCategBouton.TabIndex = 15
        Me.SupprCategBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprCategBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SupprCategBouton.Visible = False
        '
        'ModifCategBouton
        '
        Me.ModifCategBouton.AcceptsFocus = False
        Me.ModifCategBouton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance54.Image = 2
        Me.ModifCategBouton.Appearance = Appearance54
        Me.ModifCategBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Appearance55.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.ModifCategBouton.HotTrackAppearance = Appearance55
        Me.ModifCategBouton.ImageList = Me.ImageList1
        Me.ModifCategBouton.Location = New System.Drawing.Point(8, 478)
        Me.ModifCategBouton.Name = "ModifCategBouton"
        Me.ModifCategBouton.Size = New System.Drawing.Size(19, 18)
        Me.ModifCategBouton.TabIndex = 15
        Me.ModifCategBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ModifCategBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.SousCategList)
        Me.UltraGroupBox2.Controls.Add(Me.AjoutSCatBouton)
        Me.UltraGroupBox2.Controls.Add(Me.SupprSCatBouton)
        Me.UltraGroupBox2.Controls.Add(Me.ModifSCatBouton)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox2.Location = New System.Drawing.Point(230, 3)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(224, 502)
        Me.UltraGroupBox2.TabIndex = 18
        Me.UltraGroupBox2.Text = "Sous-catégories"
        Me.UltraGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'SousCategList
        '
        Me.SousCategList.AllowDrop = True
        Me.SousCategList.DataMember = "Band 0"
        Me.SousCategList.DataSource = Me.SousCategData
        Appearance56.BackColor = System.Drawing.SystemColors.Window
        Appearance56.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.SousCategList.DisplayLayout.Appearance = Appearance56
        UltraGridBand5.ColHeadersVisible = False
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn9.Header.VisiblePosition = 2
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.Header.VisiblePosition = 0
        UltraGridColumn10.Hidden = True
        UltraGridColumn10.Width = 42
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.Header.VisiblePosition = 1
        UltraGridColumn11.Width = 145
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.Header.VisiblePosition = 3
        UltraGridColumn12.Hidden = True
        UltraGridColumn13.Header.VisiblePosition = 4
        UltraGridColumn13.Hidden = True
        UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13})
        Me.SousCategList.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Me.SousCategList.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.SousCategList.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance57.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance57.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance57.BorderColor = System.Drawing.SystemColors.Window
        Me.SousCategList.DisplayLayout.GroupByBox.Appearance = Appearance57
        Appearance58.ForeColor = System.Drawing.SystemColors.GrayText
        Me.SousCategList.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance58
        Me.SousCategList.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance59.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance59.BackColor2 = System.Drawing.SystemColors.Control
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance59.ForeColor = System.Drawing.SystemColors.GrayText
        Me.SousCategList.DisplayLayout.GroupByBox.PromptAppearance = Appearance59
        Me.SousCategList.DisplayLayout.MaxColScrollRegions = 1
        Me.SousCategList.DisplayLayout.MaxRowScrollRegions = 1
        Me.SousCategList.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.SousCategList.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.SousCategList.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.SousCategList.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.SousCategList.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.SousCategList.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.SousCategList.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.SousCategList.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.SousCategList.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance60.BackColor = System.Drawing.SystemColors.Window
        Me.SousCategList.DisplayLayout.Override.CardAreaAppearance = Appearance60
        Appearance61.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.SousCategList.DisplayLayout.Override.CellAppearance = Appearance61
        Me.SousCategList.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.SousCategList.DisplayLayout.Override.CellPadding = 0
        Me.SousCategList.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance62.BackColor = System.Drawing.SystemColors.Control
        Appearance62.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance62.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance62.BorderColor = System.Drawing.SystemColors.Window
        Me.SousCategList.DisplayLayout.Override.GroupByRowAppearance = Appearance62
        Appearance63.TextHAlignAsString = "Left"
        Me.SousCategList.DisplayLayout.Override.HeaderAppearance = Appearance63
        Appearance64.BackColor = System.Drawing.SystemColors.Window
        Me.SousCategList.DisplayLayout.Override.RowAppearance = Appearance64
        Me.SousCategList.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.SousCategList.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.SousCategList.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.SousCategList.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.SousCategList.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Appearance65.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SousCategList.DisplayLayout.Override.TemplateAddRowAppearance = Appearance65
        Appearance66.BackColor = System.Drawing.SystemColors.Control
        Appearance66.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        ScrollBarLook2.Appearance = Appearance66
        Appearance67.BackColor = System.Drawing.SystemColors.Control
        Appearance67.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        ScrollBarLook2.TrackAppearance = Appearance67
        Me.SousCategList.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.SousCategList.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.SousCategList.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.SousCategList.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.SousCategList.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.SousCategList.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.SousCategList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SousCategList.Location = New System.Drawing.Point(8, 24)
        Me.SousCategList.Name = "SousCategList"
        Me.SousCategList.Size = New System.Drawing.Size(147, 352)
        Me.SousCategList.TabIndex = 17
        Me.SousCategList.Text = "CategoriesList"
        Me.SousCategList.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SousCategList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AjoutSCatBouton
        '
        Me.AjoutSCatBouton.AcceptsFocus = False
        Me.AjoutSCatBouton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance68.Image = 0
        Me.AjoutSCatBouton.Appearance = Appearance68
        Me.AjoutSCatBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Appearance69.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance69.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.AjoutSCatBouton.HotTrackAppearance = Appearance69
        Me.AjoutSCatBouton.ImageList = Me.ImageList1
        Me.AjoutSCatBouton.Location = New System.Drawing.Point(8, 479)
        Me.AjoutSCatBouton.Name = "AjoutSCatBouton"
        Me.AjoutSCatBouton.Size = New System.Drawing.Size(19, 18)
        Me.AjoutSCatBouton.TabIndex = 14
        Me.AjoutSCatBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutSCatBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SupprSCatBouton
        '
        Me.SupprSCatBouton.AcceptsFocus = False
        Me.SupprSCatBouton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance70.Image = 1
        Me.SupprSCatBouton.Appearance = Appearance70
        Me.SupprSCatBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Appearance71.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance71.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.SupprSCatBouton.HotTrackAppearance = Appearance71
        Me.SupprSCatBouton.ImageList = Me.ImageList1
        Me.SupprSCatBouton.Location = New System.Drawing.Point(28, 479)
        Me.SupprSCatBouton.Name = "SupprSCatBouton"
        Me.SupprSCatBouton.Size = New System.Drawing.Size(19, 18)
        Me.SupprSCatBouton.TabIndex = 15
        Me.SupprSCatBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprSCatBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ModifSCatBouton
        '
        Me.ModifSCatBouton.AcceptsFocus = False
        Me.ModifSCatBouton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance72.Image = 2
        Me.ModifSCatBouton.Appearance = Appearance72
        Me.ModifSCatBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Appearance73.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance73.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.ModifSCatBouton.HotTrackAppearance = Appearance73
        Me.ModifSCatBouton.ImageList = Me.ImageList1
        Me.ModifSCatBouton.Location = New System.Drawing.Point(48, 479)
        Me.ModifSCatBouton.Name = "ModifSCatBouton"
        Me.ModifSCatBouton.Size = New System.Drawing.Size(19, 18)
        Me.ModifSCatBouton.TabIndex = 15
        Me.ModifSCatBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ModifSCatBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Controls.Add(Me.UltraButton1)
        Me.UltraGroupBox3.Controls.Add(Me.WarningDemo)
        Me.UltraGroupBox3.Controls.Add(Me.SearchTextBox)
        Me.UltraGroupBox3.Controls.Add(Me.ItemsList)
        Me.UltraGroupBox3.Controls.Add(Me.UltraDropDownButton1)
        Me.UltraGroupBox3.Controls.Add(Me.AjoutItemBouton)
        Me.UltraGroupBox3.Controls.Add(Me.SupprItemBouton)
        Me.UltraGroupBox3.Controls.Add(Me.Panel1)
        Me.UltraGroupBox3.Controls.Add(Me.ImagesBouton)
        Me.UltraGroupBox3.Controls.Add(Me.EntreeCodeText)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel7)
        Me.UltraGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox3.Location = New System.Drawing.Point(460, 3)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(224, 502)
        Me.UltraGroupBox3.TabIndex = 0
        Me.UltraGroupBox3.Text = "Items"
        Me.UltraGroupBox3.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraButton1
        '
        Me.UltraButton1.AcceptsFocus = False
        Me.UltraButton1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Appearance74.Image = resources.GetObject("Appearance91.Image")
        Me.UltraButton1.Appearance = Appearance74
        Me.UltraButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Appearance75.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance75.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.UltraButton1.HotTrackAppearance = Appearance75
        Me.UltraButton1.ImageList = Me.ImageList1
        Me.UltraButton1.ImageSize = New System.Drawing.Size(14, 14)
        Me.UltraButton1.Location = New System.Drawing.Point(200, 479)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(20, 20)
        Me.UltraButton1.TabIndex = 22
        Me.UltraButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'WarningDemo
        '
        Appearance76.BackColor = System.Drawing.SystemColors.Window
        Appearance76.FontData.BoldAsString = "True"
        Me.WarningDemo.Appearance = Appearance76
        Me.WarningDemo.BackColorInternal = System.Drawing.Color.Transparent
        Me.WarningDemo.Location = New System.Drawing.Point(9, 231)
        Me.WarningDemo.Name = "WarningDemo"
        Me.WarningDemo.Size = New System.Drawing.Size(210, 30)
        Me.WarningDemo.TabIndex = 5
        Me.WarningDemo.Text = "Limite de 3 items par sous-catég. dans la version d'essai."
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance77.BackColor = System.Drawing.Color.White
        Appearance77.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance77.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.SearchTextBox.Appearance = Appearance77
        Me.SearchTextBox.BackColor = System.Drawing.Color.White
        Me.SearchTextBox.Location = New System.Drawing.Point(119, 479)
        Me.SearchTextBox.Name = "SearchTextBox"
        Me.SearchTextBox.Size = New System.Drawing.Size(78, 19)
        Me.SearchTextBox.TabIndex = 1
        Me.SearchTextBox.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SearchTextBox.WordWrap = False
        '
        'ItemsList
        '
        Me.ItemsList.AllowDrop = True
        Me.ItemsList.DataMember = "Band 0"
        Me.ItemsList.DataSource = Me.ItemsData
        Appearance78.BackColor = System.Drawing.SystemColors.Window
        Appearance78.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.ItemsList.DisplayLayout.Appearance = Appearance78
        UltraGridBand6.ColHeadersVisible = False
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.Header.VisiblePosition = 4
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn15.Header.VisiblePosition = 0
        UltraGridColumn15.Hidden = True
        UltraGridColumn15.Width = 50
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn16.Header.VisiblePosition = 1
        UltraGridColumn16.Width = 230
        UltraGridColumn17.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn17.Header.VisiblePosition = 2
        UltraGridColumn17.Hidden = True
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn18.Header.VisiblePosition = 3
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance79.ImageHAlign = Infragistics.Win.HAlign.Left
        UltraGridColumn19.CellAppearance = Appearance79
        UltraGridColumn19.Header.VisiblePosition = 5
        UltraGridColumn19.Hidden = True
        UltraGridColumn19.RowLayoutColumnInfo.CellInsets.Left = 10
        UltraGridColumn19.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn19.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn19.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(0, 70)
        UltraGridColumn19.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn19.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn20.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn20.Header.VisiblePosition = 6
        UltraGridColumn20.Hidden = True
        UltraGridColumn21.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn21.Header.VisiblePosition = 7
        UltraGridColumn21.Hidden = True
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn22.Header.VisiblePosition = 8
        UltraGridColumn22.Hidden = True
        UltraGridColumn23.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn23.Header.VisiblePosition = 9
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn24.Header.VisiblePosition = 10
        UltraGridColumn24.Hidden = True
        UltraGridColumn25.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn25.Header.VisiblePosition = 11
        UltraGridColumn25.Hidden = True
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25})
        UltraGridBand6.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.ItemsList.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.ItemsList.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ItemsList.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance80.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance80.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance80.BorderColor = System.Drawing.SystemColors.Window
        Me.ItemsList.DisplayLayout.GroupByBox.Appearance = Appearance80
        Appearance81.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ItemsList.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance81
        Me.ItemsList.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance82.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance82.BackColor2 = System.Drawing.SystemColors.Control
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance82.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ItemsList.DisplayLayout.GroupByBox.PromptAppearance = Appearance82
        Me.ItemsList.DisplayLayout.MaxColScrollRegions = 1
        Me.ItemsList.DisplayLayout.MaxRowScrollRegions = 1
        Me.ItemsList.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.ItemsList.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.ItemsList.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.ItemsList.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.ItemsList.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.ItemsList.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.ItemsList.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.ItemsList.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.ItemsList.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance83.BackColor = System.Drawing.SystemColors.Window
        Me.ItemsList.DisplayLayout.Override.CardAreaAppearance = Appearance83
        Appearance84.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.ItemsList.DisplayLayout.Override.CellAppearance = Appearance84
        Me.ItemsList.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.ItemsList.DisplayLayout.Override.CellPadding = 0
        Me.ItemsList.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance85.BackColor = System.Drawing.SystemColors.Control
        Appearance85.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance85.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance85.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance85.BorderColor = System.Drawing.SystemColors.Window
        Me.ItemsList.DisplayLayout.Override.GroupByRowAppearance = Appearance85
        Appearance86.TextHAlignAsString = "Left"
        Me.ItemsList.DisplayLayout.Override.HeaderAppearance = Appearance86
        Appearance87.BackColor = System.Drawing.SystemColors.Window
        Me.ItemsList.DisplayLayout.Override.RowAppearance = Appearance87
        Me.ItemsList.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.ItemsList.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.ItemsList.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.ItemsList.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.ItemsList.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Appearance88.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ItemsList.DisplayLayout.Override.TemplateAddRowAppearance = Appearance88
        Appearance89.BackColor = System.Drawing.SystemColors.Control
        Appearance89.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance89.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        ScrollBarLook3.Appearance = Appearance89
        Appearance90.BackColor = System.Drawing.SystemColors.Control
        Appearance90.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance90.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        ScrollBarLook3.TrackAppearance = Appearance90
        Me.ItemsList.DisplayLayout.ScrollBarLook = ScrollBarLook3
        Me.ItemsList.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.ItemsList.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ItemsList.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ItemsList.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.ItemsList.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.ItemsList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsList.Location = New System.Drawing.Point(8, 24)
        Me.ItemsList.Name = "ItemsList"
        Me.ItemsList.Size = New System.Drawing.Size(232, 242)
        Me.ItemsList.TabIndex = 17
        Me.ItemsList.Text = "CategoriesList"
        Me.ItemsList.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.ItemsList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraDropDownButton1
        '
        Me.UltraDropDownButton1.AcceptsFocus = False
        Me.UltraDropDownButton1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance91.BackColor = System.Drawing.Color.FromArgb(248, 247, 242)
        Appearance91.BackColor2 = System.Drawing.Color.FromArgb(188, 188, 164)
        Appearance91.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance91.BorderColor = System.Drawing.Color.Transparent
        Appearance91.Image = 6
        Me.UltraDropDownButton1.Appearance = Appearance91
        Appearance92.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance92.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance92.BorderColor = System.Drawing.Color.FromArgb(49, 106, 197)
        Me.UltraDropDownButton1.HotTrackAppearance = Appearance92
        Me.UltraDropDownButton1.ImageList = Me.ImageList1
        Me.UltraDropDownButton1.Location = New System.Drawing.Point(68, 479)
        Me.UltraDropDownButton1.Name = "UltraDropDownButton1"
        Me.UltraDropDownButton1.PopupItemKey = "MenuDetails"
        Me.UltraDropDownButton1.PopupItemProvider = Me.UltraToolbarsManager1
        Me.UltraDropDownButton1.Size = New System.Drawing.Size(33, 18)
        Me.UltraDropDownButton1.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.WithoutDropDownButton
        Me.UltraDropDownButton1.TabIndex = 21
        Me.UltraDropDownButton1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraDropDownButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraDropDownButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AjoutItemBouton
        '
        Me.AjoutItemBouton.AcceptsFocus = False
        Me.AjoutItemBouton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance93.Image = 0
        Me.AjoutItemBouton.Appearance = Appearance93
        Me.AjoutItemBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Appearance94.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance94.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.AjoutItemBouton.HotTrackAppearance = Appearance94
        Me.AjoutItemBouton.ImageList = Me.ImageList1
        Me.AjoutItemBouton.Location = New System.Drawing.Point(8, 479)
        Me.AjoutItemBouton.Name = "AjoutItemBouton"
        Me.AjoutItemBouton.Size = New System.Drawing.Size(19, 18)
        Me.AjoutItemBouton.TabIndex = 14
        Me.AjoutItemBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutItemBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SupprItemBouton
        '
        Me.SupprItemBouton.AcceptsFocus = False
        Me.SupprItemBouton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance95.Image = 1
        Me.SupprItemBouton.Appearance = Appearance95
        Me.SupprItemBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Appearance96.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance96.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.SupprItemBouton.HotTrackAppearance = Appearance96
        Me.SupprItemBouton.ImageList = Me.ImageList1
        Me.SupprItemBouton.Location = New System.Drawing.Point(28, 479)
        Me.SupprItemBouton.Name = "SupprItemBouton"
        Me.SupprItemBouton.Size = New System.Drawing.Size(19, 18)
        Me.SupprItemBouton.TabIndex = 15
        Me.SupprItemBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprItemBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Panel1.Location = New System.Drawing.Point(8, 366)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(232, 112)
        Me.Panel1.TabIndex = 20
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(56, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 96)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'ImagesBouton
        '
        Me.ImagesBouton.AcceptsFocus = False
        Me.ImagesBouton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance97.Image = 5
        Me.ImagesBouton.Appearance = Appearance97
        Me.ImagesBouton.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Appearance98.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance98.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.ImagesBouton.HotTrackAppearance = Appearance98
        Me.ImagesBouton.ImageList = Me.ImageList1
        Me.ImagesBouton.Location = New System.Drawing.Point(48, 479)
        Me.ImagesBouton.Name = "ImagesBouton"
        Me.ImagesBouton.Size = New System.Drawing.Size(19, 18)
        Me.ImagesBouton.TabIndex = 15
        Me.ImagesBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ImagesBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'EntreeCodeText
        '
        Me.EntreeCodeText.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance99.BackColor = System.Drawing.Color.White
        Appearance99.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance99.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.EntreeCodeText.Appearance = Appearance99
        Me.EntreeCodeText.BackColor = System.Drawing.Color.White
        Me.EntreeCodeText.Location = New System.Drawing.Point(68, 299)
        Me.EntreeCodeText.Name = "EntreeCodeText"
        Me.EntreeCodeText.Size = New System.Drawing.Size(56, 19)
        Me.EntreeCodeText.TabIndex = 6
        Me.EntreeCodeText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.EntreeCodeText.Visible = False
        Me.EntreeCodeText.WordWrap = False
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Appearance100.TextVAlignAsString = "Bottom"
        Me.UltraLabel7.Appearance = Appearance100
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(52, 299)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(24, 16)
        Me.UltraLabel7.TabIndex = 5
        Me.UltraLabel7.Text = "#"
        Me.UltraLabel7.Visible = False
        '
        'ProprietesGroup
        '
        Me.ProprietesGroup.Controls.Add(Me.FournitUnites)
        Me.ProprietesGroup.Controls.Add(Me.UnitesMat)
        Me.ProprietesGroup.Controls.Add(Me.Label2)
        Me.ProprietesGroup.Controls.Add(Me.Label1)
        Me.ProprietesGroup.Controls.Add(Me.UltraGroupBox4)
        Me.ProprietesGroup.Controls.Add(Me.CoutHoraire)
        Me.ProprietesGroup.Controls.Add(Me.TempsNbHeuresParUni)
        Me.ProprietesGroup.Controls.Add(Me.UltraLabel12)
        Me.ProprietesGroup.Controls.Add(Me.UltraLabel10)
        Me.ProprietesGroup.Controls.Add(Me.ChoisirPorteFen)
        Me.ProprietesGroup.Controls.Add(Me.Accept)
        Me.ProprietesGroup.Controls.Add(Me.NotesText)
        Me.ProprietesGroup.Controls.Add(Me.UnitesCombo)
        Me.ProprietesGroup.Controls.Add(Me.TypeCoutsCombo)
        Me.ProprietesGroup.Controls.Add(Me.nomItemText)
        Me.ProprietesGroup.Controls.Add(Me.UltraLabel1)
        Me.ProprietesGroup.Controls.Add(Me.UltraLabel3)
        Me.ProprietesGroup.Controls.Add(Me.DateModifText)
        Me.ProprietesGroup.Controls.Add(Me.UltraLabel2)
        Me.ProprietesGroup.Controls.Add(Me.AjoutBarreItems)
        Me.ProprietesGroup.Controls.Add(Me.UltraLabel8)
        Me.ProprietesGroup.Controls.Add(Me.FournitQte)
        Me.ProprietesGroup.Controls.Add(Me.CodeText)
        Me.ProprietesGroup.Controls.Add(Me.UltraLabel5)
        Me.ProprietesGroup.Controls.Add(Me.QteCombo)
        Me.ProprietesGroup.Controls.Add(Me.UltraLabel11)
        Me.ProprietesGroup.Controls.Add(Me.UltraLabel9)
        Me.ProprietesGroup.Controls.Add(Me.TempsUnites)
        Me.ProprietesGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProprietesGroup.Location = New System.Drawing.Point(690, 3)
        Me.ProprietesGroup.Name = "ProprietesGroup"
        Me.ProprietesGroup.Size = New System.Drawing.Size(400, 502)
        Me.ProprietesGroup.TabIndex = 0
        Me.ProprietesGroup.Text = "Propriétés de l'item"
        Me.ProprietesGroup.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'FournitUnites
        '
        Appearance101.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.FournitUnites.Appearance = Appearance101
        Appearance102.BackColor = System.Drawing.SystemColors.Control
        Appearance102.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance102.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance102.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.FournitUnites.ButtonAppearance = Appearance102
        Me.FournitUnites.DataMember = "Band 0"
        Me.FournitUnites.DataSource = Me.RouleauxPlanchesEtc
        Appearance103.BorderColor = System.Drawing.Color.LightGray
        Me.FournitUnites.DisplayLayout.Appearance = Appearance103
        Me.FournitUnites.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand7.ColHeadersVisible = False
        UltraGridColumn26.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn26.Header.VisiblePosition = 0
        UltraGridColumn26.Width = 86
        UltraGridBand7.Columns.AddRange(New Object() {UltraGridColumn26})
        UltraGridBand7.GroupHeadersVisible = False
        Me.FournitUnites.DisplayLayout.BandsSerializer.Add(UltraGridBand7)
        Me.FournitUnites.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance104.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance104.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance104.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance104.BorderColor = System.Drawing.SystemColors.Window
        Me.FournitUnites.DisplayLayout.GroupByBox.Appearance = Appearance104
        Appearance105.ForeColor = System.Drawing.SystemColors.GrayText
        Me.FournitUnites.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance105
        Me.FournitUnites.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance106.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance106.BackColor2 = System.Drawing.SystemColors.Control
        Appearance106.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance106.ForeColor = System.Drawing.SystemColors.GrayText
        Me.FournitUnites.DisplayLayout.GroupByBox.PromptAppearance = Appearance106
        Me.FournitUnites.DisplayLayout.MaxColScrollRegions = 1
        Me.FournitUnites.DisplayLayout.MaxRowScrollRegions = 1
        Appearance107.BackColor = System.Drawing.SystemColors.Window
        Appearance107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FournitUnites.DisplayLayout.Override.ActiveCellAppearance = Appearance107
        Appearance108.BackColor = System.Drawing.SystemColors.Window
        Appearance108.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FournitUnites.DisplayLayout.Override.ActiveRowAppearance = Appearance108
        Me.FournitUnites.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.FournitUnites.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance109.BackColor = System.Drawing.SystemColors.Window
        Me.FournitUnites.DisplayLayout.Override.CardAreaAppearance = Appearance109
        Me.FournitUnites.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.FournitUnites.DisplayLayout.Override.CellPadding = 0
        Appearance110.BackColor = System.Drawing.SystemColors.Control
        Appearance110.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance110.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance110.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance110.BorderColor = System.Drawing.SystemColors.Window
        Me.FournitUnites.DisplayLayout.Override.GroupByRowAppearance = Appearance110
        Appearance111.BackColor = System.Drawing.SystemColors.Highlight
        Appearance111.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.FournitUnites.DisplayLayout.Override.HotTrackCellAppearance = Appearance111
        Me.FournitUnites.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance112.BackColor = System.Drawing.SystemColors.ControlLight
        Me.FournitUnites.DisplayLayout.Override.TemplateAddRowAppearance = Appearance112
        Me.FournitUnites.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.FournitUnites.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.FournitUnites.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.FournitUnites.DisplayMember = "Column 0"
        Me.FournitUnites.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FournitUnites.Location = New System.Drawing.Point(256, 135)
        Me.FournitUnites.MaxDropDownItems = 55
        Me.FournitUnites.Name = "FournitUnites"
        Me.FournitUnites.Size = New System.Drawing.Size(88, 19)
        Me.FournitUnites.TabIndex = 26
        Me.FournitUnites.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.FournitUnites.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.FournitUnites.ValueMember = "Column 0"
        '
        'RouleauxPlanchesEtc
        '
        Me.RouleauxPlanchesEtc.Band.Columns.AddRange(New Object() {UltraDataColumn33})
        Me.RouleauxPlanchesEtc.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Boîte(s)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Feuille(s)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Palette(s)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Paquet(s)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Planche(s)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Rouleau(x)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Unité(s)"})})
        '
        'UnitesMat
        '
        Appearance113.BackColor = System.Drawing.Color.White
        Appearance113.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance113.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.UnitesMat.Appearance = Appearance113
        Me.UnitesMat.BackColor = System.Drawing.Color.White
        Me.UnitesMat.Location = New System.Drawing.Point(158, 135)
        Me.UnitesMat.Name = "UnitesMat"
        Me.UnitesMat.ReadOnly = True
        Me.UnitesMat.Size = New System.Drawing.Size(64, 19)
        Me.UnitesMat.TabIndex = 25
        Me.UnitesMat.Tag = 0
        Me.UnitesMat.Text = "P.C."
        Me.UnitesMat.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UnitesMat.WordWrap = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(228, 158)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 23)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "par"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(228, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 23)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "par"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraGroupBox4
        '
        Me.UltraGroupBox4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraGroupBox4.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance114.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox4.ContentAreaAppearance = Appearance114
        Me.UltraGroupBox4.Controls.Add(Me.TableauCouts)
        Me.UltraGroupBox4.Controls.Add(Me.SupprCout)
        Me.UltraGroupBox4.Controls.Add(Me.TypeActivitesCombo)
        Me.UltraGroupBox4.Controls.Add(Me.UnitesMesureCombo)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel6)
        Appearance115.ForeColor = System.Drawing.Color.Black
        Me.UltraGroupBox4.HeaderAppearance = Appearance115
        Me.UltraGroupBox4.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.UltraGroupBox4.Location = New System.Drawing.Point(7, 219)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(371, 153)
        Me.UltraGroupBox4.TabIndex = 16
        Me.UltraGroupBox4.Text = "Propriétés des activités reliées à l'item"
        '
        'TableauCouts
        '
        Me.TableauCouts.DataMember = "Band 0"
        Me.TableauCouts.DataSource = Me.CoutsItems
        Appearance116.BackColor = System.Drawing.Color.White
        Appearance116.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.TableauCouts.DisplayLayout.Appearance = Appearance116
        Me.TableauCouts.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.EditorComponent = Me.TypeCoutsCombo
        UltraGridColumn27.Header.VisiblePosition = 3
        UltraGridColumn27.Hidden = True
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn28.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        Appearance117.BackColor = System.Drawing.SystemColors.Control
        Appearance117.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance117.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        UltraGridColumn28.CellButtonAppearance = Appearance117
        UltraGridColumn28.EditorComponent = Me.TypeCoutsCombo
        UltraGridColumn28.Header.VisiblePosition = 0
        UltraGridColumn28.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn28.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn28.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(94, 0)
        UltraGridColumn28.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn28.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn28.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        UltraGridColumn29.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance118.BackColor = System.Drawing.Color.Transparent
        Appearance118.BackColor2 = System.Drawing.Color.Transparent
        Appearance118.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance118.BorderColor = System.Drawing.Color.Transparent
        UltraGridColumn29.CellButtonAppearance = Appearance118
        UltraGridColumn29.Header.VisiblePosition = 4
        UltraGridColumn29.Hidden = True
        UltraGridColumn29.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn29.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn29.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(62, 0)
        UltraGridColumn29.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn29.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn29.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        UltraGridColumn30.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn30.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnCellActivate
        Appearance119.BackColor = System.Drawing.SystemColors.Control
        Appearance119.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance119.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        UltraGridColumn30.CellButtonAppearance = Appearance119
        UltraGridColumn30.EditorComponent = Me.UnitesCombo
        UltraGridColumn30.Header.VisiblePosition = 1
        UltraGridColumn30.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn30.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn30.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(78, 0)
        UltraGridColumn30.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn30.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn30.Width = 85
        UltraGridColumn31.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance120.BackColor = System.Drawing.Color.Transparent
        Appearance120.BackColor2 = System.Drawing.Color.Transparent
        Appearance120.BorderColor = System.Drawing.Color.Transparent
        UltraGridColumn31.CellButtonAppearance = Appearance120
        UltraGridColumn31.Format = "c"
        UltraGridColumn31.Header.VisiblePosition = 2
        UltraGridColumn31.MaskInput = ""
        UltraGridColumn31.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn31.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn31.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(72, 0)
        UltraGridColumn31.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn31.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn31.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        UltraGridBand8.Columns.AddRange(New Object() {UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31})
        UltraGridBand8.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.TableauCouts.DisplayLayout.BandsSerializer.Add(UltraGridBand8)
        Appearance121.BackColor = System.Drawing.Color.Transparent
        Appearance121.BorderColor = System.Drawing.Color.Transparent
        Appearance121.TextHAlignAsString = "Left"
        Me.TableauCouts.DisplayLayout.CaptionAppearance = Appearance121
        Me.TableauCouts.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauCouts.DisplayLayout.ColumnChooserEnabled = Infragistics.Win.DefaultableBoolean.[False]
        Appearance122.BackColor = System.Drawing.Color.White
        Me.TableauCouts.DisplayLayout.EmptyRowSettings.CellAppearance = Appearance122
        Appearance123.BackColor = System.Drawing.Color.White
        Me.TableauCouts.DisplayLayout.EmptyRowSettings.RowAppearance = Appearance123
        Appearance124.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance124.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance124.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance124.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauCouts.DisplayLayout.GroupByBox.Appearance = Appearance124
        Appearance125.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauCouts.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance125
        Me.TableauCouts.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance126.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance126.BackColor2 = System.Drawing.SystemColors.Control
        Appearance126.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance126.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TableauCouts.DisplayLayout.GroupByBox.PromptAppearance = Appearance126
        Me.TableauCouts.DisplayLayout.GroupByBox.ShowBandLabels = Infragistics.Win.UltraWinGrid.ShowBandLabels.None
        Me.TableauCouts.DisplayLayout.MaxColScrollRegions = 1
        Me.TableauCouts.DisplayLayout.MaxRowScrollRegions = 1
        Appearance127.BackColor = System.Drawing.Color.White
        Me.TableauCouts.DisplayLayout.Override.AddRowAppearance = Appearance127
        Appearance128.BackColor = System.Drawing.Color.White
        Me.TableauCouts.DisplayLayout.Override.AddRowCellAppearance = Appearance128
        Me.TableauCouts.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.TableauCouts.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.TableauCouts.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauCouts.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.TableauCouts.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauCouts.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.TableauCouts.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dashed
        Appearance129.BackColor = System.Drawing.Color.Transparent
        Me.TableauCouts.DisplayLayout.Override.CardAreaAppearance = Appearance129
        Appearance130.BackColor = System.Drawing.SystemColors.Control
        Appearance130.ForeColor = System.Drawing.Color.Black
        Me.TableauCouts.DisplayLayout.Override.CardCaptionAppearance = Appearance130
        Appearance131.BackColor = System.Drawing.Color.White
        Appearance131.BorderColor = System.Drawing.Color.Silver
        Appearance131.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.TableauCouts.DisplayLayout.Override.CellAppearance = Appearance131
        Me.TableauCouts.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TableauCouts.DisplayLayout.Override.CellPadding = 3
        Appearance132.BackColor = System.Drawing.SystemColors.Control
        Appearance132.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance132.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance132.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance132.BorderColor = System.Drawing.SystemColors.Window
        Me.TableauCouts.DisplayLayout.Override.GroupByRowAppearance = Appearance132
        Appearance133.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance133.TextHAlignAsString = "Left"
        Me.TableauCouts.DisplayLayout.Override.HeaderAppearance = Appearance133
        Me.TableauCouts.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance134.BorderColor = System.Drawing.Color.LightGray
        Appearance134.TextVAlignAsString = "Middle"
        Me.TableauCouts.DisplayLayout.Override.RowAppearance = Appearance134
        Me.TableauCouts.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.HideFilteredOutRows
        Me.TableauCouts.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauCouts.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance135.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauCouts.DisplayLayout.Override.SelectedCellAppearance = Appearance135
        Appearance136.BorderColor = System.Drawing.Color.Black
        Appearance136.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableauCouts.DisplayLayout.Override.SelectedRowAppearance = Appearance136
        Me.TableauCouts.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.TableauCouts.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.TableauCouts.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance137.BackColor = System.Drawing.Color.White
        Me.TableauCouts.DisplayLayout.Override.TemplateAddRowAppearance = Appearance137
        Appearance138.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableauCouts.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance138
        Me.TableauCouts.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Me.TableauCouts.DisplayLayout.UseFixedHeaders = True
        Me.TableauCouts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableauCouts.Location = New System.Drawing.Point(8, 60)
        Me.TableauCouts.Name = "TableauCouts"
        Me.TableauCouts.Size = New System.Drawing.Size(360, 72)
        Me.TableauCouts.TabIndex = 1
        Me.TableauCouts.Text = "Coûts engendrés par l'activité"
        Me.TableauCouts.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        Me.TableauCouts.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TableauCouts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SupprCout
        '
        Me.SupprCout.AcceptsFocus = False
        Appearance139.Image = 1
        Me.SupprCout.Appearance = Appearance139
        Me.SupprCout.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Appearance140.BackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Appearance140.BackColor2 = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.SupprCout.HotTrackAppearance = Appearance140
        Me.SupprCout.ImageList = Me.ImageList1
        Me.SupprCout.Location = New System.Drawing.Point(8, 132)
        Me.SupprCout.Name = "SupprCout"
        Me.SupprCout.Size = New System.Drawing.Size(19, 18)
        Me.SupprCout.TabIndex = 15
        Me.SupprCout.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SupprCout.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'TypeActivitesCombo
        '
        Appearance141.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.TypeActivitesCombo.Appearance = Appearance141
        Appearance142.BackColor = System.Drawing.SystemColors.Control
        Appearance142.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance142.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance142.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.TypeActivitesCombo.ButtonAppearance = Appearance142
        Me.TypeActivitesCombo.DataMember = "Band 0"
        Me.TypeActivitesCombo.DataSource = Me.TypeActivites
        Appearance143.BorderColor = System.Drawing.Color.LightGray
        Me.TypeActivitesCombo.DisplayLayout.Appearance = Appearance143
        Me.TypeActivitesCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand9.ColHeadersVisible = False
        UltraGridColumn32.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn32.Header.VisiblePosition = 0
        UltraGridColumn32.Width = 158
        UltraGridBand9.Columns.AddRange(New Object() {UltraGridColumn32})
        UltraGridBand9.GroupHeadersVisible = False
        Me.TypeActivitesCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand9)
        Me.TypeActivitesCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance144.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance144.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance144.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance144.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeActivitesCombo.DisplayLayout.GroupByBox.Appearance = Appearance144
        Appearance145.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeActivitesCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance145
        Me.TypeActivitesCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance146.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance146.BackColor2 = System.Drawing.SystemColors.Control
        Appearance146.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance146.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeActivitesCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance146
        Me.TypeActivitesCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.TypeActivitesCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance147.BackColor = System.Drawing.SystemColors.Window
        Appearance147.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TypeActivitesCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance147
        Appearance148.BackColor = System.Drawing.SystemColors.Window
        Appearance148.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TypeActivitesCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance148
        Me.TypeActivitesCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.TypeActivitesCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance149.BackColor = System.Drawing.SystemColors.Window
        Me.TypeActivitesCombo.DisplayLayout.Override.CardAreaAppearance = Appearance149
        Me.TypeActivitesCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TypeActivitesCombo.DisplayLayout.Override.CellPadding = 0
        Appearance150.BackColor = System.Drawing.SystemColors.Control
        Appearance150.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance150.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance150.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance150.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeActivitesCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance150
        Appearance151.BackColor = System.Drawing.SystemColors.Highlight
        Appearance151.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TypeActivitesCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance151
        Me.TypeActivitesCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance152.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TypeActivitesCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance152
        Me.TypeActivitesCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.TypeActivitesCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TypeActivitesCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TypeActivitesCombo.DisplayMember = "Column 0"
        Me.TypeActivitesCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeActivitesCombo.Location = New System.Drawing.Point(89, 18)
        Me.TypeActivitesCombo.MaxDropDownItems = 55
        Me.TypeActivitesCombo.Name = "TypeActivitesCombo"
        Me.TypeActivitesCombo.Size = New System.Drawing.Size(160, 20)
        Me.TypeActivitesCombo.TabIndex = 0
        Me.TypeActivitesCombo.Text = "Text"
        Me.TypeActivitesCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TypeActivitesCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TypeActivitesCombo.ValueMember = "Column 0"
        '
        'UnitesMesureCombo
        '
        Appearance153.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.UnitesMesureCombo.Appearance = Appearance153
        Appearance154.BackColor = System.Drawing.SystemColors.Control
        Appearance154.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance154.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance154.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.UnitesMesureCombo.ButtonAppearance = Appearance154
        Me.UnitesMesureCombo.DataMember = "Band 0"
        Me.UnitesMesureCombo.DataSource = Me.UnitesMesure
        Appearance155.BorderColor = System.Drawing.Color.LightGray
        Me.UnitesMesureCombo.DisplayLayout.Appearance = Appearance155
        Me.UnitesMesureCombo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand10.ColHeadersVisible = False
        UltraGridColumn33.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn33.Header.VisiblePosition = 0
        UltraGridColumn33.Width = 86
        UltraGridBand10.Columns.AddRange(New Object() {UltraGridColumn33})
        UltraGridBand10.GroupHeadersVisible = False
        Me.UnitesMesureCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand10)
        Me.UnitesMesureCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance156.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance156.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance156.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance156.BorderColor = System.Drawing.SystemColors.Window
        Me.UnitesMesureCombo.DisplayLayout.GroupByBox.Appearance = Appearance156
        Appearance157.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UnitesMesureCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance157
        Me.UnitesMesureCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance158.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance158.BackColor2 = System.Drawing.SystemColors.Control
        Appearance158.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance158.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UnitesMesureCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance158
        Me.UnitesMesureCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.UnitesMesureCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance159.BackColor = System.Drawing.SystemColors.Window
        Appearance159.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitesMesureCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance159
        Appearance160.BackColor = System.Drawing.SystemColors.Window
        Appearance160.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitesMesureCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance160
        Me.UnitesMesureCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UnitesMesureCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance161.BackColor = System.Drawing.SystemColors.Window
        Me.UnitesMesureCombo.DisplayLayout.Override.CardAreaAppearance = Appearance161
        Me.UnitesMesureCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UnitesMesureCombo.DisplayLayout.Override.CellPadding = 0
        Appearance162.BackColor = System.Drawing.SystemColors.Control
        Appearance162.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance162.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance162.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance162.BorderColor = System.Drawing.SystemColors.Window
        Me.UnitesMesureCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance162
        Appearance163.BackColor = System.Drawing.SystemColors.Highlight
        Appearance163.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UnitesMesureCombo.DisplayLayout.Override.HotTrackCellAppearance = Appearance163
        Me.UnitesMesureCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance164.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UnitesMesureCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance164
        Me.UnitesMesureCombo.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.UnitesMesureCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UnitesMesureCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UnitesMesureCombo.DisplayMember = "Column 0"
        Me.UnitesMesureCombo.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.UnitesMesureCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitesMesureCombo.Location = New System.Drawing.Point(232, 104)
        Me.UnitesMesureCombo.MaxDropDownItems = 55
        Me.UnitesMesureCombo.Name = "UnitesMesureCombo"
        Me.UnitesMesureCombo.Size = New System.Drawing.Size(88, 20)
        Me.UnitesMesureCombo.TabIndex = 9
        Me.UnitesMesureCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UnitesMesureCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UnitesMesureCombo.ValueMember = "Column 0"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(8, 21)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(80, 16)
        Me.UltraLabel4.TabIndex = 5
        Me.UltraLabel4.Text = "Type d'activité:"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 44)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(136, 16)
        Me.UltraLabel6.TabIndex = 5
        Me.UltraLabel6.Text = "Coûts de l'activité:"
        '
        'CoutHoraire
        '
        Appearance165.BackColor = System.Drawing.Color.White
        Appearance165.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance165.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Appearance165.TextHAlignAsString = "Right"
        Me.CoutHoraire.Appearance = Appearance165
        Me.CoutHoraire.BackColor = System.Drawing.Color.White
        Me.CoutHoraire.Location = New System.Drawing.Point(87, 185)
        Me.CoutHoraire.Name = "CoutHoraire"
        Me.CoutHoraire.Size = New System.Drawing.Size(64, 19)
        Me.CoutHoraire.TabIndex = 23
        Me.CoutHoraire.Tag = "0"
        Me.CoutHoraire.Text = "0,00"
        Me.CoutHoraire.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.CoutHoraire.WordWrap = False
        '
        'TempsNbHeuresParUni
        '
        Appearance166.BackColor = System.Drawing.Color.White
        Appearance166.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance166.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Appearance166.TextHAlignAsString = "Right"
        Me.TempsNbHeuresParUni.Appearance = Appearance166
        Me.TempsNbHeuresParUni.BackColor = System.Drawing.Color.White
        Me.TempsNbHeuresParUni.Location = New System.Drawing.Point(88, 160)
        Me.TempsNbHeuresParUni.Name = "TempsNbHeuresParUni"
        Me.TempsNbHeuresParUni.Size = New System.Drawing.Size(64, 19)
        Me.TempsNbHeuresParUni.TabIndex = 23
        Me.TempsNbHeuresParUni.Tag = "0"
        Me.TempsNbHeuresParUni.Text = "0,000"
        Me.TempsNbHeuresParUni.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TempsNbHeuresParUni.WordWrap = False
        '
        'UltraLabel12
        '
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Location = New System.Drawing.Point(160, 188)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(64, 16)
        Me.UltraLabel12.TabIndex = 21
        Me.UltraLabel12.Text = "$ / heure"
        '
        'UltraLabel10
        '
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Location = New System.Drawing.Point(161, 163)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(64, 16)
        Me.UltraLabel10.TabIndex = 21
        Me.UltraLabel10.Text = "heures"
        '
        'ChoisirPorteFen
        '
        Appearance167.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance167.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance167.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance167.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.ChoisirPorteFen.Appearance = Appearance167
        Me.ChoisirPorteFen.DialogResult = System.Windows.Forms.DialogResult.OK
        Appearance168.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance168.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.ChoisirPorteFen.HotTrackAppearance = Appearance168
        Me.ChoisirPorteFen.Location = New System.Drawing.Point(8, 373)
        Me.ChoisirPorteFen.Name = "ChoisirPorteFen"
        Me.ChoisirPorteFen.Size = New System.Drawing.Size(371, 24)
        Me.ChoisirPorteFen.TabIndex = 8
        Me.ChoisirPorteFen.Text = "Choisir cet item"
        Me.ChoisirPorteFen.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.ChoisirPorteFen.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ChoisirPorteFen.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ChoisirPorteFen.Visible = False
        Me.ChoisirPorteFen.WrapText = False
        '
        'Accept
        '
        Appearance169.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance169.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance169.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance169.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Accept.Appearance = Appearance169
        Appearance170.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance170.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Accept.HotTrackAppearance = Appearance170
        Me.Accept.Location = New System.Drawing.Point(7, 373)
        Me.Accept.Name = "Accept"
        Me.Accept.Size = New System.Drawing.Size(182, 24)
        Me.Accept.TabIndex = 6
        Me.Accept.Text = "Ajouter dans la pièce courante"
        Me.Accept.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Accept.WrapText = False
        '
        'NotesText
        '
        Appearance171.BackColor = System.Drawing.Color.White
        Appearance171.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance171.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.NotesText.Appearance = Appearance171
        Me.NotesText.BackColor = System.Drawing.Color.White
        Me.NotesText.Location = New System.Drawing.Point(88, 72)
        Me.NotesText.Multiline = True
        Me.NotesText.Name = "NotesText"
        Me.NotesText.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.NotesText.Size = New System.Drawing.Size(256, 57)
        Me.NotesText.TabIndex = 3
        Me.NotesText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'nomItemText
        '
        Appearance172.BackColor = System.Drawing.Color.White
        Appearance172.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance172.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.nomItemText.Appearance = Appearance172
        Me.nomItemText.BackColor = System.Drawing.Color.White
        Me.nomItemText.Location = New System.Drawing.Point(88, 24)
        Me.nomItemText.Name = "nomItemText"
        Me.nomItemText.Size = New System.Drawing.Size(256, 19)
        Me.nomItemText.TabIndex = 0
        Me.nomItemText.Text = "Fourrures 1"" x 3"" x   8' Lg.  en épinette"
        Me.nomItemText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.nomItemText.WordWrap = False
        '
        'UltraLabel1
        '
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 27)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(56, 16)
        Me.UltraLabel1.TabIndex = 5
        Me.UltraLabel1.Text = "Nom:"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(16, 50)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(72, 16)
        Me.UltraLabel3.TabIndex = 5
        Me.UltraLabel3.Text = "Date modif.:"
        '
        'DateModifText
        '
        Appearance173.BackColor = System.Drawing.Color.White
        Appearance173.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance173.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.DateModifText.Appearance = Appearance173
        Me.DateModifText.BackColor = System.Drawing.Color.White
        Me.DateModifText.Location = New System.Drawing.Point(88, 48)
        Me.DateModifText.Name = "DateModifText"
        Me.DateModifText.ReadOnly = True
        Me.DateModifText.Size = New System.Drawing.Size(88, 19)
        Me.DateModifText.TabIndex = 1
        Me.DateModifText.Text = "10-Mar-06"
        Me.DateModifText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.DateModifText.WordWrap = False
        '
        'UltraLabel2
        '
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(16, 75)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(56, 23)
        Me.UltraLabel2.TabIndex = 5
        Me.UltraLabel2.Text = "Notes:"
        '
        'AjoutBarreItems
        '
        Appearance174.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance174.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance174.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance174.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.AjoutBarreItems.Appearance = Appearance174
        Appearance175.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance175.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.AjoutBarreItems.HotTrackAppearance = Appearance175
        Me.AjoutBarreItems.Location = New System.Drawing.Point(203, 373)
        Me.AjoutBarreItems.Name = "AjoutBarreItems"
        Me.AjoutBarreItems.Size = New System.Drawing.Size(176, 24)
        Me.AjoutBarreItems.TabIndex = 7
        Me.AjoutBarreItems.Text = "Ajouter dans la barre d'items"
        Me.AjoutBarreItems.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutBarreItems.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.AjoutBarreItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.AjoutBarreItems.WrapText = False
        '
        'UltraLabel8
        '
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Location = New System.Drawing.Point(16, 138)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(56, 23)
        Me.UltraLabel8.TabIndex = 5
        Me.UltraLabel8.Text = "Fournit:"
        '
        'FournitQte
        '
        Appearance176.BackColor = System.Drawing.Color.White
        Appearance176.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance176.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Appearance176.TextHAlignAsString = "Right"
        Me.FournitQte.Appearance = Appearance176
        Me.FournitQte.BackColor = System.Drawing.Color.White
        Me.FournitQte.Location = New System.Drawing.Point(88, 135)
        Me.FournitQte.Name = "FournitQte"
        Me.FournitQte.Size = New System.Drawing.Size(64, 19)
        Me.FournitQte.TabIndex = 4
        Me.FournitQte.Tag = 0
        Me.FournitQte.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.FournitQte.WordWrap = False
        '
        'CodeText
        '
        Appearance177.BackColor = System.Drawing.Color.White
        Appearance177.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance177.BorderColor3DBase = System.Drawing.SystemColors.ControlDark
        Me.CodeText.Appearance = Appearance177
        Me.CodeText.BackColor = System.Drawing.Color.White
        Me.CodeText.Location = New System.Drawing.Point(240, 48)
        Me.CodeText.Name = "CodeText"
        Me.CodeText.Size = New System.Drawing.Size(104, 19)
        Me.CodeText.TabIndex = 2
        Me.CodeText.Text = "1153"
        Me.CodeText.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.CodeText.WordWrap = False
        '
        'UltraLabel5
        '
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Location = New System.Drawing.Point(194, 51)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(40, 16)
        Me.UltraLabel5.TabIndex = 5
        Me.UltraLabel5.Text = "Code:"
        '
        'UltraLabel11
        '
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Location = New System.Drawing.Point(17, 188)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(80, 24)
        Me.UltraLabel11.TabIndex = 5
        Me.UltraLabel11.Text = "Coût horaire:"
        '
        'UltraLabel9
        '
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Location = New System.Drawing.Point(16, 163)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(80, 24)
        Me.UltraLabel9.TabIndex = 5
        Me.UltraLabel9.Text = "Temps requis:"
        '
        'TempsUnites
        '
        Appearance178.BorderColor = System.Drawing.Color.FromArgb(127, 157, 185)
        Me.TempsUnites.Appearance = Appearance178
        Appearance179.BackColor = System.Drawing.SystemColors.Control
        Appearance179.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance179.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance179.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.TempsUnites.ButtonAppearance = Appearance179
        Me.TempsUnites.DataMember = "Band 0"
        Me.TempsUnites.DataSource = Me.Unites
        Appearance180.BorderColor = System.Drawing.Color.LightGray
        Me.TempsUnites.DisplayLayout.Appearance = Appearance180
        Me.TempsUnites.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand11.ColHeadersVisible = False
        UltraGridColumn34.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn34.Header.VisiblePosition = 0
        UltraGridColumn34.Width = 86
        UltraGridBand11.Columns.AddRange(New Object() {UltraGridColumn34})
        UltraGridBand11.GroupHeadersVisible = False
        Me.TempsUnites.DisplayLayout.BandsSerializer.Add(UltraGridBand11)
        Me.TempsUnites.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance181.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance181.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance181.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance181.BorderColor = System.Drawing.SystemColors.Window
        Me.TempsUnites.DisplayLayout.GroupByBox.Appearance = Appearance181
        Appearance182.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TempsUnites.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance182
        Me.TempsUnites.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance183.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance183.BackColor2 = System.Drawing.SystemColors.Control
        Appearance183.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance183.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TempsUnites.DisplayLayout.GroupByBox.PromptAppearance = Appearance183
        Me.TempsUnites.DisplayLayout.MaxColScrollRegions = 1
        Me.TempsUnites.DisplayLayout.MaxRowScrollRegions = 1
        Appearance184.BackColor = System.Drawing.SystemColors.Window
        Appearance184.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TempsUnites.DisplayLayout.Override.ActiveCellAppearance = Appearance184
        Appearance185.BackColor = System.Drawing.SystemColors.Window
        Appearance185.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TempsUnites.DisplayLayout.Override.ActiveRowAppearance = Appearance185
        Me.TempsUnites.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.TempsUnites.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance186.BackColor = System.Drawing.SystemColors.Window
        Me.TempsUnites.DisplayLayout.Override.CardAreaAppearance = Appearance186
        Me.TempsUnites.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TempsUnites.DisplayLayout.Override.CellPadding = 0
        Appearance187.BackColor = System.Drawing.SystemColors.Control
        Appearance187.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance187.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance187.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance187.BorderColor = System.Drawing.SystemColors.Window
        Me.TempsUnites.DisplayLayout.Override.GroupByRowAppearance = Appearance187
        Appearance188.BackColor = System.Drawing.SystemColors.Highlight
        Appearance188.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TempsUnites.DisplayLayout.Override.HotTrackCellAppearance = Appearance188
        Me.TempsUnites.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance189.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TempsUnites.DisplayLayout.Override.TemplateAddRowAppearance = Appearance189
        Me.TempsUnites.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.TempsUnites.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TempsUnites.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TempsUnites.DisplayMember = "Column 0"
        Me.TempsUnites.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TempsUnites.Location = New System.Drawing.Point(256, 160)
        Me.TempsUnites.MaxDropDownItems = 55
        Me.TempsUnites.Name = "TempsUnites"
        Me.TempsUnites.Size = New System.Drawing.Size(88, 19)
        Me.TempsUnites.TabIndex = 9
        Me.TempsUnites.Text = "P.C."
        Me.TempsUnites.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TempsUnites.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TempsUnites.ValueMember = "Column 0"
        '
        'Minimize
        '
        Me.Minimize.AcceptsFocus = False
        Me.Minimize.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Appearance190.BackColor = System.Drawing.SystemColors.Control
        Appearance190.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance190.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance190.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance190.Image = 0
        Appearance190.ImageHAlign = Infragistics.Win.HAlign.Center
        Me.Minimize.Appearance = Appearance190
        Me.Minimize.BackColorInternal = System.Drawing.Color.Transparent
        Appearance191.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance191.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance191.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.Minimize.HotTrackAppearance = Appearance191
        Me.Minimize.ImageList = Me.ImagesBarreMin
        Me.Minimize.ImageSize = New System.Drawing.Size(256, 16)
        Me.Minimize.Location = New System.Drawing.Point(84, 668)
        Me.Minimize.Name = "Minimize"
        Me.Minimize.Size = New System.Drawing.Size(972, 16)
        Me.Minimize.TabIndex = 28
        Me.Minimize.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.Minimize.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Minimize.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Minimize.Visible = False
        '
        '_frmPrin_Toolbars_Dock_Area_Bottom
        '
        Me._frmPrin_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrin_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmPrin_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmPrin_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrin_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 508)
        Me._frmPrin_Toolbars_Dock_Area_Bottom.Name = "_frmPrin_Toolbars_Dock_Area_Bottom"
        Me._frmPrin_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1093, 0)
        '
        '_frmPrin_Toolbars_Dock_Area_Left
        '
        Me._frmPrin_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrin_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmPrin_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmPrin_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrin_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._frmPrin_Toolbars_Dock_Area_Left.Name = "_frmPrin_Toolbars_Dock_Area_Left"
        Me._frmPrin_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 508)
        '
        '_frmPrin_Toolbars_Dock_Area_Right
        '
        Me._frmPrin_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrin_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmPrin_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmPrin_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrin_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1093, 0)
        Me._frmPrin_Toolbars_Dock_Area_Right.Name = "_frmPrin_Toolbars_Dock_Area_Right"
        Me._frmPrin_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 508)
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.11037!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.44482!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.44482!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 405.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.UltraGroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.UltraGroupBox3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ProprietesGroup, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.UltraGroupBox2, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 508.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1093, 508)
        Me.TableLayoutPanel1.TabIndex = 32
        '
        'AjoutItem2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1093, 508)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Minimize)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Location = New System.Drawing.Point(3, 3)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(2048, 1000)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1020, 228)
        Me.Name = "AjoutItem2"
        Me.Text = "Items"
        CType(Me.TypeCoutsCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeCouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitesCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Unites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QteCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoutsItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SousCategData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoriesData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemsData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeActivites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitesMesure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.CategoriesList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.SousCategList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        CType(Me.SearchTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EntreeCodeText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProprietesGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ProprietesGroup.ResumeLayout(False)
        Me.ProprietesGroup.PerformLayout()
        CType(Me.FournitUnites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RouleauxPlanchesEtc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitesMat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        Me.UltraGroupBox4.PerformLayout()
        CType(Me.TableauCouts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeActivitesCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitesMesureCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoutHoraire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempsNbHeuresParUni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotesText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nomItemText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateModifText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FournitQte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempsUnites, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
