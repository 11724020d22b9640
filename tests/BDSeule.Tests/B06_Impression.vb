Imports BDSeule

''' <summary>
''' B6: printing the selected contact's envelope from the print menu beside the card: the print dialog, then the
''' preview of the envelope. Needs a printer on the machine (Mono's preview refuses to run without one).
''' </summary>
Public Class B06_Impression

    <Fact>
    Public Sub B06_l_enveloppe_du_contact_choisi_s_affiche_en_apercu()
        Dim fen As Contacts = Carnet.Ouvrir()
        Try
            Carnet.AjouterSousCategorie(fen, "Fournisseurs", "Électriciens")
            Carnet.AjouterContact(fen, Sub(c)
                                           c.NomFiche.Text = "Électro Laval"
                                           c.NoRue.Text = "12, rue Principale"
                                           c.Ville.Text = "Laval"
                                           c.CodePostal.Text = "H7N 1A1"
                                       End Sub)
            Ui.Vus.Clear()
            Dim pixels As Integer = -1
            Carnet.Cliquer(fen, "ImprimerEnveloppe", Sub(f) f.DialogResult = DialogResult.OK,
                           Sub(f)
                               pixels = Encre(CType(f, PrintPreviewDialog).PrintPreviewControl)
                               f.Close()
                           End Sub)
            Assert.StartsWith("Print:", Ui.Vus(0))
            Assert.Equal(": Page | 1 | 1 | Close", Ui.Vus(1))
            ' The name and address are drawn on the previewed envelope.
            Assert.True(pixels > 0)
        Finally
            Carnet.Quitter(fen)
        End Try
    End Sub

    ''' <summary>The pixels of a preview that are neither its background nor the page's white: what is drawn on it.</summary>
    Private Shared Function Encre(ByVal apercu As Control) As Integer
        Dim image As New Bitmap(apercu.Width, apercu.Height)
        apercu.DrawToBitmap(image, New Rectangle(0, 0, apercu.Width, apercu.Height))
        Dim fond As Integer = image.GetPixel(0, 0).ToArgb()
        Dim n As Integer = 0
        For x As Integer = 0 To image.Width - 1
            For y As Integer = 0 To image.Height - 1
                Dim p As Integer = image.GetPixel(x, y).ToArgb()
                If p <> fond AndAlso p <> Color.White.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function
End Class
