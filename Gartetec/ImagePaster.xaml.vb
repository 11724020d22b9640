' Shows a WPF preview of the bitmap on the clipboard and closes with a positive result when the
' user confirms.
Imports System.Windows.Media.Imaging


''' <summary>
''' Interaction logic for ImagePaster.xaml
''' </summary>
Public Class ImagePaster

    Private Sub ImagePaster_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded
        ' The preview is set only when the clipboard holds bitmap data; otherwise it stays empty.
        If System.Windows.Clipboard.GetDataObject().GetDataPresent(System.Windows.DataFormats.Bitmap) Then
            Dim bitSource As BitmapSource = System.Windows.Clipboard.GetImage()
            Me.ImagePreview.Source = bitSource
        End If
    End Sub


    Private Sub YesBtn_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles YesBtn.Click
        ' Setting DialogResult closes a window shown with ShowDialog, and that call returns True.
        Me.DialogResult = True
    End Sub
End Class
