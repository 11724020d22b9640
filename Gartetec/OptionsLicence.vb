''' <summary>
''' Licence dialog that lets the user log in to download and validate a licence, request a trial
''' licence, or, when allowed, continue after a ten-second countdown. The HandleCreated handler
''' either jumps straight to the trial tab or pre-fills the login fields from VarGlob and starts a
''' one-second System.Timers.Timer that counts the continue button's Tag down on the UI thread. The
''' login handler asks licenceRef to download and validate, then stores the user name and an MD5
''' password in VarGlob and shows the licence details. The closing handler decides whether the
''' caller gets DialogResult.OK, so callers set canContinue, continueText, licenceRef and
''' isDemoLicenseDownload before the form's handle is created.
''' </summary>
Public Class OptionsLicence

    Public canContinue As Boolean = False
    Public continueText As String
    Public licenceRef As Licence
    Public isDemoLicenseDownload As Boolean = False
    ''' <summary>
    ''' timer d'activation du bouton continuer
    ''' </summary>
    ''' <remarks></remarks>
    Protected aTimer As System.Timers.Timer

    ''' <summary>
    ''' contrôle de l'activation de la fermeture
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OptionsLicence_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' aTimer is only created when canContinue was True at load, so the short-circuit stops a
        ' Nothing timer from being dereferenced. When no branch matches, DialogResult keeps its
        ' current value and the caller does not see OK.
        If Me.isDemoLicenseDownload OrElse (Me.canContinue AndAlso (aTimer Is Nothing OrElse Not Me.aTimer.Enabled)) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' venant de OK click si admin
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OptionsLicence_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' loginButton_Click does not use sender or e, so passing Nothing runs the same login
            ' as a button click.
            loginButton_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Runs on HandleCreated rather than Load, so the public fields must already be set when the
    ''' handle is first created.
    ''' </summary>
    Private Sub OptionsLicence_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated

        If Me.isDemoLicenseDownload Then
            ' Returning here skips the login pre-fill and the countdown, so aTimer stays Nothing.
            UltraTabControl1.SelectedTab = UltraTabControl1.Tabs(2)
            Exit Sub
        End If

        'login
        username.Text = VarGlob.licenceUserGlob
        ' The stored value is an MD5 hash; at login, Util.isMd5 detects it so it is not hashed a
        ' second time.
        password.Text = VarGlob.licencePassMd5Glob

        ' Only the countdown re-enables this button, so when canContinue is False it stays
        ' disabled.
        Me.continueButton.Enabled = False
        If Me.canContinue Then
            Me.continueButton.Text = Me.continueText & " (10)"
            ' Tag holds the seconds left: ten ticks of 1000 ms, about ten seconds in all.
            Me.continueButton.Tag = 10
            Me.continueButton.UseHotTracking = Infragistics.Win.DefaultableBoolean.False
            aTimer = New System.Timers.Timer()
            ' Connect elapsed event 
            AddHandler aTimer.Elapsed, AddressOf Me.onTimerElapsed
            aTimer.Interval = 1000
            ' Enable the timers 
            aTimer.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' activation du bouton après timer dans le thread de l'UI
    ''' </summary>
    ''' <remarks></remarks>
    Delegate Sub onTimerElapsedTSCallBack()
    Public Sub onTimerElapsed(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' Elapsed runs on a thread-pool thread, so the button update is marshalled to the UI
        ' thread. Any exception from Invoke is caught and that tick is lost.
        If Me.continueButton.InvokeRequired Then
            Dim d As New onTimerElapsedTSCallBack(AddressOf onTimerElapsedTS)
            Try
                Me.Invoke(d, New Object() {})
            Catch ex As Exception

            End Try

        Else
            onTimerElapsedTS()
        End If
    End Sub
    Public Sub onTimerElapsedTS()
        ' Tag is an Object, so this relies on late-bound arithmetic. For example, Tag 10 becomes 9
        ' and the text ends in " (9)".
        Me.continueButton.Tag -= 1
        Me.continueButton.Text = Me.continueText & " (" & CInt(Me.continueButton.Tag).ToString & ")"

        ' At zero the timer stops, which also meets the Not aTimer.Enabled test in the closing
        ' handler.
        If Me.continueButton.Tag = 0 Then
            Me.continueButton.Text = Me.continueText
            Me.continueButton.Enabled = True
            aTimer.Enabled = False
            Me.continueButton.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        End If
    End Sub

    Private Sub video_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles video.LinkClicked
        Util.ouvrirLien("http://www.editeur.example/demo.aspx")
    End Sub

    Private Sub buyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buyButton.Click
        Util.ouvrirLien("http://www.editeur.example/acheter.aspx")
        UltraTabControl1.Tabs(1).Selected = True
    End Sub

    Private Sub goToLoginButton_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles goToLoginButton.LinkClicked
        UltraTabControl1.Tabs(1).Selected = True
    End Sub

    Private Sub buy2button_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles buy2button.LinkClicked
        Util.ouvrirLien("http://www.editeur.example/acheter.aspx")
    End Sub

    Private Sub forgetPassLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles forgetPassLink.LinkClicked
        Util.ouvrirLien("http://www.editeur.example/")
    End Sub

    Private Sub loginButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loginButton.Click

        ' The progress window is shown and repainted with DoEvents before the network call blocks
        ' the UI thread.
        VarGlob.pb.UltraProgressBar1.Value = 6
        VarGlob.pb.Message.Text = "Connexion au serveur de licences"
        VarGlob.pb.Show()
        System.Windows.Forms.Application.DoEvents()

        Dim retour As String
        ' On failure, retour carries the message to show, and VarGlob is left unchanged.
        If Not licenceRef.downloadLicenceEtValide(username.Text, password.Text, retour, False, False) Then
            MessageBox.Show(retour)
            VarGlob.pb.Hide()
            Exit Sub
        End If

        VarGlob.pb.Message.Text = "Validation de la licence"
        VarGlob.pb.UltraProgressBar1.Value = 80
        System.Windows.Forms.Application.DoEvents()
        ' A value of zero or less means no expiry date; dateExp is only set and shown when tick is
        ' positive.
        Dim tick As Long = licenceRef.dateExpiration
        Dim dateExp As Date
        If (tick > 0) Then
            dateExp = New DateTime(tick)
        End If

        ' Changes the culture of the current thread, so the later ToLongDateString gives a
        ' French-Canadian long date. The change lasts after this method returns.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("fr-CA")
        FermerBtn.Visible = True
        infoLicence.Text = "La licence a été téléchargée avec succès, vous pouvez maintenant fermer cette fenêtre."
        infoLicence.Text &= vbCrLf & vbCrLf & "Nom sur la licence: " & vbCrLf & licenceRef.nom & vbCrLf

        'On vient de réussir un nouveau login!
        VarGlob.licenceUserGlob = username.Text
        ' VarGlob always ends up holding a hash: a pre-filled hash is kept as is, and a typed
        ' password is hashed.
        If Util.isMd5(password.Text) Then
            VarGlob.licencePassMd5Glob = password.Text
        Else
            VarGlob.licencePassMd5Glob = Util.md5(password.Text)
        End If

        If tick > 0 Then
            infoLicence.Text &= "Abonnement acquitté jusqu'au:" & vbCrLf & dateExp.ToLongDateString
        End If

        VarGlob.pb.Hide()

    End Sub

    Private Sub rejoindre_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles rejoindre.LinkClicked
        Util.ouvrirLien("http://www.editeur.example/rejoindre.aspx")
    End Sub

    Private Sub DownloadDemoLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadDemoLicense.Click

        ' The only check is for an "@"; if it is missing, the label turns bold red and nothing is
        ' sent.
        If Not CourrielText.Text.Contains("@") Then
            CourrielLabel.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            CourrielLabel.Appearance.ForeColor = Color.Red
            Exit Sub
        End If

        Dim webService As New OnlineLicenceRef.OnlineLicenceWSSoapClient
        'téléchargement de la licence
        Dim sysInfoStr As String
        Dim systemInfoDetail As String = ""
        sysInfoStr = SystemInfo.GetSystemInfo(systemInfoDetail)

        VarGlob.pb.Message.Text = "Téléchargement de la licence d'essai"
        VarGlob.pb.UltraProgressBar1.Value = 12
        VarGlob.pb.Show()
        System.Windows.Forms.Application.DoEvents()
        ' The returned licence text is stored on licenceRef. Close then triggers the closing
        ' handler, which returns OK only when isDemoLicenseDownload or the continue conditions
        ' hold.
        licenceRef.licenceStr = webService.getLicenceDemoV2(sysInfoStr, Me.NomText.Text, Me.CompagnieText.Text, Me.TelephoneText.Text, Me.CourrielText.Text, Me.NoticeFormationCheck.Checked, Me.NoticeGeneralCheck.Checked)
        Me.Close()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        UltraTabControl1.Tabs(1).Selected = True
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FermerBtn.Click
        Me.Close()
    End Sub

End Class
