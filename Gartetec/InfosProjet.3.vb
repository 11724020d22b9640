Imports System.io
Imports System.Data.SqlClient
Imports System.Management
Imports System.Runtime.InteropServices

Partial Public Class InfosProjet
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance146 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Column 0")
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'UltraGroupBox16
        '
        Me.UltraGroupBox16.Text = "Notes"
        '
        'NotesAss
        '
        Me.NotesAss.AcceptsReturn = True
        Me.NotesAss.Location = New System.Drawing.Point(18, 39)
        Me.NotesAss.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NotesAss.Multiline = True
        Me.NotesAss.Name = "NotesAss"
        Me.NotesAss.Size = New System.Drawing.Size(341, 143)
        Me.NotesAss.TabIndex = 0
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox17)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox18)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox19)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox20)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl4.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(789, 461)
        '
        'UltraGroupBox17
        '
        Me.UltraGroupBox17.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox17.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.ShadowOnly
        Me.UltraGroupBox17.Controls.Add(Me.OuvrirFenContactClient)
        Me.UltraGroupBox17.Controls.Add(Me.NomCompagnieClient)
        Me.UltraGroupBox17.Controls.Add(Me.UltraLabel82)
        Me.UltraGroupBox17.Controls.Add(Me.UltraLabel83)
        Me.UltraGroupBox17.Controls.Add(Me.PrenomPersonneClient)
        Me.UltraGroupBox17.Controls.Add(Me.NomPersonneClient)
        Me.UltraGroupBox17.Controls.Add(Me.UltraLabel84)
        Me.UltraGroupBox17.Controls.Add(Me.UltraLabel85)
        Me.UltraGroupBox17.Controls.Add(Me.PosteClient)
        Me.UltraGroupBox17.Controls.Add(Me.NomFicheClient)
        Me.UltraGroupBox17.Controls.Add(Me.UltraLabel81)
        Appearance95.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox17.HeaderAppearance = Appearance95
        Me.UltraGroupBox17.Location = New System.Drawing.Point(5, 13)
        Me.UltraGroupBox17.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox17.Name = "UltraGroupBox17"
        Me.UltraGroupBox17.Size = New System.Drawing.Size(378, 221)
        Me.UltraGroupBox17.TabIndex = 11
        Me.UltraGroupBox17.Text = "Contact"
        '
        'OuvrirFenContactClient
        '
        Me.OuvrirFenContactClient.AcceptsFocus = False
        Me.OuvrirFenContactClient.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance73.Image = 0
        Me.OuvrirFenContactClient.Appearance = Appearance73
        Me.OuvrirFenContactClient.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance82.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance82.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.OuvrirFenContactClient.HotTrackAppearance = Appearance82
        Me.OuvrirFenContactClient.ImageList = Me.ImageList1
        Me.OuvrirFenContactClient.ImageSize = New System.Drawing.Size(20, 13)
        Me.OuvrirFenContactClient.Location = New System.Drawing.Point(332, 39)
        Me.OuvrirFenContactClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OuvrirFenContactClient.Name = "OuvrirFenContactClient"
        Me.OuvrirFenContactClient.Size = New System.Drawing.Size(26, 22)
        Me.OuvrirFenContactClient.TabIndex = 14
        Me.OuvrirFenContactClient.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.OuvrirFenContactClient.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'NomCompagnieClient
        '
        Me.NomCompagnieClient.Location = New System.Drawing.Point(102, 68)
        Me.NomCompagnieClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NomCompagnieClient.Name = "NomCompagnieClient"
        Me.NomCompagnieClient.Size = New System.Drawing.Size(257, 21)
        Me.NomCompagnieClient.TabIndex = 0
        '
        'UltraLabel82
        '
        Me.UltraLabel82.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel82.Location = New System.Drawing.Point(10, 68)
        Me.UltraLabel82.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel82.Name = "UltraLabel82"
        Me.UltraLabel82.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel82.TabIndex = 0
        Me.UltraLabel82.Text = "Compagnie:"
        '
        'UltraLabel83
        '
        Me.UltraLabel83.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel83.Location = New System.Drawing.Point(10, 96)
        Me.UltraLabel83.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel83.Name = "UltraLabel83"
        Me.UltraLabel83.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel83.TabIndex = 0
        Me.UltraLabel83.Text = "Prénom:"
        '
        'PrenomPersonneClient
        '
        Me.PrenomPersonneClient.Location = New System.Drawing.Point(102, 96)
        Me.PrenomPersonneClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PrenomPersonneClient.Name = "PrenomPersonneClient"
        Me.PrenomPersonneClient.Size = New System.Drawing.Size(257, 21)
        Me.PrenomPersonneClient.TabIndex = 2
        '
        'NomPersonneClient
        '
        Me.NomPersonneClient.Location = New System.Drawing.Point(102, 125)
        Me.NomPersonneClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NomPersonneClient.Name = "NomPersonneClient"
        Me.NomPersonneClient.Size = New System.Drawing.Size(257, 21)
        Me.NomPersonneClient.TabIndex = 3
        '
        'UltraLabel84
        '
        Me.UltraLabel84.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel84.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel84.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel84.Name = "UltraLabel84"
        Me.UltraLabel84.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel84.TabIndex = 0
        Me.UltraLabel84.Text = "Nom:"
        '
        'UltraLabel85
        '
        Me.UltraLabel85.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel85.Location = New System.Drawing.Point(10, 153)
        Me.UltraLabel85.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel85.Name = "UltraLabel85"
        Me.UltraLabel85.Size = New System.Drawing.Size(92, 27)
        Me.UltraLabel85.TabIndex = 0
        Me.UltraLabel85.Text = "Poste occupé:"
        '
        'PosteClient
        '
        Me.PosteClient.Location = New System.Drawing.Point(102, 153)
        Me.PosteClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PosteClient.Name = "PosteClient"
        Me.PosteClient.Size = New System.Drawing.Size(257, 21)
        Me.PosteClient.TabIndex = 4
        '
        'NomFicheClient
        '
        Me.NomFicheClient.Location = New System.Drawing.Point(102, 39)
        Me.NomFicheClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NomFicheClient.Name = "NomFicheClient"
        Me.NomFicheClient.Size = New System.Drawing.Size(230, 21)
        Me.NomFicheClient.TabIndex = 1
        '
        'UltraLabel81
        '
        Me.UltraLabel81.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel81.Location = New System.Drawing.Point(10, 39)
        Me.UltraLabel81.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel81.Name = "UltraLabel81"
        Me.UltraLabel81.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel81.TabIndex = 0
        Me.UltraLabel81.Text = "Nom affiché:"
        '
        'UltraGroupBox18
        '
        Me.UltraGroupBox18.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox18.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.ShadowOnly
        Me.UltraGroupBox18.Controls.Add(Me.TelTravailClient)
        Me.UltraGroupBox18.Controls.Add(Me.UltraLabel86)
        Me.UltraGroupBox18.Controls.Add(Me.TelMaisonClient)
        Me.UltraGroupBox18.Controls.Add(Me.UltraLabel87)
        Me.UltraGroupBox18.Controls.Add(Me.UltraLabel88)
        Me.UltraGroupBox18.Controls.Add(Me.CellClient)
        Me.UltraGroupBox18.Controls.Add(Me.FaxClient)
        Me.UltraGroupBox18.Controls.Add(Me.UltraLabel89)
        Me.UltraGroupBox18.Controls.Add(Me.UltraLabel90)
        Me.UltraGroupBox18.Controls.Add(Me.CourrielClient)
        Me.UltraGroupBox18.Controls.Add(Me.TelTravail2Client)
        Me.UltraGroupBox18.Controls.Add(Me.UltraLabel91)
        Me.UltraGroupBox18.Controls.Add(Me.UltraLabel92)
        Me.UltraGroupBox18.Controls.Add(Me.UltraLabel93)
        Me.UltraGroupBox18.Controls.Add(Me.PosteTravailClient)
        Me.UltraGroupBox18.Controls.Add(Me.PosteTravail2Client)
        Appearance83.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox18.HeaderAppearance = Appearance83
        Me.UltraGroupBox18.Location = New System.Drawing.Point(393, 13)
        Me.UltraGroupBox18.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox18.Name = "UltraGroupBox18"
        Me.UltraGroupBox18.Size = New System.Drawing.Size(377, 221)
        Me.UltraGroupBox18.TabIndex = 12
        Me.UltraGroupBox18.Text = "Infos"
        '
        'TelTravailClient
        '
        Me.TelTravailClient.Location = New System.Drawing.Point(102, 39)
        Me.TelTravailClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TelTravailClient.Name = "TelTravailClient"
        Me.TelTravailClient.Size = New System.Drawing.Size(119, 21)
        Me.TelTravailClient.TabIndex = 0
        '
        'UltraLabel86
        '
        Me.UltraLabel86.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel86.Location = New System.Drawing.Point(10, 39)
        Me.UltraLabel86.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel86.Name = "UltraLabel86"
        Me.UltraLabel86.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel86.TabIndex = 0
        Me.UltraLabel86.Text = "Tél. travail:"
        '
        'TelMaisonClient
        '
        Me.TelMaisonClient.Location = New System.Drawing.Point(102, 96)
        Me.TelMaisonClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TelMaisonClient.Name = "TelMaisonClient"
        Me.TelMaisonClient.Size = New System.Drawing.Size(119, 21)
        Me.TelMaisonClient.TabIndex = 5
        '
        'UltraLabel87
        '
        Me.UltraLabel87.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel87.Location = New System.Drawing.Point(10, 96)
        Me.UltraLabel87.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel87.Name = "UltraLabel87"
        Me.UltraLabel87.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel87.TabIndex = 0
        Me.UltraLabel87.Text = "Tél. maison:"
        '
        'UltraLabel88
        '
        Me.UltraLabel88.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel88.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel88.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel88.Name = "UltraLabel88"
        Me.UltraLabel88.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel88.TabIndex = 0
        Me.UltraLabel88.Text = "Cellulaire:"
        '
        'CellClient
        '
        Me.CellClient.Location = New System.Drawing.Point(102, 125)
        Me.CellClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CellClient.Name = "CellClient"
        Me.CellClient.Size = New System.Drawing.Size(119, 21)
        Me.CellClient.TabIndex = 6
        '
        'FaxClient
        '
        Me.FaxClient.Location = New System.Drawing.Point(102, 153)
        Me.FaxClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.FaxClient.Name = "FaxClient"
        Me.FaxClient.Size = New System.Drawing.Size(119, 21)
        Me.FaxClient.TabIndex = 7
        '
        'UltraLabel89
        '
        Me.UltraLabel89.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel89.Location = New System.Drawing.Point(10, 153)
        Me.UltraLabel89.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel89.Name = "UltraLabel89"
        Me.UltraLabel89.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel89.TabIndex = 0
        Me.UltraLabel89.Text = "Fax:"
        '
        'UltraLabel90
        '
        Me.UltraLabel90.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel90.Location = New System.Drawing.Point(10, 182)
        Me.UltraLabel90.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel90.Name = "UltraLabel90"
        Me.UltraLabel90.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel90.TabIndex = 0
        Me.UltraLabel90.Text = "Courriel:"
        '
        'CourrielClient
        '
        Me.CourrielClient.Location = New System.Drawing.Point(102, 182)
        Me.CourrielClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CourrielClient.Name = "CourrielClient"
        Me.CourrielClient.Size = New System.Drawing.Size(257, 21)
        Me.CourrielClient.TabIndex = 8
        '
        'TelTravail2Client
        '
        Me.TelTravail2Client.Location = New System.Drawing.Point(102, 68)
        Me.TelTravail2Client.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TelTravail2Client.Name = "TelTravail2Client"
        Me.TelTravail2Client.Size = New System.Drawing.Size(119, 21)
        Me.TelTravail2Client.TabIndex = 3
        '
        'UltraLabel91
        '
        Me.UltraLabel91.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel91.Location = New System.Drawing.Point(10, 68)
        Me.UltraLabel91.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel91.Name = "UltraLabel91"
        Me.UltraLabel91.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel91.TabIndex = 0
        Me.UltraLabel91.Text = "Tél. travail 2:"
        '
        'UltraLabel92
        '
        Me.UltraLabel92.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel92.Location = New System.Drawing.Point(230, 39)
        Me.UltraLabel92.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel92.Name = "UltraLabel92"
        Me.UltraLabel92.Size = New System.Drawing.Size(36, 27)
        Me.UltraLabel92.TabIndex = 1
        Me.UltraLabel92.Text = "poste "
        '
        'UltraLabel93
        '
        Me.UltraLabel93.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel93.Location = New System.Drawing.Point(230, 68)
        Me.UltraLabel93.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel93.Name = "UltraLabel93"
        Me.UltraLabel93.Size = New System.Drawing.Size(36, 27)
        Me.UltraLabel93.TabIndex = 0
        Me.UltraLabel93.Text = "poste "
        '
        'PosteTravailClient
        '
        Me.PosteTravailClient.Location = New System.Drawing.Point(276, 39)
        Me.PosteTravailClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PosteTravailClient.Name = "PosteTravailClient"
        Me.PosteTravailClient.Size = New System.Drawing.Size(83, 21)
        Me.PosteTravailClient.TabIndex = 2
        '
        'PosteTravail2Client
        '
        Me.PosteTravail2Client.Location = New System.Drawing.Point(276, 68)
        Me.PosteTravail2Client.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PosteTravail2Client.Name = "PosteTravail2Client"
        Me.PosteTravail2Client.Size = New System.Drawing.Size(83, 21)
        Me.PosteTravail2Client.TabIndex = 4
        '
        'UltraGroupBox19
        '
        Me.UltraGroupBox19.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox19.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.ShadowOnly
        Me.UltraGroupBox19.Controls.Add(Me.NoRueClient)
        Me.UltraGroupBox19.Controls.Add(Me.UltraLabel94)
        Me.UltraGroupBox19.Controls.Add(Me.VilleClient)
        Me.UltraGroupBox19.Controls.Add(Me.UltraLabel95)
        Me.UltraGroupBox19.Controls.Add(Me.UltraLabel96)
        Me.UltraGroupBox19.Controls.Add(Me.CodePostalClient)
        Me.UltraGroupBox19.Controls.Add(Me.PaysClient)
        Me.UltraGroupBox19.Controls.Add(Me.UltraLabel97)
        Me.UltraGroupBox19.Controls.Add(Me.ProvinceClient)
        Me.UltraGroupBox19.Controls.Add(Me.UltraLabel98)
        Me.UltraGroupBox19.Controls.Add(Me.UltraLabel99)
        Me.UltraGroupBox19.Controls.Add(Me.wwwClient)
        Me.UltraGroupBox19.Controls.Add(Me.CopierAdresse)
        Appearance84.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox19.HeaderAppearance = Appearance84
        Me.UltraGroupBox19.Location = New System.Drawing.Point(5, 234)
        Me.UltraGroupBox19.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox19.Name = "UltraGroupBox19"
        Me.UltraGroupBox19.Size = New System.Drawing.Size(378, 221)
        Me.UltraGroupBox19.TabIndex = 9
        Me.UltraGroupBox19.Text = "Adresse"
        '
        'NoRueClient
        '
        Me.NoRueClient.Location = New System.Drawing.Point(102, 68)
        Me.NoRueClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NoRueClient.Name = "NoRueClient"
        Me.NoRueClient.Size = New System.Drawing.Size(257, 21)
        Me.NoRueClient.TabIndex = 1
        '
        'UltraLabel94
        '
        Me.UltraLabel94.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel94.Location = New System.Drawing.Point(10, 68)
        Me.UltraLabel94.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel94.Name = "UltraLabel94"
        Me.UltraLabel94.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel94.TabIndex = 0
        Me.UltraLabel94.Text = "No. et rue:"
        '
        'VilleClient
        '
        Me.VilleClient.Location = New System.Drawing.Point(102, 96)
        Me.VilleClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.VilleClient.Name = "VilleClient"
        Me.VilleClient.Size = New System.Drawing.Size(257, 21)
        Me.VilleClient.TabIndex = 2
        '
        'UltraLabel95
        '
        Me.UltraLabel95.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel95.Location = New System.Drawing.Point(10, 96)
        Me.UltraLabel95.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel95.Name = "UltraLabel95"
        Me.UltraLabel95.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel95.TabIndex = 0
        Me.UltraLabel95.Text = "Ville:"
        '
        'UltraLabel96
        '
        Me.UltraLabel96.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel96.Location = New System.Drawing.Point(10, 153)
        Me.UltraLabel96.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel96.Name = "UltraLabel96"
        Me.UltraLabel96.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel96.TabIndex = 0
        Me.UltraLabel96.Text = "Code postal:"
        '
        'CodePostalClient
        '
        Me.CodePostalClient.Location = New System.Drawing.Point(102, 153)
        Me.CodePostalClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CodePostalClient.Name = "CodePostalClient"
        Me.CodePostalClient.Size = New System.Drawing.Size(119, 21)
        Me.CodePostalClient.TabIndex = 5
        '
        'PaysClient
        '
        Me.PaysClient.Location = New System.Drawing.Point(266, 125)
        Me.PaysClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PaysClient.Name = "PaysClient"
        Me.PaysClient.Size = New System.Drawing.Size(92, 21)
        Me.PaysClient.TabIndex = 4
        '
        'UltraLabel97
        '
        Me.UltraLabel97.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel97.Location = New System.Drawing.Point(230, 125)
        Me.UltraLabel97.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel97.Name = "UltraLabel97"
        Me.UltraLabel97.Size = New System.Drawing.Size(46, 29)
        Me.UltraLabel97.TabIndex = 0
        Me.UltraLabel97.Text = "Pays:"
        '
        'ProvinceClient
        '
        Me.ProvinceClient.Location = New System.Drawing.Point(102, 125)
        Me.ProvinceClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ProvinceClient.Name = "ProvinceClient"
        Me.ProvinceClient.Size = New System.Drawing.Size(119, 21)
        Me.ProvinceClient.TabIndex = 3
        Me.ProvinceClient.Text = "Québec"
        '
        'UltraLabel98
        '
        Me.UltraLabel98.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel98.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel98.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel98.Name = "UltraLabel98"
        Me.UltraLabel98.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel98.TabIndex = 0
        Me.UltraLabel98.Text = "Province:"
        '
        'UltraLabel99
        '
        Me.UltraLabel99.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel99.Location = New System.Drawing.Point(10, 182)
        Me.UltraLabel99.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel99.Name = "UltraLabel99"
        Me.UltraLabel99.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel99.TabIndex = 0
        Me.UltraLabel99.Text = "Site web:"
        '
        'wwwClient
        '
        Me.wwwClient.Location = New System.Drawing.Point(102, 182)
        Me.wwwClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.wwwClient.Name = "wwwClient"
        Me.wwwClient.Size = New System.Drawing.Size(257, 21)
        Me.wwwClient.TabIndex = 6
        Me.wwwClient.Text = "www."
        '
        'CopierAdresse
        '
        Appearance146.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance146.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance146.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance146.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.CopierAdresse.Appearance = Appearance146
        Appearance126.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance126.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Me.CopierAdresse.HotTrackAppearance = Appearance126
        Me.CopierAdresse.Location = New System.Drawing.Point(83, 18)
        Me.CopierAdresse.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CopierAdresse.Name = "CopierAdresse"
        Me.CopierAdresse.Size = New System.Drawing.Size(240, 25)
        Me.CopierAdresse.TabIndex = 0
        Me.CopierAdresse.Text = "Copier l'adresse du projet"
        Me.CopierAdresse.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.CopierAdresse.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.CopierAdresse.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CopierAdresse.WrapText = False
        '
        'UltraGroupBox20
        '
        Me.UltraGroupBox20.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox20.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.ShadowOnly
        Me.UltraGroupBox20.Controls.Add(Me.NotesClient)
        Appearance85.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox20.HeaderAppearance = Appearance85
        Me.UltraGroupBox20.Location = New System.Drawing.Point(393, 234)
        Me.UltraGroupBox20.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox20.Name = "UltraGroupBox20"
        Me.UltraGroupBox20.Size = New System.Drawing.Size(377, 221)
        Me.UltraGroupBox20.TabIndex = 10
        Me.UltraGroupBox20.Text = "Notes"
        '
        'NotesClient
        '
        Me.NotesClient.AcceptsReturn = True
        Me.NotesClient.Location = New System.Drawing.Point(18, 39)
        Me.NotesClient.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NotesClient.Multiline = True
        Me.NotesClient.Name = "NotesClient"
        Me.NotesClient.Size = New System.Drawing.Size(341, 169)
        Me.NotesClient.TabIndex = 0
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.TypePro)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraGroupBox21)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraGroupBox22)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraGroupBox23)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraGroupBox24)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraLabel121)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(789, 472)
        '
        'TypePro
        '
        Appearance87.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.TypePro.Appearance = Appearance87
        Appearance94.BackColor = System.Drawing.SystemColors.Control
        Appearance94.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance94.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance94.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.TypePro.ButtonAppearance = Appearance94
        Me.TypePro.DataMember = "Band 0"
        Me.TypePro.DataSource = Me.TypeProf
        Appearance92.BorderColor = System.Drawing.Color.LightGray
        Me.TypePro.DisplayLayout.Appearance = Appearance92
        Me.TypePro.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand4.ColHeadersVisible = False
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 256
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn1})
        UltraGridBand4.GroupHeadersVisible = False
        Me.TypePro.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.TypePro.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance59.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance59.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance59.BorderColor = System.Drawing.SystemColors.Window
        Me.TypePro.DisplayLayout.GroupByBox.Appearance = Appearance59
        Appearance60.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypePro.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance60
        Me.TypePro.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance61.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance61.BackColor2 = System.Drawing.SystemColors.Control
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance61.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TypePro.DisplayLayout.GroupByBox.PromptAppearance = Appearance61
        Me.TypePro.DisplayLayout.MaxColScrollRegions = 1
        Me.TypePro.DisplayLayout.MaxRowScrollRegions = 1
        Appearance62.BackColor = System.Drawing.SystemColors.Window
        Appearance62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TypePro.DisplayLayout.Override.ActiveCellAppearance = Appearance62
        Appearance63.BackColor = System.Drawing.SystemColors.Window
        Appearance63.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TypePro.DisplayLayout.Override.ActiveRowAppearance = Appearance63
        Me.TypePro.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.TypePro.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance64.BackColor = System.Drawing.SystemColors.Window
        Me.TypePro.DisplayLayout.Override.CardAreaAppearance = Appearance64
        Me.TypePro.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.TypePro.DisplayLayout.Override.CellPadding = 0
        Appearance65.BackColor = System.Drawing.SystemColors.Control
        Appearance65.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance65.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance65.BorderColor = System.Drawing.SystemColors.Window
        Me.TypePro.DisplayLayout.Override.GroupByRowAppearance = Appearance65
        Appearance66.BackColor = System.Drawing.SystemColors.Highlight
        Appearance66.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.TypePro.DisplayLayout.Override.HotTrackCellAppearance = Appearance66
        Me.TypePro.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance67.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TypePro.DisplayLayout.Override.TemplateAddRowAppearance = Appearance67
        Me.TypePro.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.TypePro.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.TypePro.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.TypePro.DisplayMember = "Column 0"
        Me.TypePro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypePro.Location = New System.Drawing.Point(110, 16)
        Me.TypePro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TypePro.MaxDropDownItems = 55
        Me.TypePro.Name = "TypePro"
        Me.TypePro.Size = New System.Drawing.Size(258, 20)
        Me.TypePro.TabIndex = 0
        Me.TypePro.Text = "Text"
        Me.TypePro.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.TypePro.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.TypePro.ValueMember = "Column 0"
        '
        'TypeProf
        '
        Me.TypeProf.Band.Columns.AddRange(New Object() {UltraDataColumn2})
        Me.TypeProf.Rows.AddRange(New Object() {New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Avocats"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Arpenteurs"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Comptables"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Dessinateurs"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Informaticiens"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Ingénieurs"}), New Infragistics.Win.UltraWinDataSource.UltraDataRow(New Object() {"Column 0", "Notaires"})})
        '
        'UltraGroupBox21
        '
        Me.UltraGroupBox21.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox21.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.ShadowOnly
        Me.UltraGroupBox21.Controls.Add(Me.NomCompagniePro)
        Me.UltraGroupBox21.Controls.Add(Me.UltraLabel101)
        Me.UltraGroupBox21.Controls.Add(Me.UltraLabel102)
        Me.UltraGroupBox21.Controls.Add(Me.PrenomPersonnePro)
        Me.UltraGroupBox21.Controls.Add(Me.NomPersonnePro)
        Me.UltraGroupBox21.Controls.Add(Me.UltraLabel103)
        Me.UltraGroupBox21.Controls.Add(Me.UltraLabel104)
        Me.UltraGroupBox21.Controls.Add(Me.PostePro)
        Me.UltraGroupBox21.Controls.Add(Me.OuvrirFenContactPro)
        Me.UltraGroupBox21.Controls.Add(Me.NomFichePro)
        Me.UltraGroupBox21.Controls.Add(Me.UltraLabel100)
        Appearance93.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox21.HeaderAppearance = Appearance93
        Me.UltraGroupBox21.Location = New System.Drawing.Point(5, 52)
        Me.UltraGroupBox21.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox21.Name = "UltraGroupBox21"
        Me.UltraGroupBox21.Size = New System.Drawing.Size(378, 221)
        Me.UltraGroupBox21.TabIndex = 11
        Me.UltraGroupBox21.Text = "Contact"
        '
        'NomCompagniePro
        '
        Me.NomCompagniePro.Location = New System.Drawing.Point(102, 68)
        Me.NomCompagniePro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NomCompagniePro.Name = "NomCompagniePro"
        Me.NomCompagniePro.Size = New System.Drawing.Size(257, 21)
        Me.NomCompagniePro.TabIndex = 0
        '
        'UltraLabel101
        '
        Me.UltraLabel101.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel101.Location = New System.Drawing.Point(10, 68)
        Me.UltraLabel101.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel101.Name = "UltraLabel101"
        Me.UltraLabel101.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel101.TabIndex = 0
        Me.UltraLabel101.Text = "Compagnie:"
        '
        'UltraLabel102
        '
        Me.UltraLabel102.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel102.Location = New System.Drawing.Point(10, 96)
        Me.UltraLabel102.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel102.Name = "UltraLabel102"
        Me.UltraLabel102.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel102.TabIndex = 0
        Me.UltraLabel102.Text = "Prénom:"
        '
        'PrenomPersonnePro
        '
        Me.PrenomPersonnePro.Location = New System.Drawing.Point(102, 96)
        Me.PrenomPersonnePro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PrenomPersonnePro.Name = "PrenomPersonnePro"
        Me.PrenomPersonnePro.Size = New System.Drawing.Size(257, 21)
        Me.PrenomPersonnePro.TabIndex = 2
        '
        'NomPersonnePro
        '
        Me.NomPersonnePro.Location = New System.Drawing.Point(102, 125)
        Me.NomPersonnePro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NomPersonnePro.Name = "NomPersonnePro"
        Me.NomPersonnePro.Size = New System.Drawing.Size(257, 21)
        Me.NomPersonnePro.TabIndex = 3
        '
        'UltraLabel103
        '
        Me.UltraLabel103.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel103.Location = New System.Drawing.Point(10, 125)
        Me.UltraLabel103.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel103.Name = "UltraLabel103"
        Me.UltraLabel103.Size = New System.Drawing.Size(83, 29)
        Me.UltraLabel103.TabIndex = 0
        Me.UltraLabel103.Text = "Nom:"
        '
        'UltraLabel104
        '
        Me.UltraLabel104.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel104.Location = New System.Drawing.Point(10, 153)
        Me.UltraLabel104.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel104.Name = "UltraLabel104"
        Me.UltraLabel104.Size = New System.Drawing.Size(92, 27)
        Me.UltraLabel104.TabIndex = 0
        Me.UltraLabel104.Text = "Poste occupé:"
        '
        'PostePro
        '
        Me.PostePro.Location = New System.Drawing.Point(102, 153)
        Me.PostePro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.PostePro.Name = "PostePro"
        Me.PostePro.Size = New System.Drawing.Size(257, 21)
        Me.PostePro.TabIndex = 4
        '
        'OuvrirFenContactPro
        '
        Me.OuvrirFenContactPro.AcceptsFocus = False
        Me.OuvrirFenContactPro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance81.Image = 0
        Me.OuvrirFenContactPro.Appearance = Appearance81
        Me.OuvrirFenContactPro.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance86.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance86.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.OuvrirFenContactPro.HotTrackAppearance = Appearance86
        Me.OuvrirFenContactPro.ImageList = Me.ImageList1
        Me.OuvrirFenContactPro.ImageSize = New System.Drawing.Size(20, 13)
        Me.OuvrirFenContactPro.Location = New System.Drawing.Point(332, 40)
        Me.OuvrirFenContactPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OuvrirFenContactPro.Name = "OuvrirFenContactPro"
        Me.OuvrirFenContactPro.Size = New System.Drawing.Size(26, 22)
        Me.OuvrirFenContactPro.TabIndex = 14
        Me.OuvrirFenContactPro.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.OuvrirFenContactPro.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'NomFichePro
        '
        Me.NomFichePro.Location = New System.Drawing.Point(102, 39)
        Me.NomFichePro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NomFichePro.Name = "NomFichePro"
        Me.NomFichePro.Size = New System.Drawing.Size(230, 21)
        Me.NomFichePro.TabIndex = 1
        '
        'UltraLabel100
        '
        Me.UltraLabel100.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel100.Location = New System.Drawing.Point(10, 39)
        Me.UltraLabel100.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraLabel100.Name = "UltraLabel100"
        Me.UltraLabel100.Size = New System.Drawing.Size(83, 27)
        Me.UltraLabel100.TabIndex = 0
        Me.UltraLabel100.Text = "Nom affiché:"
        '
        'UltraGroupBox22
        '
        Me.UltraGroupBox22.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraGroupBox22.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.ShadowOnly
        Me.UltraGroupBox22.Controls.Add(Me.TelTravailPro)
        Me.UltraGroupBox22.Controls.Add(Me.UltraLabel105)
        Me.UltraGroupBox22.Controls.Add(Me.TelMaisonPro)
        Me.UltraGroupBox22.Controls.Add(Me.UltraLabel106)
        Me.UltraGroupBox22.Controls.Add(Me.UltraLabel107)
        Me.UltraGroupBox22.Controls.Add(Me.CellPro)
        Me.UltraGroupBox22.Controls.Add(Me.FaxPro)
        Me.UltraGroupBox22.Controls.Add(Me.UltraLabel108)
        Me.UltraGroupBox22.Controls.Add(Me.UltraLabel109)
        Me.UltraGroupBox22.Controls.Add(Me.CourrielPro)
        Me.UltraGroupBox22.Controls.Add(Me.TelTravail2Pro)
        Me.UltraGroupBox22.Controls.Add(Me.UltraLabel110)
        Me.UltraGroupBox22.Controls.Add(Me.UltraLabel111)
        Me.UltraGroupBox22.Controls.Add(Me.UltraLabel112)
        Me.UltraGroupBox22.Controls.Add(Me.PosteTravailPro)
        Me.UltraGroupBox22.Controls.Add(Me.PosteTravail2Pro)
        Appearance108.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.UltraGroupBox22.HeaderAppearance = Appearance108
        Me.UltraGroupBox22.Location = New System.Drawing.Point(393, 53)
        Me.UltraGroupBox22.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UltraGroupBox22.Name = "UltraGroupBox22"
        Me.UltraGroupBox22.Size = New System.Drawing.Size(377, 221)
        Me.UltraGroupBox22.TabIndex = 12
        Me.UltraGroupBox22.Text = "Infos"
        '
        'TelTravailPro
        '
        Me.TelTravailPro.Location = New System.Drawing.Point(102, 39)
        Me.TelTravailPro.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TelTravailPro.Name = "TelTravailPro"
        Me.TelTravailPro.Size = New System.Drawing.Size(119, 21)
        Me.TelTravailPro.TabIndex = 0
        '
        'UltraLabel105
        '
        Me.UltraLabel105.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel105.Location = New System.Drawing.Point(10, 39)
        Me.UltraLabel105.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
    End Sub

End Class
