''' <summary>
''' Offers three independent shared helpers with no shared state: an MD5 digest of text as lowercase
''' hex, a byte count formatted as Bytes, KB, MB or GB, and Base64 of text's bytes.
''' </summary>
Public Class clsCrypto

    Public Shared Function MD5StringHash(ByVal strString As String) As String
        Dim x As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim bs() As Byte
        Dim s As String = ""
        Dim hash As String = ""
        ' With ASCII encoding, non-ASCII characters become '?' before hashing, so such inputs can
        ' share a hash.
        bs = System.Text.Encoding.ASCII.GetBytes(strString)
        bs = x.ComputeHash(bs)
        For byteletter = 0 To bs.Length - 1
            s = Hex(bs(byteletter))
            ' Hex drops leading zeros, so a byte of 10 gives "A" and is padded to "0A", keeping
            ' every byte at two characters and the 16-byte digest at 32.
            If Len(s) = 1 Then s = "0" & s
            hash = hash & s
        Next
        Return hash.ToLower
    End Function

    Public Shared Function GetFileSize(ByVal mySize As Single) As String
        'bytes to KB to MB to GB
        Select Case mySize
            Case 0 To 1023
                'Bytes
                GetFileSize = mySize & " Bytes"
                Exit Function
            ' For example, 1536 falls here and formats as 1536 / 1024 = "1.50 KB".
            Case 1024 To 1048575
                'KB
                GetFileSize = Format(mySize / 1024, "###0.00") & " KB"
                Exit Function
            Case 1048576 To 1073741823
                'MB
                GetFileSize = Format(mySize / 1024 ^ 2, "###0.00") & " MB"
                Exit Function
            Case Is > 1073741823
                'GB
                GetFileSize = Format(mySize / 1024 ^ 3, "###0.00") & " GB"
                Exit Function
            ' Negative sizes, and values falling between the whole-number bounds above, end up
            ' here.
            Case Else
                GetFileSize = "0 bytes"
        End Select
    End Function

    Public Shared Function ToBase64(ByVal sText As String) As String
        Dim byt() As Byte
        ' The bytes depend on the platform's default encoding, not a fixed one.
        byt = System.Text.Encoding.Default.GetBytes(sText)
        Return Convert.ToBase64String(byt)
    End Function

End Class
