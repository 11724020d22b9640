<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Accept As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Message As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Xpic As System.Windows.Forms.PictureBox
    Public WithEvents QuestionPic As System.Windows.Forms.PictureBox
    Friend WithEvents boutonAnnuler As Infragistics.Win.Misc.UltraButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CustomDialog))
        Appearance5 = New Infragistics.Win.Appearance
        Appearance6 = New Infragistics.Win.Appearance
        Message = New Infragistics.Win.Misc.UltraLabel
        Accept = New Infragistics.Win.Misc.UltraButton
        Cancel = New Infragistics.Win.Misc.UltraButton
        Xpic = New System.Windows.Forms.PictureBox
        QuestionPic = New System.Windows.Forms.PictureBox
        boutonAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.SuspendLayout()
        '
        'Message
        '
        Me.Message.Location = New System.Drawing.Point(48, 16)
        Me.Message.Name = "Message"
        Me.Message.Size = New System.Drawing.Size(296, 48)
        Me.Message.TabIndex = 0
        Me.Message.Text = "Désirez-vous vraiment effacer Rez-de-chaussée et toutes ses dépendances ?"
        '
        'Accept
        '
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Accept.Appearance = Appearance1
        Me.Accept.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Accept.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Accept.HotTrackAppearance = Appearance2
        Me.Accept.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.Location = New System.Drawing.Point(40, 64)
        Me.Accept.Name = "Accept"
        Me.Accept.Size = New System.Drawing.Size(88, 24)
        Me.Accept.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Accept.TabIndex = 12
        Me.Accept.Text = "Oui"
        Me.Accept.WrapText = False
        '
        'Cancel
        '
        Appearance3.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance3.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cancel.Appearance = Appearance3
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.No
        Me.Cancel.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Cancel.HotTrackAppearance = Appearance4
        Me.Cancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Cancel.Location = New System.Drawing.Point(136, 64)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(88, 24)
        Me.Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Cancel.TabIndex = 12
        Me.Cancel.Text = "Non"
        Me.Cancel.WrapText = False
        '
        'Xpic
        '
        Me.Xpic.Image = CType(resources.GetObject("Xpic.Image"), System.Drawing.Image)
        Me.Xpic.Location = New System.Drawing.Point(16, 16)
        Me.Xpic.Name = "Xpic"
        Me.Xpic.Size = New System.Drawing.Size(32, 32)
        Me.Xpic.TabIndex = 13
        Me.Xpic.TabStop = False
        '
        'QuestionPic
        '
        Me.QuestionPic.Image = CType(resources.GetObject("QuestionPic.Image"), System.Drawing.Image)
        Me.QuestionPic.Location = New System.Drawing.Point(16, 16)
        Me.QuestionPic.Name = "QuestionPic"
        Me.QuestionPic.Size = New System.Drawing.Size(24, 24)
        Me.QuestionPic.TabIndex = 13
        Me.QuestionPic.TabStop = False
        '
        'boutonAnnuler
        '
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance5.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.boutonAnnuler.Appearance = Appearance5
        Me.boutonAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.boutonAnnuler.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.boutonAnnuler.HotTrackAppearance = Appearance6
        Me.boutonAnnuler.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.boutonAnnuler.Location = New System.Drawing.Point(232, 64)
        Me.boutonAnnuler.Name = "boutonAnnuler"
        Me.boutonAnnuler.Size = New System.Drawing.Size(88, 24)
        Me.boutonAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.boutonAnnuler.TabIndex = 12
        Me.boutonAnnuler.Text = "Annuler"
        Me.boutonAnnuler.Visible = False
        Me.boutonAnnuler.WrapText = False
        '
        'CustomDialog
        '
        Me.AcceptButton = Me.Accept
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(354, 96)
        Me.Controls.Add(Me.Xpic)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.Message)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.QuestionPic)
        Me.Controls.Add(Me.boutonAnnuler)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Confirmer la suppression ?"
        Me.ResumeLayout(False)

    End Sub

End Class
