Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc
Partial Class FormePiece
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormePiece))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton4 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("formeAuto")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Image")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("nom")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("formeAuto")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Image")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("nom")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton5 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton6 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton7 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton8 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Visible")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Locked")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LockedBool")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nom")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Longueur")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LongueurPi")
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LongueurPo")
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Angle")
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LongueurM")
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Visible")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Locked")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("LockedBool")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Nom")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Longueur")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("LongueurM")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("LongueurPi")
        Dim UltraDataColumn11 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("LongueurPo")
        Dim UltraDataColumn12 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Angle")
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn13 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton9 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraDataColumn14 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance136 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance137 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance138 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance139 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance140 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance141 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance142 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance143 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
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
        Dim Appearance156 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance157 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance158 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance159 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance162 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MenuPrincipal")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("BarreOutils")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FormePiece")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DeplacerMur")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SupprimerMur")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MursExt")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MursInsono")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MursIntNC")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Select")
        Dim ControlContainerTool1 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("ComboContainer")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ImporterShape")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Maximize")
        Dim Appearance163 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FormePiece")
        Dim Appearance164 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DeplacerMur")
        Dim Appearance165 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SupprimerMur")
        Dim Appearance166 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Select")
        Dim Appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MursExt")
        Dim Appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ControlContainerTool2 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("ComboContainer")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aide")
        Dim Appearance169 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Maximize")
        Dim Appearance170 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ButtonTool1")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ImporterShape")
        Dim Appearance171 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MursInsono")
        Dim Appearance172 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MursIntNC")
        Dim Appearance173 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.surfacePlancher = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.surfacePlafond = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.surfaceMurs = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.perimetre = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.aju_surfacePlancher = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.CalcuImages = New System.Windows.Forms.ImageList(Me.components)
        Me.aju_surfacePlafond = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.aju_surfaceMurs = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.aju_perimetre = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.PlusAjuPlafond = New Infragistics.Win.Misc.UltraButton
        Me.PlusAjuPlancher = New Infragistics.Win.Misc.UltraButton
        Me.PlusAjuMurs = New Infragistics.Win.Misc.UltraButton
        Me.MoinsAjuMurs = New Infragistics.Win.Misc.UltraButton
        Me.PlusAjuPerimetre = New Infragistics.Win.Misc.UltraButton
        Me.MoinsAjuPlancher = New Infragistics.Win.Misc.UltraButton
        Me.MoinsAjuPlafond = New Infragistics.Win.Misc.UltraButton
        Me.MoinsAjuPerimetre = New Infragistics.Win.Misc.UltraButton
        Me.TypeFormeCombo = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.typesForme = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.IconesOutils = New System.Windows.Forms.ImageList(Me.components)
        Me._frmPrin_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmPrin_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmPrin_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmPrin_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.PanelD3D = New System.Windows.Forms.Panel
        Me.ZoomInBouton = New Infragistics.Win.Misc.UltraButton
        Me.ZoomOutBouton = New Infragistics.Win.Misc.UltraButton
        Me.PanUpBouton = New Infragistics.Win.Misc.UltraButton
        Me.PanLeftBouton = New Infragistics.Win.Misc.UltraButton
        Me.PanRightBouton = New Infragistics.Win.Misc.UltraButton
        Me.PanDownBouton = New Infragistics.Win.Misc.UltraButton
        Me.CancelDernierMur = New Infragistics.Win.Misc.UltraButton
        Me.LongueurConstruction = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.GroupResultats = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Hauteur = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.MursInt = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.MursIsol = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.MursInsono = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel22 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel23 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel24 = New Infragistics.Win.Misc.UltraLabel
        Me.LongMursGroup = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.MursTableau = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.MursData = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.PanelBas = New System.Windows.Forms.Panel
        Me.SelectRapideGrp = New Infragistics.Win.Misc.UltraGroupBox
        Me.PlafondComplet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.MursInsonoComplet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.PlancherComplet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.MursExtComplet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.MursComplet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.SelectionGrp = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.CheckPlancher = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.CheckPlafond = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.SelectionSurface = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.SetLieuSurface = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.DescriptionSurface = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Lieux = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.SetLieuPerimetre = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.SelectionPerimetre = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.DescriptionPerimetre = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.SetLieuCustom = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.SelectionCustom = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UnitesCustom = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Unites = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.DescriptionCustom = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.ExcavationGrp = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.SurfaceExcavMathText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.SurfaceExcavText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel
        Me.ErreurSurfaceText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraGroupBox5 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel
        Me.ErreurPeriText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.PerimetreExcavMathText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel
        Me.PerimetreExcavText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel21 = New Infragistics.Win.Misc.UltraLabel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Locks = New System.Windows.Forms.ImageList(Me.components)
        Me.FormesImages = New System.Windows.Forms.ImageList(Me.components)
        Me.Annuler = New Infragistics.Win.Misc.UltraButton
        Me.HandPan = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.surfacePlancher, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.surfacePlafond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.surfaceMurs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.perimetre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.aju_surfacePlancher, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aju_surfacePlafond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aju_surfaceMurs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aju_perimetre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeFormeCombo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.typesForme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelD3D.SuspendLayout()
        CType(Me.LongueurConstruction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupResultats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupResultats.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.UltraTabSharedControlsPage1.SuspendLayout()
        CType(Me.Hauteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MursInt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MursIsol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MursInsono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LongMursGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LongMursGroup.SuspendLayout()
        CType(Me.MursTableau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MursData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBas.SuspendLayout()
        CType(Me.SelectRapideGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SelectRapideGrp.SuspendLayout()
        CType(Me.SelectionGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SelectionGrp.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.SelectionSurface, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescriptionSurface, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lieux, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.SelectionPerimetre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescriptionPerimetre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.SelectionCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitesCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Unites, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescriptionCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExcavationGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExcavationGrp.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.SurfaceExcavMathText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SurfaceExcavText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErreurSurfaceText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox5.SuspendLayout()
        CType(Me.ErreurPeriText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PerimetreExcavMathText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PerimetreExcavText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.surfacePlancher)
        Me.UltraTabPageControl1.Controls.Add(Me.surfacePlafond)
        Me.UltraTabPageControl1.Controls.Add(Me.surfaceMurs)
        Me.UltraTabPageControl1.Controls.Add(Me.perimetre)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(192, 134)
        '
        'surfacePlancher
        '
        Me.surfacePlancher.AccessibleName = "surfacePlancher"
        Appearance1.BackColor = System.Drawing.Color.White
        Me.surfacePlancher.Appearance = Appearance1
        Me.surfacePlancher.AutoSize = False
        Me.surfacePlancher.BackColor = System.Drawing.Color.White
        Me.surfacePlancher.Location = New System.Drawing.Point(60, 8)
        Me.surfacePlancher.Name = "surfacePlancher"
        Me.surfacePlancher.ReadOnly = True
        Me.surfacePlancher.Size = New System.Drawing.Size(120, 24)
        Me.surfacePlancher.TabIndex = 3
        Me.surfacePlancher.WordWrap = False
        '
        'surfacePlafond
        '
        Me.surfacePlafond.AccessibleName = "surfacePlafond"
        Appearance2.BackColor = System.Drawing.Color.White
        Me.surfacePlafond.Appearance = Appearance2
        Me.surfacePlafond.AutoSize = False
        Me.surfacePlafond.BackColor = System.Drawing.Color.White
        Me.surfacePlafond.Location = New System.Drawing.Point(60, 40)
        Me.surfacePlafond.Name = "surfacePlafond"
        Me.surfacePlafond.ReadOnly = True
        Me.surfacePlafond.Size = New System.Drawing.Size(120, 24)
        Me.surfacePlafond.TabIndex = 3
        Me.surfacePlafond.WordWrap = False
        '
        'surfaceMurs
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Me.surfaceMurs.Appearance = Appearance3
        Me.surfaceMurs.AutoSize = False
        Me.surfaceMurs.BackColor = System.Drawing.Color.White
        Me.surfaceMurs.Location = New System.Drawing.Point(60, 72)
        Me.surfaceMurs.Name = "surfaceMurs"
        Me.surfaceMurs.ReadOnly = True
        Me.surfaceMurs.Size = New System.Drawing.Size(120, 24)
        Me.surfaceMurs.TabIndex = 3
        Me.surfaceMurs.WordWrap = False
        '
        'perimetre
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Me.perimetre.Appearance = Appearance4
        Me.perimetre.AutoSize = False
        Me.perimetre.BackColor = System.Drawing.Color.White
        Me.perimetre.Location = New System.Drawing.Point(60, 104)
        Me.perimetre.Name = "perimetre"
        Me.perimetre.ReadOnly = True
        Me.perimetre.Size = New System.Drawing.Size(120, 24)
        Me.perimetre.TabIndex = 3
        Me.perimetre.WordWrap = False
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(4, 40)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(80, 32)
        Me.UltraLabel3.TabIndex = 2
        Me.UltraLabel3.Text = "Surface (plafond):"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(4, 72)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(80, 32)
        Me.UltraLabel4.TabIndex = 2
        Me.UltraLabel4.Text = "Surface (murs):"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Location = New System.Drawing.Point(4, 104)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(80, 32)
        Me.UltraLabel5.TabIndex = 2
        Me.UltraLabel5.Text = "Périmètre:"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(4, 8)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(80, 32)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "Surface (plancher):"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.aju_surfacePlancher)
        Me.UltraTabPageControl2.Controls.Add(Me.aju_surfacePlafond)
        Me.UltraTabPageControl2.Controls.Add(Me.aju_surfaceMurs)
        Me.UltraTabPageControl2.Controls.Add(Me.aju_perimetre)
        Me.UltraTabPageControl2.Controls.Add(Me.PlusAjuPlafond)
        Me.UltraTabPageControl2.Controls.Add(Me.PlusAjuPlancher)
        Me.UltraTabPageControl2.Controls.Add(Me.PlusAjuMurs)
        Me.UltraTabPageControl2.Controls.Add(Me.MoinsAjuMurs)
        Me.UltraTabPageControl2.Controls.Add(Me.PlusAjuPerimetre)
        Me.UltraTabPageControl2.Controls.Add(Me.MoinsAjuPlancher)
        Me.UltraTabPageControl2.Controls.Add(Me.MoinsAjuPlafond)
        Me.UltraTabPageControl2.Controls.Add(Me.MoinsAjuPerimetre)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(192, 134)
        '
        'aju_surfacePlancher
        '
        Me.aju_surfacePlancher.AccessibleName = "aju_surfacePlancher"
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.aju_surfacePlancher.Appearance = Appearance5
        Me.aju_surfacePlancher.AutoSize = False
        Me.aju_surfacePlancher.BackColor = System.Drawing.Color.White
        Appearance6.Image = 0
        EditorButton1.Appearance = Appearance6
        EditorButton1.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Me.aju_surfacePlancher.ButtonsRight.Add(EditorButton1)
        Me.aju_surfacePlancher.ImageList = Me.CalcuImages
        Me.aju_surfacePlancher.Location = New System.Drawing.Point(108, 8)
        Me.aju_surfacePlancher.Name = "aju_surfacePlancher"
        Me.aju_surfacePlancher.Size = New System.Drawing.Size(80, 24)
        Me.aju_surfacePlancher.TabIndex = 15
        Me.aju_surfacePlancher.Text = "5,5444 pi ²"
        Me.aju_surfacePlancher.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.aju_surfacePlancher.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.aju_surfacePlancher.WordWrap = False
        '
        'CalcuImages
        '
        Me.CalcuImages.ImageStream = CType(resources.GetObject("CalcuImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.CalcuImages.TransparentColor = System.Drawing.Color.Transparent
        Me.CalcuImages.Images.SetKeyName(0, "")
        Me.CalcuImages.Images.SetKeyName(1, "")
        '
        'aju_surfacePlafond
        '
        Me.aju_surfacePlafond.AccessibleName = "aju_surfacePlafond"
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.aju_surfacePlafond.Appearance = Appearance7
        Me.aju_surfacePlafond.AutoSize = False
        Me.aju_surfacePlafond.BackColor = System.Drawing.Color.White
        Appearance8.Image = 0
        EditorButton2.Appearance = Appearance8
        EditorButton2.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Me.aju_surfacePlafond.ButtonsRight.Add(EditorButton2)
        Me.aju_surfacePlafond.ImageList = Me.CalcuImages
        Me.aju_surfacePlafond.Location = New System.Drawing.Point(108, 40)
        Me.aju_surfacePlafond.Name = "aju_surfacePlafond"
        Me.aju_surfacePlafond.Size = New System.Drawing.Size(80, 24)
        Me.aju_surfacePlafond.TabIndex = 16
        Me.aju_surfacePlafond.Text = "0 pi ²"
        Me.aju_surfacePlafond.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.aju_surfacePlafond.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.aju_surfacePlafond.WordWrap = False
        '
        'aju_surfaceMurs
        '
        Me.aju_surfaceMurs.AccessibleName = "aju_surfaceMurs"
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.aju_surfaceMurs.Appearance = Appearance9
        Me.aju_surfaceMurs.AutoSize = False
        Me.aju_surfaceMurs.BackColor = System.Drawing.Color.White
        Appearance10.Image = 0
        EditorButton3.Appearance = Appearance10
        EditorButton3.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Me.aju_surfaceMurs.ButtonsRight.Add(EditorButton3)
        Me.aju_surfaceMurs.ImageList = Me.CalcuImages
        Me.aju_surfaceMurs.Location = New System.Drawing.Point(108, 72)
        Me.aju_surfaceMurs.Name = "aju_surfaceMurs"
        Me.aju_surfaceMurs.Size = New System.Drawing.Size(80, 24)
        Me.aju_surfaceMurs.TabIndex = 13
        Me.aju_surfaceMurs.Text = "- 100 pi ²"
        Me.aju_surfaceMurs.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.aju_surfaceMurs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.aju_surfaceMurs.WordWrap = False
        '
        'aju_perimetre
        '
        Me.aju_perimetre.AccessibleName = "aju_perimetre"
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.aju_perimetre.Appearance = Appearance11
        Me.aju_perimetre.AutoSize = False
        Me.aju_perimetre.BackColor = System.Drawing.Color.White
        Appearance12.Image = 0
        EditorButton4.Appearance = Appearance12
        EditorButton4.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Me.aju_perimetre.ButtonsRight.Add(EditorButton4)
        Me.aju_perimetre.ImageList = Me.CalcuImages
        Me.aju_perimetre.Location = New System.Drawing.Point(108, 104)
        Me.aju_perimetre.Name = "aju_perimetre"
        Me.aju_perimetre.Size = New System.Drawing.Size(80, 24)
        Me.aju_perimetre.TabIndex = 14
        Me.aju_perimetre.Text = "+ 200 pi "
        Me.aju_perimetre.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.aju_perimetre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.aju_perimetre.WordWrap = False
        '
        'PlusAjuPlafond
        '
        Me.PlusAjuPlafond.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.PlusAjuPlafond.Location = New System.Drawing.Point(60, 40)
        Me.PlusAjuPlafond.Name = "PlusAjuPlafond"
        Me.PlusAjuPlafond.Size = New System.Drawing.Size(24, 24)
        Me.PlusAjuPlafond.TabIndex = 12
        Me.PlusAjuPlafond.Text = "+"
        Me.PlusAjuPlafond.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PlusAjuPlafond.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PlusAjuPlancher
        '
        Me.PlusAjuPlancher.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.PlusAjuPlancher.Location = New System.Drawing.Point(60, 8)
        Me.PlusAjuPlancher.Name = "PlusAjuPlancher"
        Me.PlusAjuPlancher.Size = New System.Drawing.Size(24, 24)
        Me.PlusAjuPlancher.TabIndex = 12
        Me.PlusAjuPlancher.Text = "+"
        Me.PlusAjuPlancher.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PlusAjuPlancher.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PlusAjuMurs
        '
        Me.PlusAjuMurs.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.PlusAjuMurs.Location = New System.Drawing.Point(60, 72)
        Me.PlusAjuMurs.Name = "PlusAjuMurs"
        Me.PlusAjuMurs.Size = New System.Drawing.Size(24, 24)
        Me.PlusAjuMurs.TabIndex = 12
        Me.PlusAjuMurs.Text = "+"
        Me.PlusAjuMurs.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PlusAjuMurs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'MoinsAjuMurs
        '
        Me.MoinsAjuMurs.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.MoinsAjuMurs.Location = New System.Drawing.Point(84, 72)
        Me.MoinsAjuMurs.Name = "MoinsAjuMurs"
        Me.MoinsAjuMurs.Size = New System.Drawing.Size(24, 24)
        Me.MoinsAjuMurs.TabIndex = 12
        Me.MoinsAjuMurs.Text = "-"
        Me.MoinsAjuMurs.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MoinsAjuMurs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PlusAjuPerimetre
        '
        Me.PlusAjuPerimetre.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.PlusAjuPerimetre.Location = New System.Drawing.Point(60, 104)
        Me.PlusAjuPerimetre.Name = "PlusAjuPerimetre"
        Me.PlusAjuPerimetre.Size = New System.Drawing.Size(24, 24)
        Me.PlusAjuPerimetre.TabIndex = 12
        Me.PlusAjuPerimetre.Text = "+"
        Me.PlusAjuPerimetre.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PlusAjuPerimetre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'MoinsAjuPlancher
        '
        Me.MoinsAjuPlancher.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.MoinsAjuPlancher.Location = New System.Drawing.Point(84, 8)
        Me.MoinsAjuPlancher.Name = "MoinsAjuPlancher"
        Me.MoinsAjuPlancher.Size = New System.Drawing.Size(24, 24)
        Me.MoinsAjuPlancher.TabIndex = 12
        Me.MoinsAjuPlancher.Text = "-"
        Me.MoinsAjuPlancher.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MoinsAjuPlancher.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'MoinsAjuPlafond
        '
        Me.MoinsAjuPlafond.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.MoinsAjuPlafond.Location = New System.Drawing.Point(84, 40)
        Me.MoinsAjuPlafond.Name = "MoinsAjuPlafond"
        Me.MoinsAjuPlafond.Size = New System.Drawing.Size(24, 24)
        Me.MoinsAjuPlafond.TabIndex = 12
        Me.MoinsAjuPlafond.Text = "-"
        Me.MoinsAjuPlafond.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MoinsAjuPlafond.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'MoinsAjuPerimetre
        '
        Me.MoinsAjuPerimetre.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.MoinsAjuPerimetre.Location = New System.Drawing.Point(84, 104)
        Me.MoinsAjuPerimetre.Name = "MoinsAjuPerimetre"
        Me.MoinsAjuPerimetre.Size = New System.Drawing.Size(24, 24)
        Me.MoinsAjuPerimetre.TabIndex = 12
        Me.MoinsAjuPerimetre.Text = "-"
        Me.MoinsAjuPerimetre.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MoinsAjuPerimetre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'TypeFormeCombo
        '
        Me.TypeFormeCombo.AccessibleName = "TypeFormeCombo"
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.TypeFormeCombo.Appearance = Appearance13
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.TypeFormeCombo.ButtonAppearance = Appearance14
        Me.TypeFormeCombo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.TypeFormeCombo.DataMember = "Band 0"
        Me.TypeFormeCombo.DataSource = Me.typesForme
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BorderColor = System.Drawing.Color.LightGray
        Me.TypeFormeCombo.DisplayLayout.Appearance = Appearance15
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.Header.VisiblePosition = 1
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(64, 64)
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn2.Width = 87
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3})
        UltraGridBand1.GroupHeadersVisible = False
        Appearance16.TextHAlignAsString = "Center"
        UltraGridBand1.Override.CellAppearance = Appearance16
        UltraGridBand1.UseRowLayout = True
        Me.TypeFormeCombo.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.TypeFormeCombo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance17.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance17.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeFormeCombo.DisplayLayout.GroupByBox.Appearance = Appearance17
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeFormeCombo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance18
        Me.TypeFormeCombo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance19.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance19.BackColor2 = System.Drawing.SystemColors.Control
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypeFormeCombo.DisplayLayout.GroupByBox.PromptAppearance = Appearance19
        Me.TypeFormeCombo.DisplayLayout.MaxColScrollRegions = 1
        Me.TypeFormeCombo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Appearance20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TypeFormeCombo.DisplayLayout.Override.ActiveCellAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Appearance21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TypeFormeCombo.DisplayLayout.Override.ActiveRowAppearance = Appearance21
        Me.TypeFormeCombo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.TypeFormeCombo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance22.BackColor = System.Drawing.SystemColors.Window
        Me.TypeFormeCombo.DisplayLayout.Override.CardAreaAppearance = Appearance22
        Me.TypeFormeCombo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TypeFormeCombo.DisplayLayout.Override.CellPadding = 0
        Appearance23.BackColor = System.Drawing.SystemColors.Control
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance23.BorderColor = System.Drawing.SystemColors.Window
        Me.TypeFormeCombo.DisplayLayout.Override.GroupByRowAppearance = Appearance23
        Me.TypeFormeCombo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TypeFormeCombo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance24
        Me.TypeFormeCombo.DisplayLayout.Scrollbars = CType(2, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.TypeFormeCombo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TypeFormeCombo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TypeFormeCombo.DisplayMember = "formeAuto"
        Me.TypeFormeCombo.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.TypeFormeCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeFormeCombo.Location = New System.Drawing.Point(280, 8)
        Me.TypeFormeCombo.MaxDropDownItems = 55
        Me.TypeFormeCombo.Name = "TypeFormeCombo"
        Me.TypeFormeCombo.Size = New System.Drawing.Size(98, 20)
        Me.TypeFormeCombo.TabIndex = 40
        Me.TypeFormeCombo.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TypeFormeCombo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TypeFormeCombo.ValueMember = "formeAuto"
        '
        'typesForme
        '
        UltraDataColumn2.DataType = GetType(System.Drawing.Bitmap)
        Me.typesForme.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3})
        Me.typesForme.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"formeAuto", "Formes auto.", "nom", "Carré"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"formeAuto", "Formes auto.", "nom", "ExtHaut"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"formeAuto", "Formes auto.", "nom", "ExtDroit"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"formeAuto", "Formes auto.", "nom", "ExtBas"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"formeAuto", "Formes auto.", "nom", "ExtGauche"})})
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
        '_frmPrin_Toolbars_Dock_Area_Top
        '
        Me._frmPrin_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrin_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer))
        Me._frmPrin_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmPrin_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrin_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmPrin_Toolbars_Dock_Area_Top.Name = "_frmPrin_Toolbars_Dock_Area_Top"
        Me._frmPrin_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(768, 43)
        Me._frmPrin_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmPrin_Toolbars_Dock_Area_Bottom
        '
        Me._frmPrin_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrin_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer))
        Me._frmPrin_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmPrin_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrin_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 705)
        Me._frmPrin_Toolbars_Dock_Area_Bottom.Name = "_frmPrin_Toolbars_Dock_Area_Bottom"
        Me._frmPrin_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(768, 0)
        Me._frmPrin_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmPrin_Toolbars_Dock_Area_Left
        '
        Me._frmPrin_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrin_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer))
        Me._frmPrin_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmPrin_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrin_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 43)
        Me._frmPrin_Toolbars_Dock_Area_Left.Name = "_frmPrin_Toolbars_Dock_Area_Left"
        Me._frmPrin_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 662)
        Me._frmPrin_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmPrin_Toolbars_Dock_Area_Right
        '
        Me._frmPrin_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPrin_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer))
        Me._frmPrin_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmPrin_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPrin_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(768, 43)
        Me._frmPrin_Toolbars_Dock_Area_Right.Name = "_frmPrin_Toolbars_Dock_Area_Right"
        Me._frmPrin_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 662)
        Me._frmPrin_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'PanelD3D
        '
        Me.PanelD3D.BackColor = System.Drawing.Color.DarkBlue
        Me.PanelD3D.Controls.Add(Me.ZoomInBouton)
        Me.PanelD3D.Controls.Add(Me.ZoomOutBouton)
        Me.PanelD3D.Controls.Add(Me.PanUpBouton)
        Me.PanelD3D.Controls.Add(Me.PanLeftBouton)
        Me.PanelD3D.Controls.Add(Me.PanRightBouton)
        Me.PanelD3D.Controls.Add(Me.PanDownBouton)
        Me.PanelD3D.Controls.Add(Me.CancelDernierMur)
        Me.PanelD3D.Controls.Add(Me.LongueurConstruction)
        Me.PanelD3D.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelD3D.Location = New System.Drawing.Point(0, 43)
        Me.PanelD3D.Name = "PanelD3D"
        Me.PanelD3D.Size = New System.Drawing.Size(768, 400)
        Me.PanelD3D.TabIndex = 8
        '
        'ZoomInBouton
        '
        Me.ZoomInBouton.AcceptsFocus = False
        Me.ZoomInBouton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.ZoomInBouton.Appearance = Appearance25
        Me.ZoomInBouton.BackColorInternal = System.Drawing.Color.White
        Appearance26.BorderColor = System.Drawing.Color.Aqua
        Me.ZoomInBouton.HotTrackAppearance = Appearance26
        Me.ZoomInBouton.Location = New System.Drawing.Point(708, 364)
        Me.ZoomInBouton.Name = "ZoomInBouton"
        Me.ZoomInBouton.ShapeImage = CType(resources.GetObject("ZoomInBouton.ShapeImage"), System.Drawing.Image)
        Me.ZoomInBouton.ShowFocusRect = False
        Me.ZoomInBouton.ShowOutline = False
        Me.ZoomInBouton.Size = New System.Drawing.Size(16, 16)
        Me.ZoomInBouton.TabIndex = 1
        Me.ZoomInBouton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.ZoomInBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ZoomInBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ZoomOutBouton
        '
        Me.ZoomOutBouton.AcceptsFocus = False
        Me.ZoomOutBouton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.ZoomOutBouton.Appearance = Appearance27
        Me.ZoomOutBouton.BackColorInternal = System.Drawing.Color.White
        Appearance28.BorderColor = System.Drawing.Color.Aqua
        Me.ZoomOutBouton.HotTrackAppearance = Appearance28
        Me.ZoomOutBouton.Location = New System.Drawing.Point(708, 380)
        Me.ZoomOutBouton.Name = "ZoomOutBouton"
        Me.ZoomOutBouton.ShapeImage = CType(resources.GetObject("ZoomOutBouton.ShapeImage"), System.Drawing.Image)
        Me.ZoomOutBouton.ShowFocusRect = False
        Me.ZoomOutBouton.ShowOutline = False
        Me.ZoomOutBouton.Size = New System.Drawing.Size(16, 16)
        Me.ZoomOutBouton.TabIndex = 1
        Me.ZoomOutBouton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.ZoomOutBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.ZoomOutBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PanUpBouton
        '
        Me.PanUpBouton.AcceptsFocus = False
        Me.PanUpBouton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.PanUpBouton.Appearance = Appearance29
        Me.PanUpBouton.BackColorInternal = System.Drawing.Color.White
        Appearance30.BorderColor = System.Drawing.Color.Aqua
        Me.PanUpBouton.HotTrackAppearance = Appearance30
        Me.PanUpBouton.Location = New System.Drawing.Point(740, 364)
        Me.PanUpBouton.Name = "PanUpBouton"
        Me.PanUpBouton.ShapeImage = CType(resources.GetObject("PanUpBouton.ShapeImage"), System.Drawing.Image)
        Me.PanUpBouton.ShowFocusRect = False
        Me.PanUpBouton.ShowOutline = False
        Me.PanUpBouton.Size = New System.Drawing.Size(16, 16)
        Me.PanUpBouton.TabIndex = 1
        Me.PanUpBouton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PanUpBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.PanUpBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PanLeftBouton
        '
        Me.PanLeftBouton.AcceptsFocus = False
        Me.PanLeftBouton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.PanLeftBouton.Appearance = Appearance31
        Me.PanLeftBouton.BackColorInternal = System.Drawing.Color.White
        Appearance32.BorderColor = System.Drawing.Color.Aqua
        Me.PanLeftBouton.HotTrackAppearance = Appearance32
        Me.PanLeftBouton.Location = New System.Drawing.Point(732, 372)
        Me.PanLeftBouton.Name = "PanLeftBouton"
        Me.PanLeftBouton.ShapeImage = CType(resources.GetObject("PanLeftBouton.ShapeImage"), System.Drawing.Image)
        Me.PanLeftBouton.ShowFocusRect = False
        Me.PanLeftBouton.ShowOutline = False
        Me.PanLeftBouton.Size = New System.Drawing.Size(16, 16)
        Me.PanLeftBouton.TabIndex = 1
        Me.PanLeftBouton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PanLeftBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.PanLeftBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PanRightBouton
        '
        Me.PanRightBouton.AcceptsFocus = False
        Me.PanRightBouton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.PanRightBouton.Appearance = Appearance33
        Me.PanRightBouton.BackColorInternal = System.Drawing.Color.White
        Appearance34.BorderColor = System.Drawing.Color.Aqua
        Me.PanRightBouton.HotTrackAppearance = Appearance34
        Me.PanRightBouton.Location = New System.Drawing.Point(748, 372)
        Me.PanRightBouton.Name = "PanRightBouton"
        Me.PanRightBouton.ShapeImage = CType(resources.GetObject("PanRightBouton.ShapeImage"), System.Drawing.Image)
        Me.PanRightBouton.ShowFocusRect = False
        Me.PanRightBouton.ShowOutline = False
        Me.PanRightBouton.Size = New System.Drawing.Size(16, 16)
        Me.PanRightBouton.TabIndex = 1
        Me.PanRightBouton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PanRightBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.PanRightBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PanDownBouton
        '
        Me.PanDownBouton.AcceptsFocus = False
        Me.PanDownBouton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.PanDownBouton.Appearance = Appearance35
        Me.PanDownBouton.BackColorInternal = System.Drawing.Color.White
        Appearance36.BorderColor = System.Drawing.Color.Aqua
        Me.PanDownBouton.HotTrackAppearance = Appearance36
        Me.PanDownBouton.Location = New System.Drawing.Point(740, 380)
        Me.PanDownBouton.Name = "PanDownBouton"
        Me.PanDownBouton.ShapeImage = CType(resources.GetObject("PanDownBouton.ShapeImage"), System.Drawing.Image)
        Me.PanDownBouton.ShowFocusRect = False
        Me.PanDownBouton.ShowOutline = False
        Me.PanDownBouton.Size = New System.Drawing.Size(16, 16)
        Me.PanDownBouton.TabIndex = 1
        Me.PanDownBouton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.PanDownBouton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.PanDownBouton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CancelDernierMur
        '
        Me.CancelDernierMur.AcceptsFocus = False
        Me.CancelDernierMur.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BorderColor = System.Drawing.Color.Transparent
        Appearance37.Image = resources.GetObject("Appearance49.Image")
        Me.CancelDernierMur.Appearance = Appearance37
        Me.CancelDernierMur.BackColorInternal = System.Drawing.Color.Transparent
        Me.CancelDernierMur.ImageSize = New System.Drawing.Size(24, 24)
        Me.CancelDernierMur.Location = New System.Drawing.Point(676, 372)
        Me.CancelDernierMur.Name = "CancelDernierMur"
        Me.CancelDernierMur.ShowFocusRect = False
        Me.CancelDernierMur.ShowOutline = False
        Me.CancelDernierMur.Size = New System.Drawing.Size(24, 24)
        Me.CancelDernierMur.TabIndex = 1
        Me.CancelDernierMur.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.CancelDernierMur.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.CancelDernierMur.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'LongueurConstruction
        '
        Me.LongueurConstruction.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LongueurConstruction.AutoSize = False
        Me.LongueurConstruction.Location = New System.Drawing.Point(544, 373)
        Me.LongueurConstruction.Name = "LongueurConstruction"
        Me.LongueurConstruction.Size = New System.Drawing.Size(120, 19)
        Me.LongueurConstruction.TabIndex = 10
        Me.LongueurConstruction.TabStop = False
        Me.LongueurConstruction.Tag = ""
        Me.LongueurConstruction.Visible = False
        '
        'GroupResultats
        '
        Me.GroupResultats.Controls.Add(Me.UltraTabControl1)
        Me.GroupResultats.Controls.Add(Me.Hauteur)
        Me.GroupResultats.Controls.Add(Me.UltraLabel6)
        Me.GroupResultats.Controls.Add(Me.MursInt)
        Me.GroupResultats.Controls.Add(Me.MursIsol)
        Me.GroupResultats.Controls.Add(Me.MursInsono)
        Me.GroupResultats.Controls.Add(Me.UltraLabel22)
        Me.GroupResultats.Controls.Add(Me.UltraLabel23)
        Me.GroupResultats.Controls.Add(Me.UltraLabel24)
        Me.GroupResultats.Location = New System.Drawing.Point(0, 0)
        Me.GroupResultats.Name = "GroupResultats"
        Me.GroupResultats.Size = New System.Drawing.Size(216, 256)
        Me.GroupResultats.TabIndex = 23
        Me.GroupResultats.Text = "Résultats de la division au complet"
        Me.GroupResultats.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Location = New System.Drawing.Point(8, 94)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.UltraLabel3, Me.UltraLabel4, Me.UltraLabel5, Me.UltraLabel2})
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(196, 160)
        Me.UltraTabControl1.TabIndex = 17
        UltraTab1.Key = "Résultats"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Résultats"
        UltraTab2.Key = "Ajustements"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Ajustements"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraLabel4)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraLabel5)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.UltraLabel2)
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(192, 134)
        '
        'Hauteur
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Hauteur.Appearance = Appearance38
        Me.Hauteur.AutoSize = False
        Me.Hauteur.BackColor = System.Drawing.Color.White
        Appearance39.Image = 0
        EditorButton5.Appearance = Appearance39
        EditorButton5.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        EditorButton5.Visible = False
        Me.Hauteur.ButtonsRight.Add(EditorButton5)
        Me.Hauteur.ImageList = Me.CalcuImages
        Me.Hauteur.Location = New System.Drawing.Point(72, 24)
        Me.Hauteur.Name = "Hauteur"
        Me.Hauteur.Size = New System.Drawing.Size(120, 17)
        Me.Hauteur.TabIndex = 10
        Me.Hauteur.Tag = "8"
        Me.Hauteur.Text = "8,00 pi"
        Me.Hauteur.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.Hauteur.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Hauteur.WordWrap = False
        '
        'UltraLabel6
        '
        Appearance40.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance40
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(48, 17)
        Me.UltraLabel6.TabIndex = 11
        Me.UltraLabel6.Text = "Hauteur:"
        '
        'MursInt
        '
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.MursInt.Appearance = Appearance41
        Me.MursInt.AutoSize = False
        Me.MursInt.BackColor = System.Drawing.Color.White
        Appearance42.Image = 0
        EditorButton6.Appearance = Appearance42
        EditorButton6.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        EditorButton6.Visible = False
        Me.MursInt.ButtonsRight.Add(EditorButton6)
        Me.MursInt.ImageList = Me.CalcuImages
        Me.MursInt.Location = New System.Drawing.Point(72, 40)
        Me.MursInt.Name = "MursInt"
        Me.MursInt.Size = New System.Drawing.Size(120, 17)
        Me.MursInt.TabIndex = 10
        Me.MursInt.Tag = "0"
        Me.MursInt.Text = "0,00 pi"
        Me.MursInt.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MursInt.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.MursInt.WordWrap = False
        '
        'MursIsol
        '
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.MursIsol.Appearance = Appearance43
        Me.MursIsol.AutoSize = False
        Me.MursIsol.BackColor = System.Drawing.Color.White
        Appearance44.Image = 0
        EditorButton7.Appearance = Appearance44
        EditorButton7.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        EditorButton7.Visible = False
        Me.MursIsol.ButtonsRight.Add(EditorButton7)
        Me.MursIsol.ImageList = Me.CalcuImages
        Me.MursIsol.Location = New System.Drawing.Point(72, 56)
        Me.MursIsol.Name = "MursIsol"
        Me.MursIsol.Size = New System.Drawing.Size(120, 17)
        Me.MursIsol.TabIndex = 10
        Me.MursIsol.Tag = "0"
        Me.MursIsol.Text = "0,00 pi"
        Me.MursIsol.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MursIsol.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.MursIsol.WordWrap = False
        '
        'MursInsono
        '
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.MursInsono.Appearance = Appearance45
        Me.MursInsono.AutoSize = False
        Me.MursInsono.BackColor = System.Drawing.Color.White
        Appearance46.Image = 0
        EditorButton8.Appearance = Appearance46
        EditorButton8.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        EditorButton8.Visible = False
        Me.MursInsono.ButtonsRight.Add(EditorButton8)
        Me.MursInsono.ImageList = Me.CalcuImages
        Me.MursInsono.Location = New System.Drawing.Point(72, 72)
        Me.MursInsono.Name = "MursInsono"
        Me.MursInsono.Size = New System.Drawing.Size(120, 17)
        Me.MursInsono.TabIndex = 10
        Me.MursInsono.Tag = "0"
        Me.MursInsono.Text = "0,00 pi"
        Me.MursInsono.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MursInsono.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.MursInsono.WordWrap = False
        '
        'UltraLabel22
        '
        Appearance47.TextVAlignAsString = "Middle"
        Me.UltraLabel22.Appearance = Appearance47
        Me.UltraLabel22.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel22.Location = New System.Drawing.Point(8, 40)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(64, 17)
        Me.UltraLabel22.TabIndex = 11
        Me.UltraLabel22.Text = "Murs int.:"
        '
        'UltraLabel23
        '
        Appearance48.TextVAlignAsString = "Middle"
        Me.UltraLabel23.Appearance = Appearance48
        Me.UltraLabel23.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel23.Location = New System.Drawing.Point(8, 56)
        Me.UltraLabel23.Name = "UltraLabel23"
        Me.UltraLabel23.Size = New System.Drawing.Size(72, 17)
        Me.UltraLabel23.TabIndex = 11
        Me.UltraLabel23.Text = "Murs isolés:"
        '
        'UltraLabel24
        '
        Appearance49.TextVAlignAsString = "Middle"
        Me.UltraLabel24.Appearance = Appearance49
        Me.UltraLabel24.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel24.Location = New System.Drawing.Point(8, 72)
        Me.UltraLabel24.Name = "UltraLabel24"
        Me.UltraLabel24.Size = New System.Drawing.Size(80, 17)
        Me.UltraLabel24.TabIndex = 11
        Me.UltraLabel24.Text = "Murs insono.:"
        '
        'LongMursGroup
        '
        Me.LongMursGroup.Controls.Add(Me.UltraLabel1)
        Me.LongMursGroup.Controls.Add(Me.MursTableau)
        Me.LongMursGroup.Location = New System.Drawing.Point(216, 0)
        Me.LongMursGroup.Name = "LongMursGroup"
        Me.LongMursGroup.Size = New System.Drawing.Size(552, 256)
        Me.LongMursGroup.TabIndex = 23
        Me.LongMursGroup.Text = "Nom et longueur des murs"
        Me.LongMursGroup.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'UltraLabel1
        '
        Appearance50.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(252, Byte), Integer))
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(219, Byte), Integer))
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance50.TextHAlignAsString = "Left"
        Appearance50.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance50
        Me.UltraLabel1.Location = New System.Drawing.Point(344, 26)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(64, 22)
        Me.UltraLabel1.TabIndex = 9
        Me.UltraLabel1.Text = "Longueur"
        '
        'MursTableau
        '
        Me.MursTableau.DataMember = "Band 0"
        Me.MursTableau.DataSource = Me.MursData
        Appearance51.BackColor = System.Drawing.Color.White
        Appearance51.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.MursTableau.DisplayLayout.Appearance = Appearance51
        Me.MursTableau.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.VisiblePosition = 8
        UltraGridColumn4.Hidden = True
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn5.Header.Caption = ""
        UltraGridColumn5.Header.VisiblePosition = 0
        UltraGridColumn5.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn5.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn5.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn5.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn5.Width = 21
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.Header.VisiblePosition = 1
        UltraGridColumn6.Hidden = True
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.Header.VisiblePosition = 2
        UltraGridColumn7.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn7.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn7.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn7.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn7.Width = 285
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.Header.Caption = "afdf"
        UltraGridColumn8.Header.VisiblePosition = 3
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance52.TextHAlignAsString = "Right"
        UltraGridColumn9.CellAppearance = Appearance52
        UltraGridColumn9.Format = "C0"
        UltraGridColumn9.Header.Caption = ""
        UltraGridColumn9.Header.VisiblePosition = 5
        UltraGridColumn9.MaskInput = ""
        UltraGridColumn9.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn9.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn9.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn9.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn9.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn9.Width = 42
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance53.TextHAlignAsString = "Right"
        UltraGridColumn10.CellAppearance = Appearance53
        UltraGridColumn10.Format = "C1"
        UltraGridColumn10.Header.Caption = ""
        UltraGridColumn10.Header.VisiblePosition = 6
        UltraGridColumn10.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn10.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn10.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn10.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn10.Width = 39
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance54.ForeColor = System.Drawing.Color.Black
        Appearance54.TextHAlignAsString = "Right"
        UltraGridColumn11.CellAppearance = Appearance54
        UltraGridColumn11.Format = "N1"
        Appearance55.TextHAlignAsString = "Right"
        UltraGridColumn11.Header.Appearance = Appearance55
        UltraGridColumn11.Header.VisiblePosition = 7
        UltraGridColumn11.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn11.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn11.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn11.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn11.Width = 28
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance56.TextHAlignAsString = "Right"
        UltraGridColumn12.CellAppearance = Appearance56
        UltraGridColumn12.Format = "C2"
        UltraGridColumn12.Header.Caption = ""
        UltraGridColumn12.Header.VisiblePosition = 4
        UltraGridColumn12.Width = 84
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12})
        Me.MursTableau.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.MursTableau.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.MursTableau.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance57.BackColor = System.Drawing.Color.White
        Me.MursTableau.DisplayLayout.EmptyRowSettings.CellAppearance = Appearance57
        Appearance58.BackColor = System.Drawing.Color.White
        Me.MursTableau.DisplayLayout.EmptyRowSettings.RowAppearance = Appearance58
        Appearance59.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance59.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance59.BorderColor = System.Drawing.SystemColors.Window
        Me.MursTableau.DisplayLayout.GroupByBox.Appearance = Appearance59
        Appearance60.ForeColor = System.Drawing.SystemColors.GrayText
        Me.MursTableau.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance60
        Me.MursTableau.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance61.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance61.BackColor2 = System.Drawing.SystemColors.Control
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance61.ForeColor = System.Drawing.SystemColors.GrayText
        Me.MursTableau.DisplayLayout.GroupByBox.PromptAppearance = Appearance61
        Me.MursTableau.DisplayLayout.GroupByBox.ShowBandLabels = CType(1, Infragistics.Win.UltraWinGrid.ShowBandLabels)
        Me.MursTableau.DisplayLayout.MaxColScrollRegions = 1
        Me.MursTableau.DisplayLayout.MaxRowScrollRegions = 1
        Appearance62.BackColor = System.Drawing.SystemColors.Window
        Appearance62.BackColor2 = System.Drawing.SystemColors.Window
        Appearance62.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MursTableau.DisplayLayout.Override.ActiveCellAppearance = Appearance62
        Appearance63.BackColor = System.Drawing.Color.White
        Me.MursTableau.DisplayLayout.Override.AddRowAppearance = Appearance63
        Appearance64.BackColor = System.Drawing.Color.White
        Me.MursTableau.DisplayLayout.Override.AddRowCellAppearance = Appearance64
        Me.MursTableau.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.MursTableau.DisplayLayout.Override.AllowColSizing = CType(1, Infragistics.Win.UltraWinGrid.AllowColSizing)
        Me.MursTableau.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.MursTableau.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.MursTableau.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.MursTableau.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance65.BackColor = System.Drawing.Color.Transparent
        Me.MursTableau.DisplayLayout.Override.CardAreaAppearance = Appearance65
        Appearance66.BackColor = System.Drawing.SystemColors.Control
        Appearance66.ForeColor = System.Drawing.Color.Black
        Me.MursTableau.DisplayLayout.Override.CardCaptionAppearance = Appearance66
        Appearance67.BackColor = System.Drawing.Color.White
        Appearance67.BorderColor = System.Drawing.Color.Silver
        Appearance67.TextTrimming = CType(3, Infragistics.Win.TextTrimming)
        Me.MursTableau.DisplayLayout.Override.CellAppearance = Appearance67
        Me.MursTableau.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.MursTableau.DisplayLayout.Override.CellPadding = 3
        Me.MursTableau.DisplayLayout.Override.FilterOperatorDefaultValue = CType(1, Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue)
        Appearance68.BackColor = System.Drawing.SystemColors.Control
        Appearance68.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance68.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance68.BorderColor = System.Drawing.SystemColors.Window
        Me.MursTableau.DisplayLayout.Override.GroupByRowAppearance = Appearance68
        Appearance69.BorderAlpha = CType(3, Infragistics.Win.Alpha)
        Appearance69.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Appearance69.TextHAlignAsString = "Left"
        Me.MursTableau.DisplayLayout.Override.HeaderAppearance = Appearance69
        Me.MursTableau.DisplayLayout.Override.HeaderStyle = CType(2, Infragistics.Win.HeaderStyle)
        Appearance70.BorderColor = System.Drawing.Color.LightGray
        Appearance70.TextVAlignAsString = "Middle"
        Me.MursTableau.DisplayLayout.Override.RowAppearance = Appearance70
        Me.MursTableau.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.MursTableau.DisplayLayout.Override.RowSizing = CType(1, Infragistics.Win.UltraWinGrid.RowSizing)
        Appearance71.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.MursTableau.DisplayLayout.Override.SelectedCellAppearance = Appearance71
        Appearance72.BorderColor = System.Drawing.Color.Black
        Appearance72.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.MursTableau.DisplayLayout.Override.SelectedRowAppearance = Appearance72
        Me.MursTableau.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.MursTableau.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.MursTableau.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance73.BackColor = System.Drawing.Color.White
        Me.MursTableau.DisplayLayout.Override.TemplateAddRowAppearance = Appearance73
        Appearance74.BackColor = System.Drawing.SystemColors.ControlLight
        Me.MursTableau.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance74
        Me.MursTableau.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Appearance75.BackColor = System.Drawing.SystemColors.Control
        Appearance75.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance75.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        ScrollBarLook1.Appearance = Appearance75
        Appearance76.BackColor = System.Drawing.SystemColors.Control
        Appearance76.BackColor2 = System.Drawing.Color.White
        ScrollBarLook1.TrackAppearance = Appearance76
        Me.MursTableau.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.MursTableau.DisplayLayout.Scrollbars = CType(2, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.MursTableau.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MursTableau.Location = New System.Drawing.Point(8, 24)
        Me.MursTableau.Name = "MursTableau"
        Me.MursTableau.Size = New System.Drawing.Size(536, 224)
        Me.MursTableau.TabIndex = 8
        Me.MursTableau.Text = "Coûts engendrés par l'activité"
        Me.MursTableau.UpdateMode = CType(2, Infragistics.Win.UltraWinGrid.UpdateMode)
        Me.MursTableau.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.MursTableau.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'MursData
        '
        UltraDataColumn4.DataType = GetType(Boolean)
        UltraDataColumn5.DataType = GetType(System.Drawing.Bitmap)
        UltraDataColumn6.DataType = GetType(Boolean)
        UltraDataColumn8.DataType = GetType(Double)
        UltraDataColumn9.DataType = GetType(Double)
        UltraDataColumn10.DataType = GetType(Double)
        UltraDataColumn11.DataType = GetType(Double)
        UltraDataColumn12.DataType = GetType(Double)
        Me.MursData.Band.Columns.AddRange(New Object() {UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7, UltraDataColumn8, UltraDataColumn9, UltraDataColumn10, UltraDataColumn11, UltraDataColumn12})
        '
        'PanelBas
        '
        Me.PanelBas.Controls.Add(Me.GroupResultats)
        Me.PanelBas.Controls.Add(Me.SelectRapideGrp)
        Me.PanelBas.Controls.Add(Me.SelectionGrp)
        Me.PanelBas.Controls.Add(Me.LongMursGroup)
        Me.PanelBas.Controls.Add(Me.ExcavationGrp)
        Me.PanelBas.Location = New System.Drawing.Point(0, 448)
        Me.PanelBas.Name = "PanelBas"
        Me.PanelBas.Size = New System.Drawing.Size(768, 256)
        Me.PanelBas.TabIndex = 29
        '
        'SelectRapideGrp
        '
        Me.SelectRapideGrp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectRapideGrp.Controls.Add(Me.PlafondComplet)
        Me.SelectRapideGrp.Controls.Add(Me.MursInsonoComplet)
        Me.SelectRapideGrp.Controls.Add(Me.PlancherComplet)
        Me.SelectRapideGrp.Controls.Add(Me.MursExtComplet)
        Me.SelectRapideGrp.Controls.Add(Me.MursComplet)
        Me.SelectRapideGrp.Location = New System.Drawing.Point(664, 0)
        Me.SelectRapideGrp.Name = "SelectRapideGrp"
        Me.SelectRapideGrp.Size = New System.Drawing.Size(104, 256)
        Me.SelectRapideGrp.TabIndex = 36
        Me.SelectRapideGrp.Text = "Sélection rapide"
        Me.SelectRapideGrp.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        Me.SelectRapideGrp.Visible = False
        '
        'PlafondComplet
        '
        Me.PlafondComplet.BackColor = System.Drawing.Color.Transparent
        Me.PlafondComplet.BackColorInternal = System.Drawing.Color.Transparent
        Me.PlafondComplet.Location = New System.Drawing.Point(8, 32)
        Me.PlafondComplet.Name = "PlafondComplet"
        Me.PlafondComplet.Size = New System.Drawing.Size(88, 26)
        Me.PlafondComplet.TabIndex = 17
        Me.PlafondComplet.Text = "Plafond"
        '
        'MursInsonoComplet
        '
        Me.MursInsonoComplet.BackColor = System.Drawing.Color.Transparent
        Me.MursInsonoComplet.BackColorInternal = System.Drawing.Color.Transparent
        Me.MursInsonoComplet.Location = New System.Drawing.Point(8, 160)
        Me.MursInsonoComplet.Name = "MursInsonoComplet"
        Me.MursInsonoComplet.Size = New System.Drawing.Size(88, 26)
        Me.MursInsonoComplet.TabIndex = 17
        Me.MursInsonoComplet.Text = "Murs insonorisés"
        '
        'PlancherComplet
        '
        Me.PlancherComplet.BackColor = System.Drawing.Color.Transparent
        Me.PlancherComplet.BackColorInternal = System.Drawing.Color.Transparent
        Me.PlancherComplet.Location = New System.Drawing.Point(8, 64)
        Me.PlancherComplet.Name = "PlancherComplet"
        Me.PlancherComplet.Size = New System.Drawing.Size(88, 26)
        Me.PlancherComplet.TabIndex = 17
        Me.PlancherComplet.Text = "Plancher"
        '
        'MursExtComplet
        '
        Me.MursExtComplet.BackColor = System.Drawing.Color.Transparent
        Me.MursExtComplet.BackColorInternal = System.Drawing.Color.Transparent
        Me.MursExtComplet.Location = New System.Drawing.Point(8, 128)
        Me.MursExtComplet.Name = "MursExtComplet"
        Me.MursExtComplet.Size = New System.Drawing.Size(88, 26)
        Me.MursExtComplet.TabIndex = 17
        Me.MursExtComplet.Text = "Murs isolés"
        '
        'MursComplet
        '
        Me.MursComplet.BackColor = System.Drawing.Color.Transparent
        Me.MursComplet.BackColorInternal = System.Drawing.Color.Transparent
        Me.MursComplet.Location = New System.Drawing.Point(8, 96)
        Me.MursComplet.Name = "MursComplet"
        Me.MursComplet.Size = New System.Drawing.Size(88, 26)
        Me.MursComplet.TabIndex = 17
        Me.MursComplet.Text = "Tous les murs"
        '
        'SelectionGrp
        '
        Me.SelectionGrp.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.SelectionGrp.Controls.Add(Me.UltraGroupBox3)
        Me.SelectionGrp.Controls.Add(Me.UltraGroupBox2)
        Me.SelectionGrp.Controls.Add(Me.UltraGroupBox4)
        Me.SelectionGrp.Location = New System.Drawing.Point(216, 0)
        Me.SelectionGrp.Name = "SelectionGrp"
        Me.SelectionGrp.Size = New System.Drawing.Size(448, 256)
        Me.SelectionGrp.TabIndex = 35
        Me.SelectionGrp.Text = "Résultats de la sélection"
        Me.SelectionGrp.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        Me.SelectionGrp.Visible = False
        '
        'UltraGroupBox3
        '
        Appearance77.BorderColor = System.Drawing.Color.Black
        Me.UltraGroupBox3.Appearance = Appearance77
        Me.UltraGroupBox3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraGroupBox3.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance78.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.UltraGroupBox3.ContentAreaAppearance = Appearance78
        Me.UltraGroupBox3.Controls.Add(Me.CheckPlancher)
        Me.UltraGroupBox3.Controls.Add(Me.CheckPlafond)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel8)
        Me.UltraGroupBox3.Controls.Add(Me.SelectionSurface)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel9)
        Me.UltraGroupBox3.Controls.Add(Me.SetLieuSurface)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel10)
        Me.UltraGroupBox3.Controls.Add(Me.DescriptionSurface)
        Me.UltraGroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance79.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox3.HeaderAppearance = Appearance79
        Me.UltraGroupBox3.Location = New System.Drawing.Point(8, 24)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(432, 94)
        Me.UltraGroupBox3.TabIndex = 17
        Me.UltraGroupBox3.Text = "Surface sélectionnée"
        '
        'CheckPlancher
        '
        Me.CheckPlancher.Enabled = False
        Me.CheckPlancher.Location = New System.Drawing.Point(192, 24)
        Me.CheckPlancher.Name = "CheckPlancher"
        Me.CheckPlancher.Size = New System.Drawing.Size(72, 20)
        Me.CheckPlancher.TabIndex = 17
        Me.CheckPlancher.Text = "Plancher"
        '
        'CheckPlafond
        '
        Me.CheckPlafond.Checked = True
        Me.CheckPlafond.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckPlafond.Enabled = False
        Me.CheckPlafond.Location = New System.Drawing.Point(112, 24)
        Me.CheckPlafond.Name = "CheckPlafond"
        Me.CheckPlafond.Size = New System.Drawing.Size(72, 20)
        Me.CheckPlafond.TabIndex = 17
        Me.CheckPlafond.Text = "Plafond"
        '
        'UltraLabel8
        '
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Location = New System.Drawing.Point(8, 72)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(104, 32)
        Me.UltraLabel8.TabIndex = 2
        Me.UltraLabel8.Text = "Surface totale:"
        '
        'SelectionSurface
        '
        Appearance80.BackColor = System.Drawing.Color.White
        Me.SelectionSurface.Appearance = Appearance80
        Me.SelectionSurface.AutoSize = False
        Me.SelectionSurface.BackColor = System.Drawing.Color.White
        Me.SelectionSurface.Location = New System.Drawing.Point(112, 70)
        Me.SelectionSurface.Name = "SelectionSurface"
        Me.SelectionSurface.ReadOnly = True
        Me.SelectionSurface.Size = New System.Drawing.Size(176, 19)
        Me.SelectionSurface.TabIndex = 3
        Me.SelectionSurface.Text = "0,00 pi ²"
        Me.SelectionSurface.WordWrap = False
        '
        'UltraLabel9
        '
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(8, 50)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(64, 24)
        Me.UltraLabel9.TabIndex = 2
        Me.UltraLabel9.Text = "Lieu:"
        '
        'SetLieuSurface
        '
        Me.SetLieuSurface.Anchor = System.Windows.Forms.AnchorStyles.Left
        Appearance81.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance81.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance81.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.SetLieuSurface.Appearance = Appearance81
        Me.SetLieuSurface.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SetLieuSurface.Enabled = False
        Appearance82.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance82.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.SetLieuSurface.HotTrackAppearance = Appearance82
        Me.SetLieuSurface.Location = New System.Drawing.Point(296, 70)
        Me.SetLieuSurface.Name = "SetLieuSurface"
        Me.SetLieuSurface.Size = New System.Drawing.Size(128, 19)
        Me.SetLieuSurface.TabIndex = 16
        Me.SetLieuSurface.Text = "Choisir cette surface"
        Me.SetLieuSurface.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SetLieuSurface.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SetLieuSurface.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SetLieuSurface.WrapText = False
        '
        'UltraLabel10
        '
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(8, 18)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(88, 32)
        Me.UltraLabel10.TabIndex = 2
        Me.UltraLabel10.Text = "Surfaces autres que les murs:"
        '
        'DescriptionSurface
        '
        Appearance83.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.DescriptionSurface.Appearance = Appearance83
        Appearance84.BackColor = System.Drawing.SystemColors.Control
        Appearance84.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance84.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.DescriptionSurface.ButtonAppearance = Appearance84
        Me.DescriptionSurface.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.DescriptionSurface.DataMember = "Band 0"
        Me.DescriptionSurface.DataSource = Me.Lieux
        Appearance85.BorderColor = System.Drawing.Color.LightGray
        Me.DescriptionSurface.DisplayLayout.Appearance = Appearance85
        Me.DescriptionSurface.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand3.ColHeadersVisible = False
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.Header.VisiblePosition = 0
        UltraGridColumn13.Width = 310
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn13})
        UltraGridBand3.GroupHeadersVisible = False
        Me.DescriptionSurface.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.DescriptionSurface.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance86.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance86.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance86.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance86.BorderColor = System.Drawing.SystemColors.Window
        Me.DescriptionSurface.DisplayLayout.GroupByBox.Appearance = Appearance86
        Appearance87.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DescriptionSurface.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance87
        Me.DescriptionSurface.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance88.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance88.BackColor2 = System.Drawing.SystemColors.Control
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance88.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DescriptionSurface.DisplayLayout.GroupByBox.PromptAppearance = Appearance88
        Me.DescriptionSurface.DisplayLayout.MaxColScrollRegions = 1
        Me.DescriptionSurface.DisplayLayout.MaxRowScrollRegions = 1
        Appearance89.BackColor = System.Drawing.SystemColors.Window
        Appearance89.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DescriptionSurface.DisplayLayout.Override.ActiveCellAppearance = Appearance89
        Appearance90.BackColor = System.Drawing.SystemColors.Window
        Appearance90.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DescriptionSurface.DisplayLayout.Override.ActiveRowAppearance = Appearance90
        Me.DescriptionSurface.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.DescriptionSurface.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance91.BackColor = System.Drawing.SystemColors.Window
        Me.DescriptionSurface.DisplayLayout.Override.CardAreaAppearance = Appearance91
        Me.DescriptionSurface.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.DescriptionSurface.DisplayLayout.Override.CellPadding = 0
        Appearance92.BackColor = System.Drawing.SystemColors.Control
        Appearance92.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance92.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance92.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance92.BorderColor = System.Drawing.SystemColors.Window
        Me.DescriptionSurface.DisplayLayout.Override.GroupByRowAppearance = Appearance92
        Appearance93.BackColor = System.Drawing.SystemColors.Highlight
        Appearance93.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.DescriptionSurface.DisplayLayout.Override.HotTrackCellAppearance = Appearance93
        Me.DescriptionSurface.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance94.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DescriptionSurface.DisplayLayout.Override.TemplateAddRowAppearance = Appearance94
        Me.DescriptionSurface.DisplayLayout.Scrollbars = CType(0, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.DescriptionSurface.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.DescriptionSurface.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DescriptionSurface.DisplayMember = "Column 0"
        Me.DescriptionSurface.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionSurface.Location = New System.Drawing.Point(112, 50)
        Me.DescriptionSurface.MaxDropDownItems = 55
        Me.DescriptionSurface.Name = "DescriptionSurface"
        Me.DescriptionSurface.Size = New System.Drawing.Size(312, 20)
        Me.DescriptionSurface.TabIndex = 17
        Me.DescriptionSurface.Text = "Text"
        Me.DescriptionSurface.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.DescriptionSurface.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.DescriptionSurface.ValueMember = "Column 0"
        '
        'Lieux
        '
        Me.Lieux.Band.Columns.AddRange(New Object() {UltraDataColumn13})
        Me.Lieux.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Façade"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Côté arrière"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Côté gauche"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Côté droit"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Murs extérieurs"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Murs intérieurs"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Plafond"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Solives de plancher"})})
        '
        'UltraGroupBox2
        '
        Appearance95.BorderColor = System.Drawing.Color.Black
        Me.UltraGroupBox2.Appearance = Appearance95
        Me.UltraGroupBox2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraGroupBox2.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance96.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.UltraGroupBox2.ContentAreaAppearance = Appearance96
        Me.UltraGroupBox2.Controls.Add(Me.SetLieuPerimetre)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel11)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel12)
        Me.UltraGroupBox2.Controls.Add(Me.SelectionPerimetre)
        Me.UltraGroupBox2.Controls.Add(Me.DescriptionPerimetre)
        Appearance97.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox2.HeaderAppearance = Appearance97
        Me.UltraGroupBox2.Location = New System.Drawing.Point(8, 119)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(432, 62)
        Me.UltraGroupBox2.TabIndex = 17
        Me.UltraGroupBox2.Text = "Périmètre sélectionné"
        '
        'SetLieuPerimetre
        '
        Me.SetLieuPerimetre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance98.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance98.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance98.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance98.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.SetLieuPerimetre.Appearance = Appearance98
        Me.SetLieuPerimetre.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SetLieuPerimetre.Enabled = False
        Appearance99.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance99.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.SetLieuPerimetre.HotTrackAppearance = Appearance99
        Me.SetLieuPerimetre.Location = New System.Drawing.Point(296, 38)
        Me.SetLieuPerimetre.Name = "SetLieuPerimetre"
        Me.SetLieuPerimetre.Size = New System.Drawing.Size(128, 19)
        Me.SetLieuPerimetre.TabIndex = 16
        Me.SetLieuPerimetre.Text = "Choisir ce périmètre"
        Me.SetLieuPerimetre.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SetLieuPerimetre.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SetLieuPerimetre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SetLieuPerimetre.WrapText = False
        '
        'UltraLabel11
        '
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Location = New System.Drawing.Point(8, 20)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(64, 12)
        Me.UltraLabel11.TabIndex = 2
        Me.UltraLabel11.Text = "Lieu:"
        '
        'UltraLabel12
        '
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Location = New System.Drawing.Point(8, 40)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(104, 32)
        Me.UltraLabel12.TabIndex = 2
        Me.UltraLabel12.Text = "Longueur totale:"
        '
        'SelectionPerimetre
        '
        Appearance100.BackColor = System.Drawing.Color.White
        Me.SelectionPerimetre.Appearance = Appearance100
        Me.SelectionPerimetre.AutoSize = False
        Me.SelectionPerimetre.BackColor = System.Drawing.Color.White
        Me.SelectionPerimetre.Location = New System.Drawing.Point(112, 38)
        Me.SelectionPerimetre.Name = "SelectionPerimetre"
        Me.SelectionPerimetre.ReadOnly = True
        Me.SelectionPerimetre.Size = New System.Drawing.Size(176, 19)
        Me.SelectionPerimetre.TabIndex = 3
        Me.SelectionPerimetre.Text = "0,00 pi"
        Me.SelectionPerimetre.WordWrap = False
        '
        'DescriptionPerimetre
        '
        Appearance101.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.DescriptionPerimetre.Appearance = Appearance101
        Appearance102.BackColor = System.Drawing.SystemColors.Control
        Appearance102.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance102.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance102.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.DescriptionPerimetre.ButtonAppearance = Appearance102
        Me.DescriptionPerimetre.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.DescriptionPerimetre.DataMember = "Band 0"
        Me.DescriptionPerimetre.DataSource = Me.Lieux
        Appearance103.BorderColor = System.Drawing.Color.LightGray
        Me.DescriptionPerimetre.DisplayLayout.Appearance = Appearance103
        Me.DescriptionPerimetre.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand4.ColHeadersVisible = False
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.Header.VisiblePosition = 0
        UltraGridColumn14.Width = 310
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn14})
        UltraGridBand4.GroupHeadersVisible = False
        Me.DescriptionPerimetre.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.DescriptionPerimetre.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance104.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance104.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance104.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance104.BorderColor = System.Drawing.SystemColors.Window
        Me.DescriptionPerimetre.DisplayLayout.GroupByBox.Appearance = Appearance104
        Appearance105.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DescriptionPerimetre.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance105
        Me.DescriptionPerimetre.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance106.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance106.BackColor2 = System.Drawing.SystemColors.Control
        Appearance106.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance106.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DescriptionPerimetre.DisplayLayout.GroupByBox.PromptAppearance = Appearance106
        Me.DescriptionPerimetre.DisplayLayout.MaxColScrollRegions = 1
        Me.DescriptionPerimetre.DisplayLayout.MaxRowScrollRegions = 1
        Appearance107.BackColor = System.Drawing.SystemColors.Window
        Appearance107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DescriptionPerimetre.DisplayLayout.Override.ActiveCellAppearance = Appearance107
        Appearance108.BackColor = System.Drawing.SystemColors.Window
        Appearance108.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DescriptionPerimetre.DisplayLayout.Override.ActiveRowAppearance = Appearance108
        Me.DescriptionPerimetre.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.DescriptionPerimetre.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance109.BackColor = System.Drawing.SystemColors.Window
        Me.DescriptionPerimetre.DisplayLayout.Override.CardAreaAppearance = Appearance109
        Me.DescriptionPerimetre.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.DescriptionPerimetre.DisplayLayout.Override.CellPadding = 0
        Appearance110.BackColor = System.Drawing.SystemColors.Control
        Appearance110.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance110.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance110.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance110.BorderColor = System.Drawing.SystemColors.Window
        Me.DescriptionPerimetre.DisplayLayout.Override.GroupByRowAppearance = Appearance110
        Appearance111.BackColor = System.Drawing.SystemColors.Highlight
        Appearance111.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.DescriptionPerimetre.DisplayLayout.Override.HotTrackCellAppearance = Appearance111
        Me.DescriptionPerimetre.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance112.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DescriptionPerimetre.DisplayLayout.Override.TemplateAddRowAppearance = Appearance112
        Me.DescriptionPerimetre.DisplayLayout.Scrollbars = CType(0, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.DescriptionPerimetre.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.DescriptionPerimetre.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DescriptionPerimetre.DisplayMember = "Column 0"
        Me.DescriptionPerimetre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionPerimetre.Location = New System.Drawing.Point(112, 18)
        Me.DescriptionPerimetre.MaxDropDownItems = 55
        Me.DescriptionPerimetre.Name = "DescriptionPerimetre"
        Me.DescriptionPerimetre.Size = New System.Drawing.Size(312, 20)
        Me.DescriptionPerimetre.TabIndex = 17
        Me.DescriptionPerimetre.Text = "Text"
        Me.DescriptionPerimetre.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.DescriptionPerimetre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.DescriptionPerimetre.ValueMember = "Column 0"
        '
        'UltraGroupBox4
        '
        Appearance113.BorderColor = System.Drawing.Color.Black
        Me.UltraGroupBox4.Appearance = Appearance113
        Me.UltraGroupBox4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraGroupBox4.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance114.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.UltraGroupBox4.ContentAreaAppearance = Appearance114
        Me.UltraGroupBox4.Controls.Add(Me.SetLieuCustom)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel13)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel14)
        Me.UltraGroupBox4.Controls.Add(Me.SelectionCustom)
        Me.UltraGroupBox4.Controls.Add(Me.UnitesCustom)
        Me.UltraGroupBox4.Controls.Add(Me.DescriptionCustom)
        Appearance115.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox4.HeaderAppearance = Appearance115
        Me.UltraGroupBox4.Location = New System.Drawing.Point(8, 182)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(432, 62)
        Me.UltraGroupBox4.TabIndex = 17
        Me.UltraGroupBox4.Text = "Entrée manuelle"
        '
        'SetLieuCustom
        '
        Me.SetLieuCustom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance116.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance116.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance116.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance116.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.SetLieuCustom.Appearance = Appearance116
        Me.SetLieuCustom.DialogResult = System.Windows.Forms.DialogResult.OK
        Appearance117.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance117.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.SetLieuCustom.HotTrackAppearance = Appearance117
        Me.SetLieuCustom.Location = New System.Drawing.Point(296, 38)
        Me.SetLieuCustom.Name = "SetLieuCustom"
        Me.SetLieuCustom.Size = New System.Drawing.Size(128, 19)
        Me.SetLieuCustom.TabIndex = 16
        Me.SetLieuCustom.Text = "Choisir cette quantité"
        Me.SetLieuCustom.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SetLieuCustom.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.SetLieuCustom.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SetLieuCustom.WrapText = False
        '
        'UltraLabel13
        '
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Location = New System.Drawing.Point(8, 20)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(64, 12)
        Me.UltraLabel13.TabIndex = 2
        Me.UltraLabel13.Text = "Lieu:"
        '
        'UltraLabel14
        '
        Me.UltraLabel14.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel14.Location = New System.Drawing.Point(8, 40)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(104, 32)
        Me.UltraLabel14.TabIndex = 2
        Me.UltraLabel14.Text = "Quantité:"
        '
        'SelectionCustom
        '
        Me.SelectionCustom.AccessibleName = "SelectionCustom"
        Appearance118.BackColor = System.Drawing.Color.White
        Appearance118.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.SelectionCustom.Appearance = Appearance118
        Me.SelectionCustom.AutoSize = False
        Me.SelectionCustom.BackColor = System.Drawing.Color.White
        Appearance119.BackColor = System.Drawing.Color.White
        Appearance119.BorderColor = System.Drawing.Color.Transparent
        Appearance119.Image = 0
        EditorButton9.Appearance = Appearance119
        EditorButton9.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        EditorButton9.Visible = False
        Me.SelectionCustom.ButtonsRight.Add(EditorButton9)
        Me.SelectionCustom.ImageList = Me.CalcuImages
        Me.SelectionCustom.Location = New System.Drawing.Point(112, 38)
        Me.SelectionCustom.Name = "SelectionCustom"
        Me.SelectionCustom.Size = New System.Drawing.Size(88, 19)
        Me.SelectionCustom.TabIndex = 3
        Me.SelectionCustom.Tag = "0"
        Me.SelectionCustom.Text = "0,00"
        Me.SelectionCustom.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.SelectionCustom.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SelectionCustom.WordWrap = False
        '
        'UnitesCustom
        '
        Appearance120.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UnitesCustom.Appearance = Appearance120
        Appearance121.BackColor = System.Drawing.SystemColors.Control
        Appearance121.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance121.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance121.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.UnitesCustom.ButtonAppearance = Appearance121
        Me.UnitesCustom.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.UnitesCustom.DataMember = "Band 0"
        Me.UnitesCustom.DataSource = Me.Unites
        Appearance122.BorderColor = System.Drawing.Color.LightGray
        Me.UnitesCustom.DisplayLayout.Appearance = Appearance122
        Me.UnitesCustom.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand5.ColHeadersVisible = False
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn15.Header.VisiblePosition = 0
        UltraGridColumn15.Width = 78
        UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn15})
        UltraGridBand5.GroupHeadersVisible = False
        Me.UnitesCustom.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Me.UnitesCustom.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance123.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance123.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance123.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance123.BorderColor = System.Drawing.SystemColors.Window
        Me.UnitesCustom.DisplayLayout.GroupByBox.Appearance = Appearance123
        Appearance124.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UnitesCustom.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance124
        Me.UnitesCustom.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance125.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance125.BackColor2 = System.Drawing.SystemColors.Control
        Appearance125.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance125.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UnitesCustom.DisplayLayout.GroupByBox.PromptAppearance = Appearance125
        Me.UnitesCustom.DisplayLayout.MaxColScrollRegions = 1
        Me.UnitesCustom.DisplayLayout.MaxRowScrollRegions = 1
        Appearance126.BackColor = System.Drawing.SystemColors.Window
        Appearance126.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitesCustom.DisplayLayout.Override.ActiveCellAppearance = Appearance126
        Appearance127.BackColor = System.Drawing.SystemColors.Window
        Appearance127.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitesCustom.DisplayLayout.Override.ActiveRowAppearance = Appearance127
        Me.UnitesCustom.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.UnitesCustom.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance128.BackColor = System.Drawing.SystemColors.Window
        Me.UnitesCustom.DisplayLayout.Override.CardAreaAppearance = Appearance128
        Me.UnitesCustom.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UnitesCustom.DisplayLayout.Override.CellPadding = 0
        Appearance129.BackColor = System.Drawing.SystemColors.Control
        Appearance129.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance129.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance129.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance129.BorderColor = System.Drawing.SystemColors.Window
        Me.UnitesCustom.DisplayLayout.Override.GroupByRowAppearance = Appearance129
        Appearance130.BackColor = System.Drawing.SystemColors.Highlight
        Appearance130.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UnitesCustom.DisplayLayout.Override.HotTrackCellAppearance = Appearance130
        Me.UnitesCustom.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance131.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UnitesCustom.DisplayLayout.Override.TemplateAddRowAppearance = Appearance131
        Me.UnitesCustom.DisplayLayout.Scrollbars = CType(0, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.UnitesCustom.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UnitesCustom.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UnitesCustom.DisplayMember = "Column 0"
        Me.UnitesCustom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitesCustom.Location = New System.Drawing.Point(208, 38)
        Me.UnitesCustom.MaxDropDownItems = 55
        Me.UnitesCustom.Name = "UnitesCustom"
        Me.UnitesCustom.Size = New System.Drawing.Size(80, 20)
        Me.UnitesCustom.TabIndex = 17
        Me.UnitesCustom.Text = "Text"
        Me.UnitesCustom.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UnitesCustom.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UnitesCustom.ValueMember = "Column 0"
        '
        'Unites
        '
        Me.Unites.Band.Columns.AddRange(New Object() {UltraDataColumn14})
        Me.Unites.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "P.C."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "P.L."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Unité(s)"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Alloc."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Budget"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Verg. ca."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Verg. cu."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "M. ca."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "M. cu."}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Heures"})})
        '
        'DescriptionCustom
        '
        Appearance132.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.DescriptionCustom.Appearance = Appearance132
        Appearance133.BackColor = System.Drawing.SystemColors.Control
        Appearance133.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance133.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance133.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.DescriptionCustom.ButtonAppearance = Appearance133
        Me.DescriptionCustom.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.DescriptionCustom.DataMember = "Band 0"
        Me.DescriptionCustom.DataSource = Me.Lieux
        Appearance134.BorderColor = System.Drawing.Color.LightGray
        Me.DescriptionCustom.DisplayLayout.Appearance = Appearance134
        Me.DescriptionCustom.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand6.ColHeadersVisible = False
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn16.Header.VisiblePosition = 0
        UltraGridColumn16.Width = 310
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn16})
        UltraGridBand6.GroupHeadersVisible = False
        Me.DescriptionCustom.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.DescriptionCustom.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance135.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance135.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance135.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance135.BorderColor = System.Drawing.SystemColors.Window
        Me.DescriptionCustom.DisplayLayout.GroupByBox.Appearance = Appearance135
        Appearance136.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DescriptionCustom.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance136
        Me.DescriptionCustom.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance137.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance137.BackColor2 = System.Drawing.SystemColors.Control
        Appearance137.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance137.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DescriptionCustom.DisplayLayout.GroupByBox.PromptAppearance = Appearance137
        Me.DescriptionCustom.DisplayLayout.MaxColScrollRegions = 1
        Me.DescriptionCustom.DisplayLayout.MaxRowScrollRegions = 1
        Appearance138.BackColor = System.Drawing.SystemColors.Window
        Appearance138.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DescriptionCustom.DisplayLayout.Override.ActiveCellAppearance = Appearance138
        Appearance139.BackColor = System.Drawing.SystemColors.Window
        Appearance139.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DescriptionCustom.DisplayLayout.Override.ActiveRowAppearance = Appearance139
        Me.DescriptionCustom.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.DescriptionCustom.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance140.BackColor = System.Drawing.SystemColors.Window
        Me.DescriptionCustom.DisplayLayout.Override.CardAreaAppearance = Appearance140
        Me.DescriptionCustom.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.DescriptionCustom.DisplayLayout.Override.CellPadding = 0
        Appearance141.BackColor = System.Drawing.SystemColors.Control
        Appearance141.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance141.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance141.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance141.BorderColor = System.Drawing.SystemColors.Window
        Me.DescriptionCustom.DisplayLayout.Override.GroupByRowAppearance = Appearance141
        Appearance142.BackColor = System.Drawing.SystemColors.Highlight
        Appearance142.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.DescriptionCustom.DisplayLayout.Override.HotTrackCellAppearance = Appearance142
        Me.DescriptionCustom.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance143.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DescriptionCustom.DisplayLayout.Override.TemplateAddRowAppearance = Appearance143
        Me.DescriptionCustom.DisplayLayout.Scrollbars = CType(0, Infragistics.Win.UltraWinGrid.Scrollbars)
        Me.DescriptionCustom.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.DescriptionCustom.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DescriptionCustom.DisplayMember = "Column 0"
        Me.DescriptionCustom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionCustom.Location = New System.Drawing.Point(112, 18)
        Me.DescriptionCustom.MaxDropDownItems = 55
        Me.DescriptionCustom.Name = "DescriptionCustom"
        Me.DescriptionCustom.Size = New System.Drawing.Size(312, 20)
        Me.DescriptionCustom.TabIndex = 17
        Me.DescriptionCustom.Text = "Text"
        Me.DescriptionCustom.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.DescriptionCustom.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.DescriptionCustom.ValueMember = "Column 0"
        '
        'ExcavationGrp
        '
        Me.ExcavationGrp.Controls.Add(Me.UltraGroupBox1)
        Me.ExcavationGrp.Controls.Add(Me.UltraGroupBox5)
        Me.ExcavationGrp.Controls.Add(Me.UltraLabel21)
        Me.ExcavationGrp.Location = New System.Drawing.Point(216, 0)
        Me.ExcavationGrp.Name = "ExcavationGrp"
        Me.ExcavationGrp.Size = New System.Drawing.Size(616, 256)
        Me.ExcavationGrp.TabIndex = 18
        Me.ExcavationGrp.Text = "Précision des calculs de fondation pour cette forme"
        Me.ExcavationGrp.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        Me.ExcavationGrp.Visible = False
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraGroupBox1.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance144.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance144
        Me.UltraGroupBox1.Controls.Add(Me.SurfaceExcavMathText)
        Me.UltraGroupBox1.Controls.Add(Me.SurfaceExcavText)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel15)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel16)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel17)
        Me.UltraGroupBox1.Controls.Add(Me.ErreurSurfaceText)
        Appearance145.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGroupBox1.HeaderAppearance = Appearance145
        Me.UltraGroupBox1.Location = New System.Drawing.Point(8, 24)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(272, 110)
        Me.UltraGroupBox1.TabIndex = 0
        Me.UltraGroupBox1.Text = "Surface de la l'excavation (partie en noir)"
        '
        'SurfaceExcavMathText
        '
        Appearance146.BackColor = System.Drawing.Color.White
        Me.SurfaceExcavMathText.Appearance = Appearance146
        Me.SurfaceExcavMathText.AutoSize = False
        Me.SurfaceExcavMathText.BackColor = System.Drawing.Color.White
        Me.SurfaceExcavMathText.Location = New System.Drawing.Point(144, 48)
        Me.SurfaceExcavMathText.Name = "SurfaceExcavMathText"
        Me.SurfaceExcavMathText.ReadOnly = True
        Me.SurfaceExcavMathText.Size = New System.Drawing.Size(120, 19)
        Me.SurfaceExcavMathText.TabIndex = 10
        Me.SurfaceExcavMathText.Text = "0,00 pi"
        '
        'SurfaceExcavText
        '
        Appearance147.BackColor = System.Drawing.Color.White
        Me.SurfaceExcavText.Appearance = Appearance147
        Me.SurfaceExcavText.AutoSize = False
        Me.SurfaceExcavText.BackColor = System.Drawing.Color.White
        Me.SurfaceExcavText.Location = New System.Drawing.Point(144, 24)
        Me.SurfaceExcavText.Name = "SurfaceExcavText"
        Me.SurfaceExcavText.ReadOnly = True
        Me.SurfaceExcavText.Size = New System.Drawing.Size(120, 19)
        Me.SurfaceExcavText.TabIndex = 10
        Me.SurfaceExcavText.Tag = "0"
        Me.SurfaceExcavText.Text = "0,00 pi ²"
        '
        'UltraLabel15
        '
        Appearance148.TextVAlignAsString = "Middle"
        Me.UltraLabel15.Appearance = Appearance148
        Me.UltraLabel15.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel15.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(112, 24)
        Me.UltraLabel15.TabIndex = 11
        Me.UltraLabel15.Text = "Méthode graphique:"
        '
        'UltraLabel16
        '
        Appearance149.TextVAlignAsString = "Middle"
        Me.UltraLabel16.Appearance = Appearance149
        Me.UltraLabel16.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel16.Location = New System.Drawing.Point(8, 48)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel16.TabIndex = 11
        Me.UltraLabel16.Text = "Méthode approx.:"
        '
        'UltraLabel17
        '
        Appearance150.TextVAlignAsString = "Middle"
        Me.UltraLabel17.Appearance = Appearance150
        Me.UltraLabel17.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel17.Location = New System.Drawing.Point(8, 72)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel17.TabIndex = 11
        Me.UltraLabel17.Text = "Pourcentage d'erreur:"
        '
        'ErreurSurfaceText
        '
        Appearance151.BackColor = System.Drawing.Color.White
        Me.ErreurSurfaceText.Appearance = Appearance151
        Me.ErreurSurfaceText.AutoSize = False
        Me.ErreurSurfaceText.BackColor = System.Drawing.Color.White
        Me.ErreurSurfaceText.Location = New System.Drawing.Point(144, 72)
        Me.ErreurSurfaceText.Name = "ErreurSurfaceText"
        Me.ErreurSurfaceText.ReadOnly = True
        Me.ErreurSurfaceText.Size = New System.Drawing.Size(120, 19)
        Me.ErreurSurfaceText.TabIndex = 10
        Me.ErreurSurfaceText.Text = "0,00 %"
        '
        'UltraGroupBox5
        '
        Me.UltraGroupBox5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraGroupBox5.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance152.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox5.ContentAreaAppearance = Appearance152
        Me.UltraGroupBox5.Controls.Add(Me.UltraLabel18)
        Me.UltraGroupBox5.Controls.Add(Me.ErreurPeriText)
        Me.UltraGroupBox5.Controls.Add(Me.PerimetreExcavMathText)
        Me.UltraGroupBox5.Controls.Add(Me.UltraLabel19)
        Me.UltraGroupBox5.Controls.Add(Me.UltraLabel20)
        Me.UltraGroupBox5.Controls.Add(Me.PerimetreExcavText)
        Appearance153.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGroupBox5.HeaderAppearance = Appearance153
        Me.UltraGroupBox5.Location = New System.Drawing.Point(280, 24)
        Me.UltraGroupBox5.Name = "UltraGroupBox5"
        Me.UltraGroupBox5.Size = New System.Drawing.Size(264, 110)
        Me.UltraGroupBox5.TabIndex = 0
        Me.UltraGroupBox5.Text = "Périmètre de l'excavation (partie en noir)"
        '
        'UltraLabel18
        '
        Appearance154.TextVAlignAsString = "Middle"
        Me.UltraLabel18.Appearance = Appearance154
        Me.UltraLabel18.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel18.Location = New System.Drawing.Point(8, 24)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(112, 24)
        Me.UltraLabel18.TabIndex = 11
        Me.UltraLabel18.Text = "Méthode graphique:"
        '
        'ErreurPeriText
        '
        Appearance155.BackColor = System.Drawing.Color.White
        Me.ErreurPeriText.Appearance = Appearance155
        Me.ErreurPeriText.AutoSize = False
        Me.ErreurPeriText.BackColor = System.Drawing.Color.White
        Me.ErreurPeriText.Location = New System.Drawing.Point(136, 72)
        Me.ErreurPeriText.Name = "ErreurPeriText"
        Me.ErreurPeriText.ReadOnly = True
        Me.ErreurPeriText.Size = New System.Drawing.Size(120, 19)
        Me.ErreurPeriText.TabIndex = 10
        Me.ErreurPeriText.Text = "0,00 %"
        '
        'PerimetreExcavMathText
        '
        Appearance156.BackColor = System.Drawing.Color.White
        Me.PerimetreExcavMathText.Appearance = Appearance156
        Me.PerimetreExcavMathText.AutoSize = False
        Me.PerimetreExcavMathText.BackColor = System.Drawing.Color.White
        Me.PerimetreExcavMathText.Location = New System.Drawing.Point(136, 48)
        Me.PerimetreExcavMathText.Name = "PerimetreExcavMathText"
        Me.PerimetreExcavMathText.ReadOnly = True
        Me.PerimetreExcavMathText.Size = New System.Drawing.Size(120, 19)
        Me.PerimetreExcavMathText.TabIndex = 10
        Me.PerimetreExcavMathText.Text = "0,00 pi"
        '
        'UltraLabel19
        '
        Appearance157.TextVAlignAsString = "Middle"
        Me.UltraLabel19.Appearance = Appearance157
        Me.UltraLabel19.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel19.Location = New System.Drawing.Point(8, 48)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel19.TabIndex = 11
        Me.UltraLabel19.Text = "Méthode approx.:"
        '
        'UltraLabel20
        '
        Appearance158.TextVAlignAsString = "Middle"
        Me.UltraLabel20.Appearance = Appearance158
        Me.UltraLabel20.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel20.Location = New System.Drawing.Point(8, 72)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel20.TabIndex = 11
        Me.UltraLabel20.Text = "Pourcentage d'erreur:"
        '
        'PerimetreExcavText
        '
        Appearance159.BackColor = System.Drawing.Color.White
        Me.PerimetreExcavText.Appearance = Appearance159
        Me.PerimetreExcavText.AutoSize = False
        Me.PerimetreExcavText.BackColor = System.Drawing.Color.White
        Me.PerimetreExcavText.Location = New System.Drawing.Point(136, 24)
        Me.PerimetreExcavText.Name = "PerimetreExcavText"
        Me.PerimetreExcavText.ReadOnly = True
        Me.PerimetreExcavText.Size = New System.Drawing.Size(120, 19)
        Me.PerimetreExcavText.TabIndex = 10
        Me.PerimetreExcavText.Text = "0,00 pi"
        '
        'UltraLabel21
        '
        Me.UltraLabel21.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel21.Location = New System.Drawing.Point(8, 152)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(536, 64)
        Me.UltraLabel21.TabIndex = 11
        Me.UltraLabel21.Text = "Les calculs des propriétés de fondation sont basés sur la même approximation. Cet" & _
            "te approximation est valide pour les formes dont les pourcentages d'erreur ci-ha" & _
            "ut sont bas."
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 200)
        Me.Splitter1.MinExtra = 5
        Me.Splitter1.MinSize = 200
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(768, 5)
        Me.Splitter1.TabIndex = 30
        Me.Splitter1.TabStop = False
        '
        'Locks
        '
        Me.Locks.ImageStream = CType(resources.GetObject("Locks.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Locks.TransparentColor = System.Drawing.Color.Transparent
        Me.Locks.Images.SetKeyName(0, "")
        Me.Locks.Images.SetKeyName(1, "")
        '
        'FormesImages
        '
        Me.FormesImages.ImageStream = CType(resources.GetObject("FormesImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.FormesImages.TransparentColor = System.Drawing.Color.Transparent
        Me.FormesImages.Images.SetKeyName(0, "")
        Me.FormesImages.Images.SetKeyName(1, "")
        Me.FormesImages.Images.SetKeyName(2, "")
        Me.FormesImages.Images.SetKeyName(3, "")
        Me.FormesImages.Images.SetKeyName(4, "")
        '
        'Annuler
        '
        Me.Annuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance160.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance160.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance160.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance160.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Annuler.Appearance = Appearance160
        Me.Annuler.DialogResult = System.Windows.Forms.DialogResult.OK
        Appearance161.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance161.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Annuler.HotTrackAppearance = Appearance161
        Me.Annuler.Location = New System.Drawing.Point(616, 8)
        Me.Annuler.Name = "Annuler"
        Me.Annuler.Size = New System.Drawing.Size(144, 19)
        Me.Annuler.TabIndex = 16
        Me.Annuler.Text = "Annuler les modifications"
        Me.Annuler.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.Annuler.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Annuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Annuler.WrapText = False
        '
        'HandPan
        '
        Me.HandPan.ImageStream = CType(resources.GetObject("HandPan.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.HandPan.TransparentColor = System.Drawing.Color.Transparent
        Me.HandPan.Images.SetKeyName(0, "")
        '
        'UltraToolbarsManager1
        '
        Appearance162.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.UltraToolbarsManager1.Appearance = Appearance162
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.ImageListLarge = Me.IconesOutils
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingLocation = New System.Drawing.Point(399, 389)
        UltraToolbar1.FloatingSize = New System.Drawing.Size(377, 22)
        UltraToolbar1.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Text = "MenuPrincipal"
        UltraToolbar1.Visible = False
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        UltraToolbar2.FloatingSize = New System.Drawing.Size(233, 46)
        UltraToolbar2.IsMainMenuBar = True
        ControlContainerTool1.ControlName = "TypeFormeCombo"
        ControlContainerTool1.InstanceProps.Width = 98
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6, ButtonTool7, ControlContainerTool1, ButtonTool8, ButtonTool9})
        UltraToolbar2.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Appearance163.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer))
        UltraToolbar2.Settings.Appearance = Appearance163
        UltraToolbar2.Settings.GrabHandleStyle = CType(4, Infragistics.Win.UltraWinToolbars.GrabHandleStyle)
        UltraToolbar2.Text = "Barre d'outils"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = CType(1, Infragistics.Win.UltraWinToolbars.GrabHandleStyle)
        Appearance164.Image = 0
        ButtonTool10.SharedProps.AppearancesSmall.Appearance = Appearance164
        ButtonTool10.SharedProps.Caption = "Dessiner la forme"
        Appearance165.Image = 2
        ButtonTool11.SharedProps.AppearancesLarge.Appearance = Appearance165
        ButtonTool11.SharedProps.Caption = "Déplacer un mur"
        Appearance166.Image = 3
        ButtonTool12.SharedProps.AppearancesLarge.Appearance = Appearance166
        ButtonTool12.SharedProps.Caption = "Supprimer un mur"
        Appearance167.Image = 5
        ButtonTool13.SharedProps.AppearancesLarge.Appearance = Appearance167
        ButtonTool13.SharedProps.Caption = "Sélection des murs"
        Appearance168.Image = 4
        ButtonTool14.SharedProps.AppearancesLarge.Appearance = Appearance168
        ButtonTool14.SharedProps.Caption = "Indiquer les murs isolés"
        ControlContainerTool2.ControlName = "TypeFormeCombo"
        ControlContainerTool2.SharedProps.Caption = "ComboContainer"
        ControlContainerTool2.SharedProps.Width = 98
        Appearance169.Image = 6
        ButtonTool15.SharedProps.AppearancesLarge.Appearance = Appearance169
        ButtonTool15.SharedProps.Caption = "Aide"
        Appearance170.Image = 7
        ButtonTool16.SharedProps.AppearancesLarge.Appearance = Appearance170
        ButtonTool16.SharedProps.Caption = "Agrandir la surface de dessin"
        ButtonTool17.SharedProps.Caption = "ButtonTool1"
        Appearance171.Image = 8
        ButtonTool18.SharedProps.AppearancesLarge.Appearance = Appearance171
        ButtonTool18.SharedProps.Caption = "Importer une forme d'une autre pièce"
        Appearance172.Image = 9
        ButtonTool19.SharedProps.AppearancesLarge.Appearance = Appearance172
        ButtonTool19.SharedProps.Caption = "Indiquer les murs insonorisés"
        Appearance173.Image = 10
        ButtonTool20.SharedProps.AppearancesLarge.Appearance = Appearance173
        ButtonTool20.SharedProps.Caption = "Indiquer les murs intérieurs (non-comptés dans une autre pièce)"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14, ControlContainerTool2, ButtonTool15, ButtonTool16, ButtonTool17, ButtonTool18, ButtonTool19, ButtonTool20})
        Me.UltraToolbarsManager1.UseLargeImagesOnToolbar = True
        '
        'FormePiece
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(768, 705)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.PanelD3D)
        Me.Controls.Add(Me.PanelBas)
        Me.Controls.Add(Me.TypeFormeCombo)
        Me.Controls.Add(Me.Annuler)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmPrin_Toolbars_Dock_Area_Bottom)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormePiece"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dessiner la forme de la division"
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
        CType(Me.TypeFormeCombo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.typesForme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelD3D.ResumeLayout(False)
        CType(Me.LongueurConstruction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupResultats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupResultats.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.UltraTabSharedControlsPage1.ResumeLayout(False)
        CType(Me.Hauteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MursInt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MursIsol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MursInsono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LongMursGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LongMursGroup.ResumeLayout(False)
        CType(Me.MursTableau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MursData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBas.ResumeLayout(False)
        CType(Me.SelectRapideGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SelectRapideGrp.ResumeLayout(False)
        CType(Me.SelectionGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SelectionGrp.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        CType(Me.SelectionSurface, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescriptionSurface, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lieux, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.SelectionPerimetre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescriptionPerimetre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        Me.UltraGroupBox4.PerformLayout()
        CType(Me.SelectionCustom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitesCustom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Unites, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescriptionCustom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExcavationGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExcavationGrp.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.SurfaceExcavMathText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SurfaceExcavText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErreurSurfaceText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox5.ResumeLayout(False)
        CType(Me.ErreurPeriText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PerimetreExcavMathText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PerimetreExcavText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
