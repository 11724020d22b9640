Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NomFCalcul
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
    Friend WithEvents Message As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents NomText As Infragistics.Win.UltraWinEditors.UltraTextEditor

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Accept = New Infragistics.Win.Misc.UltraButton
        Me.Message = New Infragistics.Win.Misc.UltraLabel
        Me.NomText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        CType(Me.NomText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Accept
        '
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Accept.Appearance = Appearance1
        Me.Accept.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Accept.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Accept.HotTrackAppearance = Appearance2
        Me.Accept.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.Location = New System.Drawing.Point(424, 16)
        Me.Accept.Name = "Accept"
        Me.Accept.Size = New System.Drawing.Size(88, 21)
        Me.Accept.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Accept.TabIndex = 14
        Me.Accept.Text = "OK"
        Me.Accept.WrapText = False
        '
        'Message
        '
        Appearance3.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.Message.Appearance = Appearance3
        Me.Message.Location = New System.Drawing.Point(8, 16)
        Me.Message.Name = "Message"
        Me.Message.Size = New System.Drawing.Size(200, 21)
        Me.Message.TabIndex = 13
        Me.Message.Text = "Nom affiché dans la barre du projet:"
        '
        'NomText
        '
        Me.NomText.Location = New System.Drawing.Point(192, 16)
        Me.NomText.Name = "NomText"
        Me.NomText.Size = New System.Drawing.Size(224, 21)
        Me.NomText.TabIndex = 15
        '
        'CustomDialog2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(522, 56)
        Me.Controls.Add(Me.NomText)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.Message)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomDialog2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nom affiché dans la barre"
        CType(Me.NomText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
