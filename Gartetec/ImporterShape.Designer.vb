<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImporterShape
    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents Pieces As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents ScreenShotShape As System.Windows.Forms.PictureBox
    Friend WithEvents GoButton As Infragistics.Win.Misc.UltraButton

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTreeColumnSet1 As Infragistics.Win.UltraWinTree.UltraTreeColumnSet = New Infragistics.Win.UltraWinTree.UltraTreeColumnSet
        Dim Override1 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Pieces = New Infragistics.Win.UltraWinTree.UltraTree
        Me.ScreenShotShape = New System.Windows.Forms.PictureBox
        Me.GoButton = New Infragistics.Win.Misc.UltraButton
        CType(Me.Pieces, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pieces
        '
        Me.Pieces.AllowDrop = True
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Pieces.Appearance = Appearance1
        Me.Pieces.ColumnSettings.RootColumnSet = UltraTreeColumnSet1
        Me.Pieces.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.Pieces.Location = New System.Drawing.Point(0, 0)
        Me.Pieces.Name = "Pieces"
        Appearance2.BackColor = System.Drawing.SystemColors.Highlight
        Appearance2.ForeColor = System.Drawing.SystemColors.HighlightText
        Override1.ActiveNodeAppearance = Appearance2
        Override1.LabelEdit = Infragistics.Win.DefaultableBoolean.[False]
        Appearance3.BackColor = System.Drawing.SystemColors.Window
        Appearance3.ForeColor = System.Drawing.SystemColors.WindowText
        Override1.SelectedNodeAppearance = Appearance3
        Override1.SelectionType = Infragistics.Win.UltraWinTree.SelectType.Extended
        Override1.Sort = Infragistics.Win.UltraWinTree.SortType.None
        Me.Pieces.Override = Override1
        Me.Pieces.PathSeparator = " / "
        Appearance4.BackColor = System.Drawing.SystemColors.Control
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.BorderAlpha = Infragistics.Win.Alpha.Transparent
        ScrollBarLook1.Appearance = Appearance4
        Appearance5.BackColor = System.Drawing.SystemColors.Control
        Appearance5.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        ScrollBarLook1.TrackAppearance = Appearance5
        Me.Pieces.ScrollBarLook = ScrollBarLook1
        Me.Pieces.Size = New System.Drawing.Size(272, 272)
        Me.Pieces.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Pieces.TabIndex = 13
        '
        'ScreenShotShape
        '
        Me.ScreenShotShape.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.ScreenShotShape.Cursor = System.Windows.Forms.Cursors.Default
        Me.ScreenShotShape.Location = New System.Drawing.Point(320, 48)
        Me.ScreenShotShape.Name = "ScreenShotShape"
        Me.ScreenShotShape.Size = New System.Drawing.Size(194, 144)
        Me.ScreenShotShape.TabIndex = 14
        Me.ScreenShotShape.TabStop = False
        '
        'GoButton
        '
        Me.GoButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.GoButton.Appearance = Appearance6
        Me.GoButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.GoButton.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance7.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.GoButton.HotTrackAppearance = Appearance7
        Me.GoButton.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.GoButton.Location = New System.Drawing.Point(280, 242)
        Me.GoButton.Name = "GoButton"
        Me.GoButton.Size = New System.Drawing.Size(272, 24)
        Me.GoButton.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GoButton.TabIndex = 15
        Me.GoButton.Text = "Importer cette forme dans la pièce courante"
        Me.GoButton.WrapText = False
        '
        'ImporterShape
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(560, 272)
        Me.Controls.Add(Me.GoButton)
        Me.Controls.Add(Me.ScreenShotShape)
        Me.Controls.Add(Me.Pieces)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImporterShape"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importer une forme"
        CType(Me.Pieces, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
