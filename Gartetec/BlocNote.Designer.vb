<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BlocNote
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

    Friend WithEvents Accept As Infragistics.Win.Misc.UltraButton
    Friend WithEvents NotesText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance255 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.NotesText = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Accept = New Infragistics.Win.Misc.UltraButton()
        CType(Me.NotesText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NotesText
        '
        Me.NotesText.AcceptsReturn = True
        Me.NotesText.AcceptsTab = True
        Me.NotesText.Location = New System.Drawing.Point(8, 8)
        Me.NotesText.Multiline = True
        Me.NotesText.Name = "NotesText"
        Me.NotesText.Size = New System.Drawing.Size(536, 400)
        Me.NotesText.TabIndex = 0
        '
        'Accept
        '
        Me.Accept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Accept.Appearance = Appearance1
        Me.Accept.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Accept.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance255.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance255.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Accept.HotTrackAppearance = Appearance255
        Me.Accept.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.Location = New System.Drawing.Point(224, 416)
        Me.Accept.Name = "Accept"
        Me.Accept.Size = New System.Drawing.Size(88, 24)
        Me.Accept.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Accept.TabIndex = 14
        Me.Accept.Text = "Exécuter"
        Me.Accept.WrapText = False
        '
        'BlocNote
        '
        Me.AcceptButton = Me.Accept
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(552, 446)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.NotesText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "BlocNote"
        Me.Text = "Exécuter une requête SQL"
        CType(Me.NotesText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
