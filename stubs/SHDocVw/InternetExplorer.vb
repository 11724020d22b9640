' Stands in for SHDocVw (a web browser's automation object, not to be had here): the page opens in the system's
' own browser.

Namespace SHDocVw

    ''' <summary>A browser window: Navigate hands the URL to the system, which opens it in its browser.</summary>
    Public Class InternetExplorer

        Public Property Visible As Boolean

        ''' <summary>Opens <paramref name="URL"/> (http:// where it has no scheme); the other arguments of the browser's own call are not used.</summary>
        Public Sub Navigate(URL As String, Optional Flags As Object = Nothing, Optional TargetFrameName As Object = Nothing,
                            Optional PostData As Object = Nothing, Optional Headers As Object = Nothing)
            ' As the browser does, an address with no scheme (www.site.com) is a web page.
            If Not Uri.TryCreate(URL, UriKind.Absolute, Nothing) Then URL = "http://" & URL
            ' Off Windows Mono's shell start refuses a URL: xdg-open opens it.
            Process.Start(If(Environment.OSVersion.Platform = PlatformID.Win32NT, New ProcessStartInfo(URL) With {.UseShellExecute = True}, New ProcessStartInfo("xdg-open", """" & URL & """")))?.Dispose()
        End Sub
    End Class

End Namespace
