' Shows a splash form that draws its image once as the background and closes on a mouse-down or
' label click, and afficheLicenceInfo fills its labels with licence details from global values.
Imports Infragistics.Win.Misc


Partial Public Class Splash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set after the first background draw, so later background repaints draw nothing.
    ''' </summary>
    Dim dejapainte As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs on HandleCreated; only labels directly in Me.Controls get the close handler, not labels
    ''' inside containers.
    ''' </summary>
    Private Sub Splash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Dim control As Control
        'Close the splash when any label is clicked
        For Each control In Me.Controls
            If TypeOf (control) Is Infragistics.Win.Misc.UltraLabel Then
                AddHandler (CType(control, Infragistics.Win.Misc.UltraLabel).Click), AddressOf UltraLabel_Click
            End If
        Next
    End Sub

    Private Sub Splash_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Me.Close()
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal pevent As PaintEventArgs)
        ' Dessin Splash
        ' ---------------------
        If dejapainte = False Then
            ' The PictureBox image is stretched to the form's full size.
            pevent.Graphics.DrawImage(PictureBox1.Image, 0, 0, Me.Width, Me.Height)
            dejapainte = True
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Left empty without the base call, so Paint event handlers are never raised.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

    End Sub

    Private Sub UltraLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Sub afficheLicenceInfo()
        ' Changes the culture for the whole calling thread, so the long date below comes out in
        ' Canadian French.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("fr-ca")
        Nom.Text = nomUsagerGlob
        Compagnie.Text = nomCompagnieGlob
        ' The expiration value is read as ticks by New Date; zero leaves the date label blank.
        If dateExpirationGlob <> 0 Then
            DateExpiration.Text = "Valide jusqu'au: " & New Date(dateExpirationGlob).ToLongDateString
        Else
            DateExpiration.Text = ""
        End If
        IDOrdi.Text = "IDCM: " & IDOrdiGlob.Replace("-", "")
    End Sub
End Class
