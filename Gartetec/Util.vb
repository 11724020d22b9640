Imports System.Text.RegularExpressions
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO

Public Class Util

    ''' <summary>
    ''' Matches 16 hyphen-joined pairs, the format md5 returns. The pattern is not anchored, so a
    ''' longer string containing it also matches. Lowercase hex never matches.
    ''' </summary>
    Public Shared Function isMd5(ByVal value As String) As Boolean
        Return Regex.IsMatch(value, "[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}-[A-Z0-9]{2}")
    End Function

    Public Shared Function md5(ByVal origValue As String) As String

        'MD5 hash provider
        Dim md5Provider As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()

        'Byte hash store
        Dim arrayByte() As Byte

        'UTF8 byte converted array
        Dim origByte() As Byte
        Dim Utf8 As New System.Text.UTF8Encoding

        'Get utf8 byte value
        origByte = Utf8.GetBytes(origValue)

        'Hash the original string
        arrayByte = md5Provider.ComputeHash(origByte)

        ' Gives uppercase hex pairs joined by hyphens, so the 16 hash bytes become 47 characters.
        Return BitConverter.ToString(arrayByte)
    End Function

    ''' <summary>
    ''' Opens a web address in the browser, or a file in its program. Off Windows Mono's Process.Start refuses a URL: xdg-open takes it.
    ''' </summary>
    Public Shared Sub ouvrirLien(ByVal url As String)
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then System.Diagnostics.Process.Start(url) Else System.Diagnostics.Process.Start("xdg-open", """" & url & """")
    End Sub

End Class
