' Validates the application licence and decides whether the program may run. Licence.xml is
' checked against an RSA public key embedded as a resource, its fields are copied into global
' variables, and OptionsLicence is shown when use is refused. verifieValide drives the check
' through verifieSignature and distortionHorloge. On the renewal paths it calls
' downloadLicenceEtValide, which fetches a licence from the web service, validates it from a
' temporary file by re-entering verifieValide with firstCall False, and only then replaces
' Licence.xml. Timers started on success schedule a later background licence refresh and a layout
' file download.
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTree

Imports Infragistics.Documents.Report.Section
Imports Infragistics.Documents.Report
Imports Infragistics.Documents.Report.Text
Imports Infragistics.Documents.Report.Document
Imports Infragistics.Documents.Report.Table
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports System.Xml
Imports Microsoft.Win32
Imports System.Threading

Public Class Licence

    Public xmlValide As Boolean = False
    Public allGood As Boolean = False

    ''' <summary>
    ''' Days of use allowed after dateExpiration. It is multiplied by 864000000000, the number of
    ''' 100-nanosecond ticks in a day, so it can be compared with Date.Now.Ticks.
    ''' </summary>
    Public gracePeriod As Integer = 7

    Public nom As String = ""
    Public compagnie As String = ""
    ''' <summary>
    ''' Expiration in DateTime ticks. A value of 0 means no expiration and also turns off the clock
    ''' check in verifieValide.
    ''' </summary>
    Public dateExpiration As Long = 0

    Public IDOrdi As String = ""
    Public versionDemo As Boolean = False

    Public IDOrdiVeritable As String = ""

    ''' <summary>
    ''' Machine identifier used for licence matching and sent to the server by the download methods.
    ''' It returns whatever SystemInfo.GetSystemInfo gives for an empty drive argument.
    ''' </summary>
    Shared Function getIDCM() As String
        Dim retour As String
        Dim drive As String = ""
        retour = SystemInfo.GetSystemInfo(drive)

        Return retour
    End Function

    Public Function licenceExiste() As Boolean
        Return IO.File.Exists(currentDirectory & "\Licence.xml")
    End Function

    ''' <summary>
    ''' One-shot timers. Each Elapsed handler disables and disposes its own timer, and verifieValide
    ''' creates a new one every time it schedules a task.
    ''' </summary>
    Dim timerDownloadLicence As System.Timers.Timer
    Dim timerDownloadMiseEnPage As System.Timers.Timer

    Public licenceStr As String = ""

    ''' <summary>
    ''' firstCall False is used when downloadLicenceEtValide checks a freshly downloaded file. It
    ''' suppresses further downloads and the OptionsLicence dialog, so the two methods do not
    ''' recurse. The fields and globals are overwritten from whichever file was checked.
    ''' </summary>
    Public Function verifieValide(Optional ByVal pathLicence As String = "", Optional ByVal firstCall As Boolean = True) As Boolean
        Dim erreur As String = ""

        Dim xmlDoc As XmlDocument
        If pathLicence = "" Then
            pathLicence = currentDirectory & "\Licence.xml"
        End If
        IDOrdiVeritable = getIDCM()

        ' verifieSignature hands back the parsed document through xmlDoc. dateExpiration takes the
        ' InnerText string through implicit conversion, so a missing element or a non-numeric date
        ' throws, is caught, and marks the licence invalid.
        If verifieSignature(pathLicence, xmlDoc) Then
            xmlValide = True
            Try
                nom = xmlDoc.GetElementsByTagName("nom")(0).InnerText
                compagnie = xmlDoc.GetElementsByTagName("compagnie")(0).InnerText
                dateExpiration = xmlDoc.GetElementsByTagName("dateExpiration")(0).InnerText
                IDOrdi = xmlDoc.GetElementsByTagName("IDOrdi")(0).InnerText
                If xmlDoc.GetElementsByTagName("versionDemo").Count > 0 Then
                    versionDemo = True
                Else
                    versionDemo = False
                End If
            Catch ex As Exception
                xmlValide = False
            End Try            
        Else
            xmlValide = False
        End If

        ' IDOrdiGlob receives the real machine ID, not the one stored in the licence.
        nomUsagerGlob = nom
        nomCompagnieGlob = compagnie
        dateExpirationGlob = dateExpiration
        IDOrdiGlob = IDOrdiVeritable
        versionDemoGlob = versionDemo


        
        If distortionHorloge() And dateExpirationGlob <> 0 Then
            erreur = "L'horloge de cet ordinateur a été reculée. L'exécution ne peut continuer"
            MessageBox.Show(erreur, "Distortion de l'horloge détectée", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If


        Dim btn1Text As String = "Continuer"
        Dim canContinue As Boolean = False

        ' The branches are tested in order and the first match decides. An empty IDOrdi in the
        ' licence matches any machine.
        If Not xmlValide Then
            erreur = "La licence n'a pas pu être validée"
        ElseIf IDOrdiVeritable <> IDOrdi And IDOrdi <> "" Then
            erreur = "La licence n'est pas valide pour cet ordinateur. Vous pouvez vous procurer une licence en cliquant sur Acheter."
        ElseIf Date.Now.Ticks > dateExpirationGlob + gracePeriod * 864000000000 And dateExpirationGlob <> 0 And versionDemoGlob = False Then
            If firstCall Then
                If downloadLicenceEtValide(licenceUserGlob, licencePassMd5Glob, erreur) Then
                    Return True
                End If
            End If
            erreur = "Votre licence est expirée et le délai accordé de " & gracePeriod.ToString & " jours a été dépassé. Vous devez renouveler votre abonnement pour pouvoir continuer à utiliser Bâtisoft."
        ElseIf dateExpirationGlob <> 0 And versionDemoGlob = False And Date.Now.Ticks > dateExpirationGlob And Date.Now.Ticks < dateExpirationGlob + gracePeriod * 864000000000 Then
            If firstCall Then
                If downloadLicenceEtValide(licenceUserGlob, licencePassMd5Glob, erreur) Then
                    Return True
                End If
            End If
            ' Setting fr-CA makes ToLongDateString produce a French-Canadian date. The culture
            ' stays set on this thread afterwards.
            Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-CA")
            Dim expirationDateDT As New Date(dateExpirationGlob)
            erreur = "Votre licence est expirée depuis le " & expirationDateDT.ToLongDateString() & ". Vous devrez vous connecter à Internet d'ici " & Math.Round(((dateExpirationGlob + gracePeriod * 864000000000) - Date.Now.Ticks) / 864000000000).ToString & " jours, afin de vérifier que votre abonnement est toujours actif"
            canContinue = True
        ElseIf versionDemoGlob And Date.Now.Ticks < dateExpirationGlob And Date.Now.Subtract(File.GetLastWriteTime(pathLicence)).TotalHours < 0 Then
            Return True
        ElseIf versionDemoGlob And Date.Now.Ticks < dateExpirationGlob Then
            ' Math.Ceiling rounds partial days up, so 3.2 days left is shown as 4.
            erreur = "Merci de faire l'essai de Bâtisoft, il vous reste " & Math.Ceiling(((dateExpirationGlob) - Date.Now.Ticks) / 864000000000).ToString & " jours. Toutes les fonctions sont disponibles durant l'essai, seul le nombre d'items dans la liste de prix est réduit. Pour vous procurer la version complète immédiatement en ligne, et pour personnaliser les rapports avec votre logo, appuyer sur ""Acheter""."
            btn1Text = "Essayer"
            canContinue = True
        ElseIf versionDemoGlob And Date.Now.Ticks > dateExpirationGlob Then
            erreur = "Merci de votre intérêt dans Bâtisoft. Votre période d'essai est maintenant terminée. Vous pouvez acheter la version complète dès maintenant en appuyant sur ""Acheter""."
            btn1Text = "Essayer"
        ElseIf versionDemoGlob = False And Date.Now.Ticks < dateExpirationGlob And Date.Now.Ticks + (864000000000 * 5) > dateExpirationGlob Then
            If firstCall Then
                timerDownloadLicence = New System.Timers.Timer()
                AddHandler timerDownloadLicence.Elapsed, AddressOf onTimerDownloadElapsed
                timerDownloadLicence.Interval = 10000
                timerDownloadLicence.Enabled = True
            End If
            Me.allGood = True
            Return True
        ElseIf versionDemoGlob = False And (dateExpirationGlob = 0 Or Date.Now.Ticks < dateExpirationGlob) Then
            Dim aleatoire As New Random(Date.Now.Millisecond)
            If firstCall Then
                If aleatoire.Next(15) = 2 Then
                    timerDownloadLicence = New System.Timers.Timer()
                    AddHandler timerDownloadLicence.Elapsed, AddressOf onTimerDownloadElapsed
                    timerDownloadLicence.Interval = 10000
                    timerDownloadLicence.Enabled = True
                End If
            End If

            timerDownloadMiseEnPage = New System.Timers.Timer()
            AddHandler timerDownloadMiseEnPage.Elapsed, AddressOf onTimerMiseEnPageElapsed
            timerDownloadMiseEnPage.Interval = 2000
            timerDownloadMiseEnPage.Enabled = True

            allGood = True

            Return True
        End If

        ' Reached only after a branch has set an error. The dialog receives this object through
        ' licenceRef, and True is returned if allGood is set afterwards or the dialog returns OK.
        ' A call with firstCall False returns False without showing a dialog.
        If firstCall Then
            Dim formLicence As New OptionsLicence
            formLicence.message.Text = erreur
            formLicence.canContinue = canContinue
            formLicence.continueText = btn1Text
            formLicence.licenceRef = Me
            formLicence.ShowDialog()
            If allGood = True Or formLicence.DialogResult = Windows.Forms.DialogResult.OK Then
                Return True
            End If
        End If
        
        Return False

    End Function

    ''' <summary>
    ''' With no SynchronizingObject set, Elapsed runs on a thread-pool thread. Passing
    ''' backgroundThread True keeps the download from calling pb.Hide, and the error text is
    ''' discarded.
    ''' </summary>
    Public Sub onTimerDownloadElapsed(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        timerDownloadLicence.Enabled = False
        timerDownloadLicence.Dispose()
        Dim erreurTimer As String
        downloadLicenceEtValide(licenceUserGlob, licencePassMd5Glob, erreurTimer, False, True)
    End Sub

    Public Sub onTimerMiseEnPageElapsed(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        timerDownloadMiseEnPage.Enabled = False
        timerDownloadMiseEnPage.Dispose()
        Dim erreurTimer As String
        downloadMiseEnPage(licenceUserGlob, licencePassMd5Glob, erreurTimer)
    End Sub


    ''' <summary>
    ''' Sends the credentials and an MD5 of the local mise_en_page.xml, and overwrites that file
    ''' only when the reply starts with &lt;logos&gt;. A missing local file throws inside the Try
    ''' and yields the connection error text.
    ''' </summary>
    Public Function downloadMiseEnPage(ByVal username As String, ByVal password As String, ByRef erreur As String) As Boolean
       
            Dim client As New OnlineLicenceRef.OnlineLicenceWSSoapClient
            Dim IDOrdi As String = getIDCM()
            Try

                Dim md5file As String

                md5file = Util.md5(File.ReadAllText(currentDirectory & "/mises_en_page/mise_en_page.xml"))

                Dim resultD As String

                resultD = client.getMiseEnPage(username, password, md5file)
            If resultD.StartsWith("<logos>") Then
                IO.File.WriteAllText(currentDirectory & "/mises_en_page/mise_en_page.xml", resultD)
            End If



            Catch ex As Exception
                erreur = "Impossible de se connecter au serveur de licence, vérifier votre connection Internet ou réessayer un peu plus tard."
                Return False
            End Try

            Return False

    End Function

    ''' <summary>
    ''' Credentials are required unless licenceDemo is True. In the demo case no web call is made
    ''' here: OptionsLicence is shown with a reference to this object, and licenceStr is processed
    ''' below with whatever it holds after the dialog closes.
    ''' </summary>
    Public Function downloadLicenceEtValide(ByVal username As String, ByVal password As String, ByRef erreur As String, Optional ByVal licenceDemo As Boolean = False, Optional ByVal backgroundThread As Boolean = False) As Boolean
        
        If (username = "" Or password = "") And Not licenceDemo Then
            erreur = "Vous devez entrer votre nom d'usager et mot de passe"
            Return False
        Else
            Dim client As New OnlineLicenceRef.OnlineLicenceWSSoapClient
            Dim IDOrdi As String = getIDCM()
            Try
                If licenceDemo Then
                    Dim formLicence As New OptionsLicence
                    formLicence.isDemoLicenseDownload = True
                    formLicence.licenceRef = Me
                    formLicence.ShowDialog()
                Else
                    licenceStr = client.getLicence(username, password, IDOrdi)
                End If
            Catch ex As Exception
                erreur = "Impossible de se connecter au serveur de licence, vérifier votre connection Internet ou réessayer un peu plus tard. " & ex.Message
                Return False
            Finally
                ' pb is hidden in Finally on every foreground path, including a failed call.
                If Not backgroundThread Then
                    pb.Hide()
                End If
            End Try

            Dim licenceFilename As String = currentDirectory & "\Licence.xml"
            Dim licenceTmpFileName As String = currentDirectory & "\Licence.tmp"

            ' The reply's prefix selects the action. "terminate" deletes Licence.xml and exits,
            ' "Erreur" is passed back as the error text, "<licence>" is installed after checks,
            ' and anything else is rejected.
            If licenceStr.StartsWith("terminate") Then
                IO.File.Delete(licenceFilename)
                MessageBox.Show("La licence que vous utilisez a été désactivée")
                Application.Exit()
            ElseIf licenceStr.StartsWith("Erreur") Then
                erreur = licenceStr
            ElseIf licenceStr.StartsWith("<licence>") Then
                ' The licence is written to Licence.tmp first, so the installed Licence.xml is
                ' replaced only after the new licence passes.
                Dim licenceDoc As New XmlDocument
                licenceDoc.XmlResolver = Nothing
                licenceDoc.LoadXml(licenceStr)
                Dim writer As New System.Xml.XmlTextWriter(licenceTmpFileName, System.Text.Encoding.UTF8)
                writer.Formatting = System.Xml.Formatting.Indented
                licenceDoc.WriteTo(writer)
                writer.Flush()
                writer.Close()

                If licenceDemo Then
                    File.Copy(licenceTmpFileName, licenceFilename, True)
                    File.Delete(licenceTmpFileName)
                    Return True
                ElseIf verifieValide(licenceTmpFileName, False) Then
                    File.Copy(licenceTmpFileName, licenceFilename, True)
                    File.Delete(licenceTmpFileName)
                    Return True
                Else
                    File.Delete(licenceTmpFileName)
                    verifieValide("", False)
                    erreur = "La licence obtenue est invalide ou expirée"
                End If
            Else
                erreur = "La licence obtenue est invalide"
            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' Verifies the first xmldsig Signature element in the file with the public key from the
    ''' embedded resource. A missing file returns False with an empty document. A file without a
    ''' Signature element fails in LoadXml and also returns False.
    ''' </summary>
    Public Function verifieSignature(ByVal filename As String, ByRef xmlDoc As XmlDocument) As Boolean
        Dim pubKeyXML As String = ""

        Dim userStream As Stream = GetType(Licence).Assembly.GetManifestResourceStream("Gartetec.GartetecPubKey.xml")


        Dim reader As New StreamReader(userStream)
        pubKeyXML = reader.ReadToEnd()

        reader.Close()

        Dim key As RSA = RSA.Create()
        key.FromXmlString(pubKeyXML)

        'Load the xml file to be checked
        xmlDoc = New XmlDocument
        xmlDoc.XmlResolver = Nothing
        Dim retour As Boolean
        If IO.File.Exists(filename) Then

            xmlDoc.Load(filename)
            Dim xmlSigne As New SignedXml(xmlDoc)

            Try
                Dim nodeList As XmlNodeList = xmlDoc.GetElementsByTagName("Signature", "http://www.w3.org/2000/09/xmldsig#")
                xmlSigne.LoadXml(nodeList(0))
            Catch e As Exception
                Return False
            End Try

            ' Check the signature and return the result.
            If xmlSigne.CheckSignature(key) Then

                retour = True
            Else

                retour = False
            End If
        End If
        Return retour
    End Function


    ''' <summary>
    ''' Reports a backwards clock when the current time is not later than the newest last-write time
    ''' of db\items.bdi and db\projet.db. Equal times count as distortion.
    ''' </summary>
    Function distortionHorloge() As Boolean

        Dim latestFileWriteTime As Date = (New FileInfo(currentDirectory & "\db\items.bdi")).LastWriteTime
        If latestFileWriteTime < (New FileInfo(currentDirectory & "\db\projet.db")).LastWriteTime Then
            latestFileWriteTime = (New FileInfo(currentDirectory & "\db\projet.db")).LastWriteTime
        End If
        If Date.Now > latestFileWriteTime Then
            Return False
        Else
            Return True

        End If
    End Function

    ''' <summary>
    ''' Verifies the file's signature, then decodes the base64 logo selected by type: logoEntete for
    ''' "entete", logoCouverture for "couverture". Any other type leaves strBase64 Nothing, so
    ''' Convert.FromBase64String throws, and a missing element throws as well.
    ''' </summary>
    Public Function loadMiseEnPage(ByVal filename As String, ByVal type As String, ByRef logo As Byte()) As Boolean
        Dim xmlDoc As XmlDocument
        If verifieSignature(filename, xmlDoc) = False Then
            Return False
        Else
            Dim strBase64 As String
            Select Case type
                Case "entete"
                    strBase64 = xmlDoc.GetElementsByTagName("logoEntete")(0).InnerText
                Case "couverture"
                    strBase64 = xmlDoc.GetElementsByTagName("logoCouverture")(0).InnerText
            End Select
            logo = Convert.FromBase64String(strBase64)
            Return True
        End If
    End Function


End Class
