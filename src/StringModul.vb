Imports System.Text.RegularExpressions

Module StringModul

    ''' <summary>1536 gives "1,5 KB" in the current culture.</summary>
    Public Function FormatFileSize(ByVal Boyut As Long) As String
        Dim Birimler() As String = {"Byte", "KB", "MB", "GB", "TB"}
        Dim Deger As Double = Boyut
        Dim i As Integer
        Do While Deger >= 1024 AndAlso i < UBound(Birimler)
            Deger = Deger / 1024
            i += 1
        Loop
        Return FormatNumber(Deger, If(i = 0, 0, 2)) & " " & Birimler(i)
    End Function

    Public Function TurkcetoEnglish(ByVal Metin As String) As String
        Dim Turkce As String = "çÇğĞıİöÖşŞüÜ"
        Dim Ingilizce As String = "cCgGiIoOsSuU"
        For i As Integer = 0 To Turkce.Length - 1
            Metin = Replace(Metin, Turkce(i), Ingilizce(i))
        Next
        Return Metin
    End Function

    ''' <summary>
    ''' Tags are dropped and entities such as &amp;amp; turned back into their characters. Links
    ''' (&lt;a ...&gt; and &lt;/a&gt;) stay: the IMDb readers cut names out of them afterwards.
    ''' </summary>
    Public Function ClearHTML(ByVal Metin As String) As String
        Return Net.WebUtility.HtmlDecode(Regex.Replace(Metin & "", "<(?!/?a[\s>])[^>]*>", ""))
    End Function

    ''' <summary>Apostrophes are stored as "´", the form the readers turn back.</summary>
    Public Function StringTemizle(ByVal Metin As String) As String
        Return Replace(Metin, "'", "´")
    End Function

End Module
