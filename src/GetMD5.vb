''' <summary>
''' Returns a string's MD5 digest as hex text by hashing its ASCII bytes and appending each of the
''' 16 digest bytes as two hex digits.
''' </summary>
Module GetMd5
    Public Function getMD5Hash(ByVal strToHash As String) As String
        Dim md5Obj As New System.Security.Cryptography.MD5CryptoServiceProvider()
        ' Non-ASCII characters turn into '?' before hashing.
        Dim bytesToHash() As Byte = System.Text.Encoding.ASCII.GetBytes(strToHash)

        bytesToHash = md5Obj.ComputeHash(bytesToHash)

        Dim strResult As String = ""

        ' Yields 32 lowercase hex characters.
        For Each b As Byte In bytesToHash
            ' The "x2" format pads to two digits, so byte 10 gives "0a" rather than "a".
            strResult += b.ToString("x2")
        Next

        Return strResult
    End Function
End Module
