<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsLicence
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionsLicence))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Tab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.rejoindre = New System.Windows.Forms.LinkLabel
        Me.message = New Infragistics.Win.Misc.UltraLabel
        Me.buyButton = New Infragistics.Win.Misc.UltraButton
        Me.goToLoginButton = New System.Windows.Forms.LinkLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.video = New System.Windows.Forms.LinkLabel
        Me.continueButton = New Infragistics.Win.Misc.UltraButton
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.infoLicence = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.buy2button = New System.Windows.Forms.LinkLabel
        Me.forgetPassLink = New System.Windows.Forms.LinkLabel
        Me.loginButton = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.password = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.username = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.NoticeGeneralCheck = New System.Windows.Forms.CheckBox
        Me.NoticeFormationCheck = New System.Windows.Forms.CheckBox
        Me.CourrielText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.CourrielLabel = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.TelephoneText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.CompagnieText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.NomText = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.MessageDownloadDemo = New Infragistics.Win.Misc.UltraLabel
        Me.DownloadDemoLicense = New Infragistics.Win.Misc.UltraButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.FermerBtn = New Infragistics.Win.Misc.UltraButton
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.infoLicence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.password, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.username, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.CourrielText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelephoneText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CompagnieText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NomText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.rejoindre)
        Me.UltraTabPageControl1.Controls.Add(Me.message)
        Me.UltraTabPageControl1.Controls.Add(Me.buyButton)
        Me.UltraTabPageControl1.Controls.Add(Me.goToLoginButton)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl1.Controls.Add(Me.video)
        Me.UltraTabPageControl1.Controls.Add(Me.continueButton)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(543, 312)
        '
        'rejoindre
        '
        Me.rejoindre.AutoSize = True
        Me.rejoindre.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rejoindre.Location = New System.Drawing.Point(220, 186)
        Me.rejoindre.Name = "rejoindre"
        Me.rejoindre.Size = New System.Drawing.Size(101, 17)
        Me.rejoindre.TabIndex = 9
        Me.rejoindre.TabStop = True
        Me.rejoindre.Text = "Nous rejoindre"
        Me.rejoindre.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'message
        '
        Appearance4.FontData.Name = "Arial"
        Appearance4.FontData.SizeInPoints = 10.25!
        Me.message.Appearance = Appearance4
        Me.message.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.message.Location = New System.Drawing.Point(31, 39)
        Me.message.Name = "message"
        Me.message.Size = New System.Drawing.Size(478, 67)
        Me.message.TabIndex = 0
        Me.message.Text = "Message"
        '
        'buyButton
        '
        Me.buyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.buyButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buyButton.Location = New System.Drawing.Point(324, 256)
        Me.buyButton.Name = "buyButton"
        Me.buyButton.Size = New System.Drawing.Size(186, 32)
        Me.buyButton.TabIndex = 8
        Me.buyButton.Text = "Acheter"
        '
        'goToLoginButton
        '
        Me.goToLoginButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.goToLoginButton.AutoSize = True
        Me.goToLoginButton.Location = New System.Drawing.Point(350, 291)
        Me.goToLoginButton.Name = "goToLoginButton"
        Me.goToLoginButton.Size = New System.Drawing.Size(162, 13)
        Me.goToLoginButton.TabIndex = 4
        Me.goToLoginButton.TabStop = True
        Me.goToLoginButton.Text = "J'ai déjà fait l'achat d'une licence"
        '
        'UltraLabel1
        '
        Appearance10.FontData.Name = "Arial"
        Appearance10.FontData.SizeInPoints = 10.25!
        Me.UltraLabel1.Appearance = Appearance10
        Me.UltraLabel1.Location = New System.Drawing.Point(33, 123)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(478, 48)
        Me.UltraLabel1.TabIndex = 5
        Me.UltraLabel1.Text = "Besoin d'aide ? Visitez notre site Web pour nous rejoindre ou visionner la vidéo " & _
            "qui explique en détails comment fonctionne le logiciel."
        '
        'video
        '
        Me.video.AutoSize = True
        Me.video.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.video.Location = New System.Drawing.Point(225, 167)
        Me.video.Name = "video"
        Me.video.Size = New System.Drawing.Size(86, 17)
        Me.video.TabIndex = 6
        Me.video.TabStop = True
        Me.video.Text = "Vidéo d'aide"
        Me.video.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'continueButton
        '
        Me.continueButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.continueButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.continueButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.continueButton.Location = New System.Drawing.Point(31, 256)
        Me.continueButton.Name = "continueButton"
        Me.continueButton.Size = New System.Drawing.Size(186, 32)
        Me.continueButton.TabIndex = 1
        Me.continueButton.Text = "Essayer"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(2, 2)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(543, 312)
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.FermerBtn)
        Me.UltraGroupBox2.Controls.Add(Me.infoLicence)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(291, 72)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(225, 218)
        Me.UltraGroupBox2.TabIndex = 3
        Me.UltraGroupBox2.Text = "Informations sur votre licence"
        Me.UltraGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio2005
        '
        'infoLicence
        '
        Me.infoLicence.Location = New System.Drawing.Point(6, 41)
        Me.infoLicence.Multiline = True
        Me.infoLicence.Name = "infoLicence"
        Me.infoLicence.Size = New System.Drawing.Size(214, 167)
        Me.infoLicence.TabIndex = 0
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.buy2button)
        Me.UltraGroupBox1.Controls.Add(Me.forgetPassLink)
        Me.UltraGroupBox1.Controls.Add(Me.loginButton)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox1.Controls.Add(Me.password)
        Me.UltraGroupBox1.Controls.Add(Me.username)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(27, 72)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(240, 218)
        Me.UltraGroupBox1.TabIndex = 2
        Me.UltraGroupBox1.Text = "Votre compte sur editeur.example"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio2005
        '
        'buy2button
        '
        Me.buy2button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.buy2button.AutoSize = True
        Me.buy2button.BackColor = System.Drawing.Color.Transparent
        Me.buy2button.Location = New System.Drawing.Point(166, 195)
        Me.buy2button.Name = "buy2button"
        Me.buy2button.Size = New System.Drawing.Size(55, 13)
        Me.buy2button.TabIndex = 3
        Me.buy2button.TabStop = True
        Me.buy2button.Text = "S'abonner"
        '
        'forgetPassLink
        '
        Me.forgetPassLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.forgetPassLink.AutoSize = True
        Me.forgetPassLink.BackColor = System.Drawing.Color.Transparent
        Me.forgetPassLink.Location = New System.Drawing.Point(116, 195)
        Me.forgetPassLink.Name = "forgetPassLink"
        Me.forgetPassLink.Size = New System.Drawing.Size(108, 13)
        Me.forgetPassLink.TabIndex = 4
        Me.forgetPassLink.TabStop = True
        Me.forgetPassLink.Text = "Mot de passe oublié?"
        Me.forgetPassLink.Visible = False
        '
        'loginButton
        '
        Me.loginButton.Location = New System.Drawing.Point(147, 95)
        Me.loginButton.Name = "loginButton"
        Me.loginButton.Size = New System.Drawing.Size(75, 23)
        Me.loginButton.TabIndex = 2
        Me.loginButton.Text = "Soumettre"
        '
        'UltraLabel4
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Appearance = Appearance5
        Me.UltraLabel4.Location = New System.Drawing.Point(16, 68)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(86, 23)
        Me.UltraLabel4.TabIndex = 3
        Me.UltraLabel4.Text = "Mot de passe :"
        '
        'UltraLabel3
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Appearance = Appearance22
        Me.UltraLabel3.Location = New System.Drawing.Point(16, 44)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(87, 23)
        Me.UltraLabel3.TabIndex = 2
        Me.UltraLabel3.Text = "Nom d'usager :"
        '
        'password
        '
        Me.password.Location = New System.Drawing.Point(110, 63)
        Me.password.Name = "password"
        Me.password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.password.Size = New System.Drawing.Size(113, 21)
        Me.password.TabIndex = 1
        '
        'username
        '
        Me.username.Location = New System.Drawing.Point(110, 41)
        Me.username.Name = "username"
        Me.username.Size = New System.Drawing.Size(113, 21)
        Me.username.TabIndex = 0
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(27, 28)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(475, 37)
        Me.UltraLabel2.TabIndex = 0
        Me.UltraLabel2.Text = "Entrez votre nom et mot de passe tel que choisis lors de votre abonnement"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.LinkLabel1)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl3.Controls.Add(Me.NoticeGeneralCheck)
        Me.UltraTabPageControl3.Controls.Add(Me.NoticeFormationCheck)
        Me.UltraTabPageControl3.Controls.Add(Me.CourrielText)
        Me.UltraTabPageControl3.Controls.Add(Me.CourrielLabel)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl3.Controls.Add(Me.TelephoneText)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl3.Controls.Add(Me.CompagnieText)
        Me.UltraTabPageControl3.Controls.Add(Me.NomText)
        Me.UltraTabPageControl3.Controls.Add(Me.MessageDownloadDemo)
        Me.UltraTabPageControl3.Controls.Add(Me.DownloadDemoLicense)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(543, 312)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(349, 290)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(162, 13)
        Me.LinkLabel1.TabIndex = 22
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "J'ai déjà fait l'achat d'une licence"
        '
        'UltraLabel8
        '
        Appearance6.FontData.Name = "Microsoft Sans Serif"
        Appearance6.FontData.SizeInPoints = 8.0!
        Me.UltraLabel8.Appearance = Appearance6
        Me.UltraLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(33, 208)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(413, 45)
        Me.UltraLabel8.TabIndex = 21
        Me.UltraLabel8.Text = resources.GetString("UltraLabel8.Text")
        '
        'NoticeGeneralCheck
        '
        Me.NoticeGeneralCheck.AutoSize = True
        Me.NoticeGeneralCheck.Location = New System.Drawing.Point(-78, 278)
        Me.NoticeGeneralCheck.Name = "NoticeGeneralCheck"
        Me.NoticeGeneralCheck.Size = New System.Drawing.Size(290, 17)
        Me.NoticeGeneralCheck.TabIndex = 20
        Me.NoticeGeneralCheck.Text = "Recevoir nos promotions et les offres de nos partenaires"
        Me.NoticeGeneralCheck.UseVisualStyleBackColor = True
        Me.NoticeGeneralCheck.Visible = False
        '
        'NoticeFormationCheck
        '
        Me.NoticeFormationCheck.AutoSize = True
        Me.NoticeFormationCheck.Checked = True
        Me.NoticeFormationCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NoticeFormationCheck.Enabled = False
        Me.NoticeFormationCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoticeFormationCheck.ForeColor = System.Drawing.Color.Black
        Me.NoticeFormationCheck.Location = New System.Drawing.Point(12, 284)
        Me.NoticeFormationCheck.Name = "NoticeFormationCheck"
        Me.NoticeFormationCheck.Size = New System.Drawing.Size(313, 30)
        Me.NoticeFormationCheck.TabIndex = 19
        Me.NoticeFormationCheck.Text = "Vous acceptez de recevoir un courriel de notre part," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " après quoi vous pourrez vous d" & _
            "ésinscrire facilement si désiré"
        Me.NoticeFormationCheck.UseVisualStyleBackColor = True
        Me.NoticeFormationCheck.Visible = False
        '
        'CourrielText
        '
        Me.CourrielText.Location = New System.Drawing.Point(144, 166)
        Me.CourrielText.Name = "CourrielText"
        Me.CourrielText.Size = New System.Drawing.Size(223, 21)
        Me.CourrielText.TabIndex = 3
        '
        'CourrielLabel
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Right"
        Me.CourrielLabel.Appearance = Appearance1
        Me.CourrielLabel.Location = New System.Drawing.Point(33, 170)
        Me.CourrielLabel.Name = "CourrielLabel"
        Me.CourrielLabel.Size = New System.Drawing.Size(101, 23)
        Me.CourrielLabel.TabIndex = 18
        Me.CourrielLabel.Text = "Adresse courriel*:"
        '
        'UltraLabel7
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Right"
        Me.UltraLabel7.Appearance = Appearance7
        Me.UltraLabel7.Location = New System.Drawing.Point(48, 122)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(86, 23)
        Me.UltraLabel7.TabIndex = 16
        Me.UltraLabel7.Text = "Téléphone:"
        '
        'TelephoneText
        '
        Me.TelephoneText.Location = New System.Drawing.Point(144, 118)
        Me.TelephoneText.Name = "TelephoneText"
        Me.TelephoneText.Size = New System.Drawing.Size(223, 21)
        Me.TelephoneText.TabIndex = 2
        '
        'UltraLabel5
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Right"
        Me.UltraLabel5.Appearance = Appearance2
        Me.UltraLabel5.Location = New System.Drawing.Point(48, 66)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(86, 23)
        Me.UltraLabel5.TabIndex = 14
        Me.UltraLabel5.Text = "Compagnie:"
        '
        'UltraLabel6
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Right"
        Me.UltraLabel6.Appearance = Appearance3
        Me.UltraLabel6.Location = New System.Drawing.Point(46, 92)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(87, 23)
        Me.UltraLabel6.TabIndex = 13
        Me.UltraLabel6.Text = "Nom:"
        '
        'CompagnieText
        '
        Me.CompagnieText.Location = New System.Drawing.Point(144, 63)
        Me.CompagnieText.Name = "CompagnieText"
        Me.CompagnieText.Size = New System.Drawing.Size(223, 21)
        Me.CompagnieText.TabIndex = 0
        '
        'NomText
        '
        Me.NomText.Location = New System.Drawing.Point(144, 91)
        Me.NomText.Name = "NomText"
        Me.NomText.Size = New System.Drawing.Size(223, 21)
        Me.NomText.TabIndex = 1
        '
        'MessageDownloadDemo
        '
        Appearance11.FontData.Name = "Arial"
        Appearance11.FontData.SizeInPoints = 9.25!
        Me.MessageDownloadDemo.Appearance = Appearance11
        Me.MessageDownloadDemo.Location = New System.Drawing.Point(32, 14)
        Me.MessageDownloadDemo.Name = "MessageDownloadDemo"
        Me.MessageDownloadDemo.Size = New System.Drawing.Size(434, 67)
        Me.MessageDownloadDemo.TabIndex = 9
        Me.MessageDownloadDemo.Text = "Merci de votre intérêt pour Bâtisoft. Pour activer votre version d'essai sans fra" & _
            "is de 30 jours, veuillez fournir les renseignement suivants:"
        '
        'DownloadDemoLicense
        '
        Me.DownloadDemoLicense.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DownloadDemoLicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DownloadDemoLicense.Location = New System.Drawing.Point(240, 253)
        Me.DownloadDemoLicense.Name = "DownloadDemoLicense"
        Me.DownloadDemoLicense.Size = New System.Drawing.Size(271, 32)
        Me.DownloadDemoLicense.TabIndex = 4
        Me.DownloadDemoLicense.Text = "J'accepte, démarrer la période d'essai"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(544, 87)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Location = New System.Drawing.Point(-2, 81)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(569, 316)
        Me.UltraTabControl1.TabButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.UltraTabControl1.TabIndex = 9
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.RightTop
        Tab1.TabPage = Me.UltraTabPageControl1
        Tab1.Text = "tab1"
        Tab2.TabPage = Me.UltraTabPageControl2
        Tab2.Text = "tab2"
        Tab3.TabPage = Me.UltraTabPageControl3
        Tab3.Text = "tab3"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab1, Tab2, Tab3})
        Me.UltraTabControl1.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraTabControl1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(543, 312)
        '
        'FermerBtn
        '
        Me.FermerBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FermerBtn.Location = New System.Drawing.Point(139, 177)
        Me.FermerBtn.Name = "FermerBtn"
        Me.FermerBtn.Size = New System.Drawing.Size(75, 23)
        Me.FermerBtn.TabIndex = 5
        Me.FermerBtn.Text = "Continuer"
        Me.FermerBtn.Visible = False
        '
        'OptionsLicence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(542, 396)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsLicence"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bâtisoft - Options d'activation"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.infoLicence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.password, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.username, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.CourrielText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelephoneText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CompagnieText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NomText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents message As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents goToLoginButton As System.Windows.Forms.LinkLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents video As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents buyButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents username As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents password As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents forgetPassLink As System.Windows.Forms.LinkLabel
    Friend WithEvents loginButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents buy2button As System.Windows.Forms.LinkLabel
    Friend WithEvents infoLicence As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Protected WithEvents continueButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents rejoindre As System.Windows.Forms.LinkLabel
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents MessageDownloadDemo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents DownloadDemoLicense As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CompagnieText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NomText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CourrielText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CourrielLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TelephoneText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NoticeGeneralCheck As System.Windows.Forms.CheckBox
    Friend WithEvents NoticeFormationCheck As System.Windows.Forms.CheckBox
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents FermerBtn As Infragistics.Win.Misc.UltraButton
End Class
