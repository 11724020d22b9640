<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactAdd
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.NomCompagnie = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.PrenomPersonne = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.NomPersonne = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.Poste = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.NomFiche = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TelTravail = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.TelMaison = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.Cell = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Fax = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.Courriel = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TelTravail2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel()
        Me.PosteTravail = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.PosteTravail2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.NoRue = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Lablewh = New Infragistics.Win.Misc.UltraLabel()
        Me.Ville = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.CodePostal = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Pays = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.Province = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.www = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Notes = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Accept = New Infragistics.Win.Misc.UltraButton()
        Me.Cancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.NomCompagnie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrenomPersonne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NomPersonne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Poste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NomFiche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.TelTravail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelMaison, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cell, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Courriel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelTravail2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PosteTravail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PosteTravail2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.NoRue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ville, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodePostal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Province, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.www, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.Notes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox1.Controls.Add(Me.NomCompagnie)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox1.Controls.Add(Me.PrenomPersonne)
        Me.UltraGroupBox1.Controls.Add(Me.NomPersonne)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox1.Controls.Add(Me.Poste)
        Me.UltraGroupBox1.Controls.Add(Me.NomFiche)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 2)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(328, 184)
        Me.UltraGroupBox1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox1.TabIndex = 0
        Me.UltraGroupBox1.Text = "Contact"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'NomCompagnie
        '
        Me.NomCompagnie.Location = New System.Drawing.Point(88, 56)
        Me.NomCompagnie.Name = "NomCompagnie"
        Me.NomCompagnie.Size = New System.Drawing.Size(224, 21)
        Me.NomCompagnie.TabIndex = 0
        '
        'UltraLabel2
        '
        Me.UltraLabel2.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 56)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel2.TabIndex = 0
        Me.UltraLabel2.Text = "Compagnie:"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 80)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel3.TabIndex = 0
        Me.UltraLabel3.Text = "Prénom:"
        '
        'PrenomPersonne
        '
        Me.PrenomPersonne.Location = New System.Drawing.Point(88, 80)
        Me.PrenomPersonne.Name = "PrenomPersonne"
        Me.PrenomPersonne.Size = New System.Drawing.Size(224, 21)
        Me.PrenomPersonne.TabIndex = 2
        '
        'NomPersonne
        '
        Me.NomPersonne.Location = New System.Drawing.Point(88, 104)
        Me.NomPersonne.Name = "NomPersonne"
        Me.NomPersonne.Size = New System.Drawing.Size(224, 21)
        Me.NomPersonne.TabIndex = 3
        '
        'UltraLabel4
        '
        Me.UltraLabel4.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(8, 104)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel4.TabIndex = 0
        Me.UltraLabel4.Text = "Nom:"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 128)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(80, 23)
        Me.UltraLabel5.TabIndex = 0
        Me.UltraLabel5.Text = "Poste occupé:"
        '
        'Poste
        '
        Me.Poste.Location = New System.Drawing.Point(88, 128)
        Me.Poste.Name = "Poste"
        Me.Poste.Size = New System.Drawing.Size(224, 21)
        Me.Poste.TabIndex = 4
        '
        'NomFiche
        '
        Me.NomFiche.Location = New System.Drawing.Point(88, 32)
        Me.NomFiche.Name = "NomFiche"
        Me.NomFiche.Size = New System.Drawing.Size(224, 21)
        Me.NomFiche.TabIndex = 1
        '
        'UltraLabel1
        '
        Me.UltraLabel1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 32)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Nom affiché:"
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox2.Controls.Add(Me.TelTravail)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel6)
        Me.UltraGroupBox2.Controls.Add(Me.TelMaison)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel7)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel8)
        Me.UltraGroupBox2.Controls.Add(Me.Cell)
        Me.UltraGroupBox2.Controls.Add(Me.Fax)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel9)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel10)
        Me.UltraGroupBox2.Controls.Add(Me.Courriel)
        Me.UltraGroupBox2.Controls.Add(Me.TelTravail2)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel16)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel17)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel18)
        Me.UltraGroupBox2.Controls.Add(Me.PosteTravail)
        Me.UltraGroupBox2.Controls.Add(Me.PosteTravail2)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(328, 2)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(328, 184)
        Me.UltraGroupBox2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox2.TabIndex = 2
        Me.UltraGroupBox2.Text = "Infos"
        Me.UltraGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'TelTravail
        '
        Me.TelTravail.Location = New System.Drawing.Point(88, 32)
        Me.TelTravail.Name = "TelTravail"
        Me.TelTravail.Size = New System.Drawing.Size(104, 21)
        Me.TelTravail.TabIndex = 0
        '
        'UltraLabel6
        '
        Me.UltraLabel6.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Location = New System.Drawing.Point(8, 32)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel6.TabIndex = 0
        Me.UltraLabel6.Text = "Tél. travail:"
        '
        'TelMaison
        '
        Me.TelMaison.Location = New System.Drawing.Point(88, 80)
        Me.TelMaison.Name = "TelMaison"
        Me.TelMaison.Size = New System.Drawing.Size(104, 21)
        Me.TelMaison.TabIndex = 4
        '
        'UltraLabel7
        '
        Me.UltraLabel7.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(8, 80)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel7.TabIndex = 0
        Me.UltraLabel7.Text = "Tél. maison:"
        '
        'UltraLabel8
        '
        Me.UltraLabel8.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel8.Location = New System.Drawing.Point(8, 104)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel8.TabIndex = 0
        Me.UltraLabel8.Text = "Cellulaire:"
        '
        'Cell
        '
        Me.Cell.Location = New System.Drawing.Point(88, 104)
        Me.Cell.Name = "Cell"
        Me.Cell.Size = New System.Drawing.Size(104, 21)
        Me.Cell.TabIndex = 5
        '
        'Fax
        '
        Me.Fax.Location = New System.Drawing.Point(88, 128)
        Me.Fax.Name = "Fax"
        Me.Fax.Size = New System.Drawing.Size(104, 21)
        Me.Fax.TabIndex = 6
        '
        'UltraLabel9
        '
        Me.UltraLabel9.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel9.Location = New System.Drawing.Point(8, 128)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel9.TabIndex = 0
        Me.UltraLabel9.Text = "Fax:"
        '
        'UltraLabel10
        '
        Me.UltraLabel10.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel10.Location = New System.Drawing.Point(8, 152)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(80, 23)
        Me.UltraLabel10.TabIndex = 0
        Me.UltraLabel10.Text = "Courriel:"
        '
        'Courriel
        '
        Me.Courriel.Location = New System.Drawing.Point(88, 152)
        Me.Courriel.Name = "Courriel"
        Me.Courriel.Size = New System.Drawing.Size(224, 21)
        Me.Courriel.TabIndex = 7
        '
        'TelTravail2
        '
        Me.TelTravail2.Location = New System.Drawing.Point(88, 56)
        Me.TelTravail2.Name = "TelTravail2"
        Me.TelTravail2.Size = New System.Drawing.Size(104, 21)
        Me.TelTravail2.TabIndex = 2
        '
        'UltraLabel16
        '
        Me.UltraLabel16.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel16.Location = New System.Drawing.Point(8, 56)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel16.TabIndex = 0
        Me.UltraLabel16.Text = "Tél. travail 2:"
        '
        'UltraLabel17
        '
        Me.UltraLabel17.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel17.Location = New System.Drawing.Point(200, 32)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(32, 23)
        Me.UltraLabel17.TabIndex = 0
        Me.UltraLabel17.Text = "poste "
        '
        'UltraLabel18
        '
        Me.UltraLabel18.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel18.Location = New System.Drawing.Point(200, 56)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(32, 23)
        Me.UltraLabel18.TabIndex = 0
        Me.UltraLabel18.Text = "poste "
        '
        'PosteTravail
        '
        Me.PosteTravail.Location = New System.Drawing.Point(240, 32)
        Me.PosteTravail.Name = "PosteTravail"
        Me.PosteTravail.Size = New System.Drawing.Size(72, 21)
        Me.PosteTravail.TabIndex = 1
        '
        'PosteTravail2
        '
        Me.PosteTravail2.Location = New System.Drawing.Point(240, 56)
        Me.PosteTravail2.Name = "PosteTravail2"
        Me.PosteTravail2.Size = New System.Drawing.Size(72, 21)
        Me.PosteTravail2.TabIndex = 3
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox3.Controls.Add(Me.NoRue)
        Me.UltraGroupBox3.Controls.Add(Me.Lablewh)
        Me.UltraGroupBox3.Controls.Add(Me.Ville)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel12)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel13)
        Me.UltraGroupBox3.Controls.Add(Me.CodePostal)
        Me.UltraGroupBox3.Controls.Add(Me.Pays)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel14)
        Me.UltraGroupBox3.Controls.Add(Me.Province)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel15)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel11)
        Me.UltraGroupBox3.Controls.Add(Me.www)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(0, 187)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(328, 160)
        Me.UltraGroupBox3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox3.TabIndex = 1
        Me.UltraGroupBox3.Text = "Adresse"
        Me.UltraGroupBox3.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'NoRue
        '
        Me.NoRue.Location = New System.Drawing.Point(88, 32)
        Me.NoRue.Name = "NoRue"
        Me.NoRue.Size = New System.Drawing.Size(224, 21)
        Me.NoRue.TabIndex = 0
        '
        'Lablewh
        '
        Me.Lablewh.BackColor = System.Drawing.Color.Transparent
        Me.Lablewh.Location = New System.Drawing.Point(8, 32)
        Me.Lablewh.Name = "Lablewh"
        Me.Lablewh.Size = New System.Drawing.Size(72, 23)
        Me.Lablewh.TabIndex = 0
        Me.Lablewh.Text = "No. et rue:"
        '
        'Ville
        '
        Me.Ville.Location = New System.Drawing.Point(88, 56)
        Me.Ville.Name = "Ville"
        Me.Ville.Size = New System.Drawing.Size(224, 21)
        Me.Ville.TabIndex = 1
        '
        'UltraLabel12
        '
        Me.UltraLabel12.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel12.Location = New System.Drawing.Point(8, 56)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel12.TabIndex = 0
        Me.UltraLabel12.Text = "Ville:"
        '
        'UltraLabel13
        '
        Me.UltraLabel13.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel13.Location = New System.Drawing.Point(8, 104)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel13.TabIndex = 0
        Me.UltraLabel13.Text = "Code postal:"
        '
        'CodePostal
        '
        Me.CodePostal.Location = New System.Drawing.Point(88, 104)
        Me.CodePostal.Name = "CodePostal"
        Me.CodePostal.Size = New System.Drawing.Size(104, 21)
        Me.CodePostal.TabIndex = 4
        '
        'Pays
        '
        Me.Pays.Location = New System.Drawing.Point(232, 80)
        Me.Pays.Name = "Pays"
        Me.Pays.Size = New System.Drawing.Size(80, 21)
        Me.Pays.TabIndex = 3
        '
        'UltraLabel14
        '
        Me.UltraLabel14.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel14.Location = New System.Drawing.Point(200, 80)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(40, 23)
        Me.UltraLabel14.TabIndex = 0
        Me.UltraLabel14.Text = "Pays:"
        '
        'Province
        '
        Me.Province.Location = New System.Drawing.Point(88, 80)
        Me.Province.Name = "Province"
        Me.Province.Size = New System.Drawing.Size(104, 21)
        Me.Province.TabIndex = 2
        Me.Province.Text = "Québec"
        '
        'UltraLabel15
        '
        Me.UltraLabel15.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel15.Location = New System.Drawing.Point(8, 80)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel15.TabIndex = 0
        Me.UltraLabel15.Text = "Province:"
        '
        'UltraLabel11
        '
        Me.UltraLabel11.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel11.Location = New System.Drawing.Point(8, 128)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(72, 23)
        Me.UltraLabel11.TabIndex = 0
        Me.UltraLabel11.Text = "Site web:"
        '
        'www
        '
        Me.www.Location = New System.Drawing.Point(88, 128)
        Me.www.Name = "www"
        Me.www.Size = New System.Drawing.Size(224, 21)
        Me.www.TabIndex = 5
        Me.www.Text = "www."
        '
        'UltraGroupBox4
        '
        Me.UltraGroupBox4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox4.Controls.Add(Me.Notes)
        Me.UltraGroupBox4.Location = New System.Drawing.Point(328, 187)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(328, 160)
        Me.UltraGroupBox4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGroupBox4.TabIndex = 3
        Me.UltraGroupBox4.Text = "Notes"
        Me.UltraGroupBox4.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Notes
        '
        Me.Notes.AcceptsReturn = True
        Me.Notes.Location = New System.Drawing.Point(16, 32)
        Me.Notes.Multiline = True
        Me.Notes.Name = "Notes"
        Me.Notes.Size = New System.Drawing.Size(296, 120)
        Me.Notes.TabIndex = 0
        '
        'Accept
        '
        Me.Accept.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Accept.Appearance = Appearance1
        Me.Accept.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Accept.HotTrackAppearance = Appearance2
        Me.Accept.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Accept.Location = New System.Drawing.Point(464, 349)
        Me.Accept.Name = "Accept"
        Me.Accept.Size = New System.Drawing.Size(88, 24)
        Me.Accept.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Accept.TabIndex = 4
        Me.Accept.Text = "OK"
        Me.Accept.WrapText = False
        '
        'Cancel
        '
        Me.Cancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Appearance3.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Cancel.Appearance = Appearance3
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.Cancel.HotTrackAppearance = Appearance4
        Me.Cancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.Cancel.Location = New System.Drawing.Point(566, 349)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(88, 24)
        Me.Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.Cancel.TabIndex = 5
        Me.Cancel.Text = "Annuler"
        Me.Cancel.WrapText = False
        '
        'ContactAdd
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(658, 376)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.Controls.Add(Me.UltraGroupBox3)
        Me.Controls.Add(Me.UltraGroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ContactAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ajout d'un contact (Équipement de bureau: Fournisseur)"
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.NomCompagnie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrenomPersonne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NomPersonne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Poste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NomFiche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.TelTravail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelMaison, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cell, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Courriel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelTravail2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosteTravail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosteTravail2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        CType(Me.NoRue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ville, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodePostal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Province, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.www, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        CType(Me.Notes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Accept As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents NomFiche As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NomCompagnie As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Poste As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TelTravail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TelMaison As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Cell As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Fax As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Courriel As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NoRue As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Lablewh As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Ville As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CodePostal As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Pays As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Province As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Notes As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents www As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PrenomPersonne As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents NomPersonne As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TelTravail2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PosteTravail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PosteTravail2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
