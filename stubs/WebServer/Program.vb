' Stand-in for the web sites the program reads (IMDb, its image host, the Turkish subtitle site,
' YouTube and the update server), which can't be reached from here. A small HTTP server on
' 127.0.0.1 that the program reaches through http_proxy, so the addresses in its code stay as
' written. Every page is built for the request from the film catalogue in katalog.xml, in the
' markup the program's own parsers read.
'   WebServer.exe [--port 8089] [--surum 1] [--katalog katalog.xml]
' --surum is the newest version number that updates.example/zendetra/nkcheck.txt reports.
Imports System.Drawing
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Program

    Private Katalog As XElement
    Private Surum As String = "1"

    Sub Main(ByVal args() As String)
        Dim Port As Integer = 8089
        Dim Dosya As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "katalog.xml")
        For i As Integer = 0 To args.Length - 2
            If args(i) = "--port" Then Port = CInt(args(i + 1))
            If args(i) = "--surum" Then Surum = args(i + 1)
            If args(i) = "--katalog" Then Dosya = args(i + 1)
        Next
        Katalog = XElement.Load(Dosya)
        Dim Dinleyici As New TcpListener(IPAddress.Loopback, Port)
        Dinleyici.Start()
        Console.WriteLine("WebServer 127.0.0.1:" & Port & " surum " & Surum)
        Do
            Dim Istemci As TcpClient = Dinleyici.AcceptTcpClient()
            Dim Is_ As New Thread(Sub() Karsila(Istemci)) With {.IsBackground = True}
            Is_.Start()
        Loop
    End Sub

    ''' <summary>Reads one request (through a proxy the request line holds the whole address) and answers it.</summary>
    Private Sub Karsila(ByVal Istemci As TcpClient)
        Using Istemci
            Dim Akis As NetworkStream = Istemci.GetStream()
            Dim Okuyucu As New StreamReader(Akis, Encoding.ASCII)
            Dim Istek As String = Okuyucu.ReadLine()
            Dim Host As String = ""
            Dim Satir As String = Okuyucu.ReadLine()
            Do While Not String.IsNullOrEmpty(Satir)
                If Satir.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then Host = Satir.Substring(5).Trim()
                Satir = Okuyucu.ReadLine()
            Loop
            If Istek Is Nothing Then Exit Sub
            Dim Hedef As String = Istek.Split(" "c)(1)
            Dim Adres As Uri = If(Hedef.StartsWith("http://"), New Uri(Hedef), New Uri("http://" & Host & Hedef))
            Console.WriteLine(Istek)
            Dim Tur As String = "text/html; charset=utf-8"
            Dim Govde() As Byte
            Dim Durum As String = "200 OK"
            Try
                Govde = Yanit(Adres, Tur)
            Catch ex As Exception
                Govde = Nothing
            End Try
            If Govde Is Nothing Then
                Durum = "404 Not Found"
                Govde = Encoding.UTF8.GetBytes("<html><body>404</body></html>")
            End If
            Dim Baslik As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & Durum & vbCrLf & "Content-Type: " & Tur & vbCrLf & "Content-Length: " & Govde.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            Akis.Write(Baslik, 0, Baslik.Length)
            Akis.Write(Govde, 0, Govde.Length)
        End Using
    End Sub

    Private Function Yanit(ByVal Adres As Uri, ByRef Tur As String) As Byte()
        Dim Yol As String = Adres.AbsolutePath
        Dim Parca() As String = Yol.Trim("/"c).Split("/"c)
        Select Case Adres.Host
            Case "www.imdb.com"
                If Yol = "/find" Then Return Metin(ImdbArama(Sorgu(Adres.Query, "q")))
                If Parca(0) = "title" Then Return Metin(ImdbFilm(Film(Parca(1).Replace("tt", ""))))
            Case "ia.media-imdb.com"
                Tur = "image/jpeg"
                Return Resim(Yol, If(Yol.Contains("_SX32"), New Size(32, 44), New Size(120, 150)))
            Case "www.turkcealtyazi.org"
                If Parca(0) = "mov" Then Return Metin(TurkceFilm(Film(Parca(1))))
                If Parca(0) = "sub" Then Return Metin(AltyaziSayfasi(Altyazi(Parca(1))))
                If Parca(0) = "subs" Then
                    Tur = "text/plain; charset=utf-8"
                    Return Metin(AltyaziDosyasi(Altyazi(Parca(2))))
                End If
                If Parca(0) = "fragman" AndAlso Parca.Length = 3 Then Return Metin(FragmanListesi(Film(Parca(1))))
                If Parca(0) = "fragman" Then Return Metin(FragmanSayfasi(Film(Parca(1))))
                If Parca(0) = "film" Then
                    Tur = "image/jpeg"
                    Return Resim(Yol, New Size(120, 150))
                End If
            Case "www.youtube.com"
                Return Metin("<html><head><title>YouTube</title></head><body><div id=""player"">" & Parca.Last() & "</div></body></html>" & vbLf)
            Case "updates.example"
                If Yol = "/zendetra/nkcheck.txt" Then
                    Tur = "text/plain"
                    Return Metin(Surum)
                End If
        End Select
        Return Nothing
    End Function

    Private Function Metin(ByVal s As String) As Byte()
        If s Is Nothing Then Return Nothing
        Return Encoding.UTF8.GetBytes(s)
    End Function

    Private Function Sorgu(ByVal Query As String, ByVal Ad As String) As String
        For Each Cift In Query.TrimStart("?"c).Split("&"c)
            Dim Kv() As String = Cift.Split("="c)
            If Kv(0) = Ad AndAlso Kv.Length > 1 Then Return Uri.UnescapeDataString(Kv(1).Replace("+", " "))
        Next
        Return ""
    End Function

    Private Function Film(ByVal Id As String) As XElement
        Return Katalog.Elements("film").FirstOrDefault(Function(f) f.@id = Id)
    End Function

    Private Function Altyazi(ByVal No As String) As XElement
        Return Katalog...<altyazi>.FirstOrDefault(Function(a) a.@no = No)
    End Function

    ''' <summary>Turkish letters to their ASCII twins, lower case: how a search word is compared.</summary>
    Private Function Sade(ByVal s As String) As String
        Dim Turkce As String = "çÇğĞıİöÖşŞüÜ"
        Dim Ascii As String = "cCgGiIoOsSuU"
        For i As Integer = 0 To Turkce.Length - 1
            s = s.Replace(Turkce(i), Ascii(i))
        Next
        Return s.ToLowerInvariant()
    End Function

    Private Function ImdbArama(ByVal q As String) As String
        Dim Kelimeler = Sade(q).Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
        Dim Bulunan = Katalog.Elements("film").Where(Function(f) Kelimeler.Length > 0 AndAlso Kelimeler.All(Function(k) Sade(f.<isim>.Value).Contains(k))).ToList()
        Dim b As New StringBuilder("<html><head><meta name=""title"" content=""Find - IMDb""><title>Find - IMDb</title></head><body>" & vbLf)
        If Bulunan.Count = 0 Then
            b.Append("<h1 class=""findHeader"">No results found for ""<span class=""findSearchTerm"">" & q & "</span>""</h1>" & vbLf)
        Else
            b.Append("<h1 class=""findHeader"">Results for ""<span class=""findSearchTerm"">" & q & "</span>""</h1>" & vbLf)
            b.Append("<div class=""findSection""><h3 class=""findSectionHeader""><a name=""tt""></a>Titles</h3><table class=""findList"">" & vbLf)
            For Each f In Bulunan
                b.Append("<tr class=""findResult""><td class=""primary_photo""><a href=""/title/tt" & f.@id & "/"" ><img src=""http://ia.media-imdb.com/images/M/tt" & f.@id & "._SX32_.jpg"" height=""44"" width=""32"" /></a> </td> <td class=""result_text""> <a href=""/title/tt" & f.@id & "/"">" & f.<isim>.Value & "</a> (" & f.@yil & ") </td> </tr>" & vbLf)
            Next
            b.Append("</table></div>" & vbLf)
        End If
        b.Append("</body></html>" & vbLf)
        Return b.ToString()
    End Function

    ''' <summary>
    ''' The title page. Its reader looks only from character 201016 on, so the head is padded to
    ''' end just before it; a block without writers or genres is left out.
    ''' </summary>
    Private Function ImdbFilm(ByVal f As XElement) As String
        If f Is Nothing Then Return Nothing
        Dim Bas As String = "<html><head><title>" & f.<isim>.Value & "</title><meta name=""title"" content=""" & f.<isim>.Value & " (" & f.@yil & ") - IMDb"">" & vbLf & "<!-- "
        Dim Govde As String = "--></head><body>" & vbLf
        Bas &= New String("."c, 201015 - Bas.Length - Govde.Length) & Govde
        Dim b As New StringBuilder(Bas)
        b.Append("<div id=""logo""><a href=""/""    ></a></div>" & vbLf)
        b.Append("<h1 class=""header""><span itemprop=""name""> " & f.<isim>.Value & " <span class=""nobr"">(<a href=""/year/" & f.@yil & "/"">" & f.@yil & "</a>)</span></span></h1>" & vbLf)
        b.Append("<div class=""infobar""><span class=""titlePageSprite absmiddle""> </span>" & f.@sure & "min</div>" & vbLf)
        b.Append("<div class=""star-box""><span itemprop=""ratingValue"">" & f.@puan & "</span><span>/10</span> from <span itemprop=""ratingCount"">" & f.@oy & "</span> users</div>" & vbLf)
        b.Append("<table><tr><td id=""img_primary""><a href=""/media/tt" & f.@id & """    ><img src=""http://ia.media-imdb.com/images/" & f.@poster & """ height=""150"" width=""120"" itemprop=""image"" /></a></td></tr></table>" & vbLf)
        b.Append("<p itemprop=""description"">" & f.<konu>.Value & "</p>" & vbLf)
        For Each y In f.<yonetmen>.Take(1)
            b.Append("<div class=""txt-block""><h4 class=""inline"">Director:</h4> <a href=""/name/" & y.@id & "/"" itemprop=""director""     >" & y.Value & "</a></div>" & vbLf)
        Next
        Dim Senaristler = f.<senarist>.ToList()
        If Senaristler.Count = 1 Then
            b.Append("<div class=""txt-block""><h4 class=""inline"">Writer:</h4>   <a href=""/name/" & Senaristler(0).@id & "/""    >" & Senaristler(0).Value & "</a></div>" & vbLf)
        ElseIf Senaristler.Count > 1 Then
            b.Append("<div class=""txt-block""><h4 class=""inline"">Writers:</h4>  " & String.Join(", ", Senaristler.Select(Function(s) "<a    href=""/name/" & s.@id & "/""    >" & s.Value & "</a>")) & "</div>" & vbLf)
        End If
        b.Append("<div class=""txt-block""><h4 class=""inline"">Country:</h4> <a href=""/country/" & f.@ulke & """    >" & f.@ulkeAdi & "</a></div>" & vbLf)
        b.Append("<div class=""txt-block""><h4 class=""inline"">Language:</h4> <a href=""/language/" & f.@dilKodu & """ itemprop=""inLanguage""     >" & f.@dil & "</a></div>" & vbLf)
        b.Append("<div class=""txt-block""><h4 class=""inline"">Release Date:</h4> <meta itemprop=""datePublished""  content=""" & f.@vizyon & """ /></div>" & vbLf)
        If f.@tur <> "" Then
            b.Append("<div class=""see-more"" itemprop=""genre""><h4 class=""inline"">Genres:</h4>" & String.Join("&nbsp;<span>|</span> ", f.@tur.Split("|"c).Select(Function(t) "<a href=""/genre/" & t & """    >" & t & "</a>")) & "</div>" & vbLf)
        End If
        b.Append("<table class=""cast_list"">" & vbLf)
        For Each o In f.<oyuncu>
            b.Append("<tr><td class=""primary_photo""><a href=""/name/" & o.@id & "/""    ><img src=""http://ia.media-imdb.com/images/M/" & o.@id & "._SX32_.jpg"" height=""44"" width=""32"" alt=""" & o.Value & """ /></a></td>" & vbLf)
            b.Append("<td class=""name""><a href=""/name/" & o.@id & "/""    >" & o.Value & "</a></td><td class=""ellipsis"">...</td>" & vbLf)
            b.Append("<td class=""character""><div><a href=""/character/" & o.@id & "/""    >" & o.@karakter & "</a></div></td></tr>" & vbLf)
        Next
        b.Append("</table>" & vbLf & "<div id=""footer"">" & New String(" "c, 300) & "</div></body></html>" & vbLf)
        Return b.ToString()
    End Function

    Private Function TurkceFilm(ByVal f As XElement) As String
        If f Is Nothing Then Return Nothing
        Dim b As New StringBuilder("<html><head><meta charset=""utf-8""><title>" & f.<turkce>.Value & "</title></head><body>" & vbLf)
        b.Append("<div class=""film-header""><h1 itemprop=""name"">" & f.<turkce>.Value & "<span>(" & f.@yil & ")</span></h1></div>" & vbLf)
        b.Append("<div class=""ozet-goster"">" & f.<ozet>.Value & "<br /><i>Gönderen: arsiv</i></div>" & vbLf)
        b.Append("<div class=""altyazilar"">" & vbLf)
        For Each a In f.<altyazi>
            b.Append("<div class=""altsonsez""><div class=""alisim""><a href=""/sub/" & a.@no & "/" & Slug(a.Value) & ".html"" title=""" & a.Value & """><strong>" & f.<turkce>.Value & "</strong></a></div>" & vbLf)
            b.Append("<div class=""alcd"">" & a.@cd & "</div><div class=""alfps"">" & a.@fps & "</div><div class=""aldil""><span class=""flag" & a.@dil & """></span></div></div>" & vbLf)
        Next
        b.Append("</div></body></html>" & vbLf)
        Return b.ToString()
    End Function

    Private Function Slug(ByVal s As String) As String
        Return Sade(s).Replace("."c, "-"c).Replace(" "c, "-"c)
    End Function

    Private Function AltyaziSayfasi(ByVal a As XElement) As String
        If a Is Nothing Then Return Nothing
        Return "<html><head><title>" & a.Value & "</title></head><body><form action=""/ind"" method=""post"">" & vbLf &
            "<input type=""hidden"" name=""idid"" value=""" & a.@no & """ />" & vbLf &
            "<input type=""hidden"" name=""adres"" value=""" & a.@no & "/" & Slug(a.Value) & ".srt"" />" & vbLf &
            "<input type=""submit"" value=""İndir"" /></form></body></html>" & vbLf
    End Function

    Private Function AltyaziDosyasi(ByVal a As XElement) As String
        If a Is Nothing Then Return Nothing
        Return "1" & vbCrLf & "00:00:01,000 --> 00:00:04,000" & vbCrLf & a.Parent.<turkce>.Value & vbCrLf & vbCrLf
    End Function

    Private Function FragmanListesi(ByVal f As XElement) As String
        If f Is Nothing Then Return Nothing
        Dim b As New StringBuilder("<html><head><title>" & f.<turkce>.Value & " Fragman</title></head><body><div class=""frg_list"">" & vbLf)
        If f.@fragman <> "" Then b.Append("<div class=""frg_play""><a href=""/fragman/" & f.@id & "/1/" & Slug(f.<isim>.Value) & "-fragman.html"" class=""frg_link"">" & f.<turkce>.Value & " Fragman</a></div>" & vbLf)
        b.Append("</div></body></html>" & vbLf)
        Return b.ToString()
    End Function

    Private Function FragmanSayfasi(ByVal f As XElement) As String
        If f Is Nothing OrElse f.@fragman = "" Then Return Nothing
        Return "<html><head><title>" & f.<turkce>.Value & " Fragman</title></head><body><object width=""640"" height=""385"">" & vbLf &
            "<param name=""movie"" value=""http://www.youtube.com/v/" & f.@fragman & """></param>" & vbLf &
            "<embed src=""http://www.youtube.com/v/" & f.@fragman & """ type=""application/x-shockwave-flash""></embed></object></body></html>" & vbLf
    End Function

    ''' <summary>A small picture of the given size, its colour taken from the address.</summary>
    Private Function Resim(ByVal Yol As String, ByVal Boyut As Size) As Byte()
        Using Bmp As New Bitmap(Boyut.Width, Boyut.Height), g As Graphics = Graphics.FromImage(Bmp), Akis As New MemoryStream
            Dim h As Integer = Yol.GetHashCode()
            g.Clear(Color.FromArgb(80 + (h And 127), 80 + ((h >> 8) And 127), 80 + ((h >> 16) And 127)))
            Bmp.Save(Akis, Imaging.ImageFormat.Jpeg)
            Return Akis.ToArray()
        End Using
    End Function

End Module
