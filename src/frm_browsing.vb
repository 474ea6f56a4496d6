''' <summary>
''' Looks up a film on the IMDb site inside an embedded browser, fills Form1's fields and cast list
''' from the chosen film page, then opens that film on a subtitle site and records its subtitles in
''' Form1's list and the tblSubtitles table. GetMovieInfo.URLYon is the shared state that drives the
''' flow. AramayaBasla sets it to "Search", a search result or a double-clicked row sets "Info", and
''' IMDBReadInfo sets "TurkceInfo"; WebBrowser1_DocumentCompleted picks the parser for each finished
''' page from that value. Search results fill ListBox1 with thumbnail addresses and ListView1 with
''' titles at matching indexes, and PictureBox1 loads the thumbnails one by one, indexed by SIRA.
''' After the subtitle page is parsed, the timers wait a few ticks before Form1 saves the film and
''' this form closes.
''' </summary>
Public Class frm_browsing
    ''' <summary>
    ''' Words of the typed film name, split on single spaces; AramayaBasla and IMDBReadInfo both
    ''' refill it.
    ''' </summary>
    Dim FilmAdiString() As String
    ''' <summary>
    ''' Query text built from FilmAdiString, each word followed by "+"; AramayaBasla empties it
    ''' before each search.
    ''' </summary>
    Dim imdbAramaKriter As String
    ''' <summary>
    ''' Page text that IMDBReadInfo searches; the roman-numeral spans are stripped from it before
    ''' the title and cast are read.
    ''' </summary>
    Dim IMDBMoviePage As String
    Dim TurkceMoviePage As String
    ''' <summary>
    ''' Timer1 tick count; IMDBReadInfo resets it to 0, and the third tick saves the film and closes
    ''' the form.
    ''' </summary>
    Dim YuklemeSay As Integer
    Dim TurkceKonu As String
    ''' <summary>
    ''' Poster address read from the IMDb page; its length decides whether the poster comes from
    ''' that address or from the subtitle site.
    ''' </summary>
    Dim MovieImage As String
    ''' <summary>
    ''' tmr_bekle tick count; it starts at 0 for each form instance and is not reset anywhere here.
    ''' </summary>
    Dim BekleSure As Integer
    Dim IMDBThumbnail As String
    ''' <summary>
    ''' Index of the thumbnail being loaded, shared by ListBox1 and ListView1 rows; AramayaBasla
    ''' resets it to 0.
    ''' </summary>
    Dim SIRA As Integer

    Private Sub frm_browsing_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Pairs with the DisableSound call in the Load handler.
        Call EnableSound()
    End Sub

    Private Sub frm_browsing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clm_movie_name.Width = ListView1.Width - 25
        WebBrowser1.ScriptErrorsSuppressed = True
        WebBrowser1.AllowWebBrowserDrop = False
        Call DisableSound()

    End Sub

    Private Sub PictureBox1_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles PictureBox1.LoadCompleted
        ' Thumbnails are cached in the Temp folder under the file name taken from their address; a
        ' name already on disk is not saved again.
        If IO.File.Exists(Application.StartupPath & "\Temp\" & IO.Path.GetFileName(ListBox1.Items(SIRA).ToString)) = False Then
            PictureBox1.Image.Save((Application.StartupPath & "\Temp\" & IO.Path.GetFileName(ListBox1.Items(SIRA).ToString)).Replace("\", IO.Path.DirectorySeparatorChar))
        End If

        ' The file name is both the image list key and the row's ImageKey, so row SIRA of
        ' ListView1 shows the thumbnail whose address is at the same index in ListBox1.
        imageList1.Images.Add(IO.Path.GetFileName(ListBox1.Items(SIRA).ToString), Image.FromFile((Application.StartupPath & "\Temp\" & IO.Path.GetFileName(ListBox1.Items(SIRA).ToString)).Replace("\", IO.Path.DirectorySeparatorChar)))
        ListView1.BeginUpdate()
        ListView1.Items(SIRA).ImageKey = IO.Path.GetFileName(ListBox1.Items(SIRA).ToString)
        ListView1.EndUpdate()
        ' Setting ImageLocation starts the next asynchronous load, which raises this handler
        ' again. With three results, SIRA goes 0, 1, 2 and the picture box hides after the third.
        If SIRA < ListBox1.Items.Count - 1 Then
            SIRA = SIRA + 1
            PictureBox1.ImageLocation = ListBox1.Items(SIRA).ToString

        Else
            PictureBox1.Visible = False
        End If
    End Sub

    Sub IMDBReadInfo()

        ' Clears values left from an earlier film: Timer1 counts from YuklemeSay and
        ' TurkceAltyaziOrg tests MovieImage's length.
        MovieImage = ""
        YuklemeSay = 0
        PictureBox1.Visible = False
        Form1.lst_cast.Items.Clear()

        ' Everything below searches only the text from character 201016 onward, or the whole page
        ' when it is not that long.
        IMDBMoviePage = Mid(WebBrowser1.DocumentText, If(Len(WebBrowser1.DocumentText) > 201016, 201016, 1))
        ' Used only for the IMDb id further down.
        Dim UrlParcalari() As String = Split(WebBrowser1.Url.ToString, "/", -1, CompareMethod.Binary)

        ' Takes the four characters right after "/year/". When that marker is missing, InStr
        ' returns 0 and the four characters from position 6 of the page are tested instead.
        If IsNumeric(Mid(IMDBMoviePage, InStr(IMDBMoviePage, "/year/", CompareMethod.Binary) + 6, 4)) = True Then
            Form1.txt_yil.Text = Mid(IMDBMoviePage, InStr(IMDBMoviePage, "/year/", CompareMethod.Binary) + 6, 4) ' Yıl

        Else
            ' Falls back to the year taken from the chosen search row, with the parentheses
            ' removed, so " (1995)" becomes " 1995".
            Form1.txt_yil.Text = IMDBYil
            Form1.txt_yil.Text = Replace(Form1.txt_yil.Text, "(", "")
            Form1.txt_yil.Text = Replace(Form1.txt_yil.Text, ")", "")
        End If


        ' Most fields below use the pattern Mid(page, p + k, InStr(page.Substring(p), endMarker) -
        ' k), which yields the text from k characters past the marker up to just before the next
        ' end marker. For example, with the marker at 100 and "min" at 200, Substring(100) starts
        ' at position 101, InStr returns 100, and Mid(page, 135, 65) covers positions 135 to 199.
        Form1.txt_sure.Text = Mid(IMDBMoviePage, InStr(IMDBMoviePage, "titlePageSprite absmiddle", CompareMethod.Binary) + 35, InStr(IMDBMoviePage.Substring(InStr(IMDBMoviePage, "titlePageSprite absmiddle")), "min", CompareMethod.Binary) - 35) & " dak" ' Süre Dakika

        ' Anything that is not a bare number before the " dak" suffix is replaced by "0 dak".
        If IsNumeric(Replace(Form1.txt_sure.Text, " dak", "")) = False Then
            Form1.txt_sure.Text = "0 dak"
        End If

        ' Takes three characters, skipping the two that follow the 11-letter marker.
        Form1.txt_imdb_puan.Text = Mid(IMDBMoviePage, InStr(IMDBMoviePage, "ratingValue", CompareMethod.Binary) + 13, 3) ' IMDB Puanı

        If InStr(IMDBMoviePage, "ratingCount", CompareMethod.Binary) > 0 Then
            Form1.txt_imdb_oylama.Text = Mid(IMDBMoviePage, InStr(IMDBMoviePage, "ratingCount", CompareMethod.Binary) + 13, InStr(IMDBMoviePage.Substring(InStr(IMDBMoviePage, "ratingCount")), "</span>", CompareMethod.Binary) - 13)
        Else
            ' The integer 0 becomes the text "0".
            Form1.txt_imdb_oylama.Text = 0
        End If


        If InStr(IMDBMoviePage, "description", CompareMethod.Binary) > 0 Then
            Form1.txt_ingilizce_konu.Text = ClearHTML(Mid(IMDBMoviePage, InStr(IMDBMoviePage, "description", CompareMethod.Binary) + 13, InStr(IMDBMoviePage.Substring(InStr(IMDBMoviePage, "description")), "</p>", CompareMethod.Binary) - 13))
        Else
            Form1.txt_ingilizce_konu.Text = "No Description for this movie"
        End If

        If InStr(IMDBMoviePage, "href=" & Chr(34) & "/country/", CompareMethod.Binary) > 0 Then
            Form1.txt_ulke.Text = Mid(IMDBMoviePage, InStr(IMDBMoviePage, "href=" & Chr(34) & "/country/") + 23, InStr(IMDBMoviePage.Substring(InStr(IMDBMoviePage, "href=" & Chr(34) & "/country/")), "</a>") - 23) ' Ulke
        Else
            Form1.txt_ulke.Text = "Unknown"
        End If


        If InStr(IMDBMoviePage, "inLanguage", CompareMethod.Binary) > 0 Then
            Form1.txt_orijinal_dili.Text = Mid(IMDBMoviePage, InStr(IMDBMoviePage, "inLanguage") + 17, InStr(IMDBMoviePage.Substring(InStr(IMDBMoviePage, "inLanguage")), "</a>") - 17) ' Orijinal Dili
        Else
            Form1.txt_orijinal_dili.Text = "Unknown"
        End If


        If InStr(IMDBMoviePage, "datePublished", CompareMethod.Binary) > 0 Then
            ' Reads ten characters from 25 past the marker start and hands them to TarihDuzelt for
            ' reordering.
            Form1.txt_vizyon_tarihi.Text = TarihDuzelt(Mid(IMDBMoviePage, InStr(IMDBMoviePage, "datePublished", CompareMethod.Binary) + 25, 10)) ' Vizyon Tarihi 
        Else
            Form1.txt_vizyon_tarihi.Text = "01.01.1900"
        End If

        ' Extracted values longer than 20 characters are cleared.
        If Len(Form1.txt_orijinal_dili.Text) > 20 Then Form1.txt_orijinal_dili.Text = ""

        If Len(Form1.txt_ulke.Text) > 20 Then Form1.txt_ulke.Text = "" ' Ulkenin uzun uzun basılmasını ENGELLE

        ' Last resort for the year: with a release date in the dd.mm.yyyy form, characters 7 to 10
        ' are the year, so "16.07.2010" gives "2010"; otherwise the year becomes 0.
        If IsNumeric(Form1.txt_yil.Text) = False Then
            If IsDate(Form1.txt_vizyon_tarihi.Text) = True Then
                Form1.txt_yil.Text = Mid(Form1.txt_vizyon_tarihi.Text, 7, 4)
            Else
                Form1.txt_yil.Text = 0
            End If
        End If

        If InStr(IMDBMoviePage, "itemprop=" & Chr(34) & "director" & Chr(34), CompareMethod.Binary) > 0 Then
            Form1.txt_yonetmen.Text = ClearHTML(Mid(IMDBMoviePage, InStr(IMDBMoviePage, "itemprop=" & Chr(34) & "director" & Chr(34)) + 25, InStr(IMDBMoviePage.Substring(InStr(IMDBMoviePage, "itemprop=" & Chr(34) & "director" & Chr(34))), "</a>") - 25)) ' Director Adi
        Else
            Form1.txt_yonetmen.Text = ""
        End If

        If InStr(Form1.txt_yonetmen.Text, "[CLIENT_SIDE_ORD]", CompareMethod.Binary) > 0 Then Form1.txt_yonetmen.Text = ""


        If InStr(IMDBMoviePage, "Writers:", CompareMethod.Binary) > 0 Then
            Form1.txt_senaryo.Text = ClearHTML(Mid(IMDBMoviePage, InStr(IMDBMoviePage, "Writers:") + 15, InStr(IMDBMoviePage.Substring(InStr(IMDBMoviePage, "Writers:")), "<div class=" & Chr(34) & "txt-block" & Chr(34) & ">", CompareMethod.Binary) - 14))
            ' Element 0 is the text before the first writer link, so the loop below starts at 1.
            Dim SenaryoString() As String = Split(Form1.txt_senaryo.Text, "<a    ", -1, CompareMethod.Binary)

            Dim i As Integer
            Dim SenaryoList As String
            For i = 1 To UBound(SenaryoString)
                ' Each writer's name is the text between "    >" and "</a>", followed by a comma,
                ' so the list ends with a trailing comma. With no links, the loop never runs and
                ' the box ends up empty.
                SenaryoList = SenaryoList & ClearHTML(Mid(SenaryoString(i), InStr(SenaryoString(i), "    >") + 5, InStr(SenaryoString(i).Substring(InStr(SenaryoString(i), "    >")), "</a>") - 5)) & ","
            Next
            Form1.txt_senaryo.Text = SenaryoList
        Else
            ' Single-writer layout: two passes, the second keeping only the text between "    >"
            ' and the next "<".
            Form1.txt_senaryo.Text = ClearHTML(Mid(IMDBMoviePage, InStr(IMDBMoviePage, "Writer:") + 15, InStr(IMDBMoviePage.Substring(InStr(IMDBMoviePage, "Writer:")), "</a></div>") - 14))
            Form1.txt_senaryo.Text = ClearHTML(Mid(Form1.txt_senaryo.Text, InStr(Form1.txt_senaryo.Text, "    >") + 5, InStr(Form1.txt_senaryo.Text.Substring(InStr(Form1.txt_senaryo.Text, "    >")), "<") - 5))
        End If


        If InStr(Form1.txt_senaryo.Text, "[CLIENT_SIDE_ORD]", CompareMethod.Binary) > 0 Then Form1.txt_senaryo.Text = ""

        If InStr(IMDBMoviePage, "Genres:", CompareMethod.Binary) > 0 Then
            Form1.txt_kategori.Text = Mid(IMDBMoviePage, InStr(IMDBMoviePage, "Genres:") + 7, InStr(IMDBMoviePage.Substring(InStr(IMDBMoviePage, "Genres:")), "</div>") - 7) 'Tur
        Else
            Form1.txt_kategori.Text = "Null"
        End If


        ' Each genre link follows "    >" and ends at "</a>". When Genres: was absent, the "Null"
        ' text splits into one element, the loop never runs and the box is left empty.
        Dim TurParcalari() As String = Split(Form1.txt_kategori.Text, "    >", -1, CompareMethod.Binary)
        Dim z As Integer
        Dim Turler As String
        For z = 1 To UBound(TurParcalari)
            ' Genres are joined with " | ", which also trails the last one.
            Turler = Turler + TurParcalari(z).Substring(0, InStr(TurParcalari(z), "</a>") - 1) & " | "
        Next


        Form1.txt_kategori.Text = Turler


        ' Splitting the address on "/" puts the scheme at 0, an empty part at 1, the host at 2 and
        ' the path segments after it, so element 4 is the second path segment; "tt0133093" becomes
        ' "0133093".
        Form1.txt_imdb_id.Text = Replace(UrlParcalari(4), "tt", "")
        Form1.txt_imdb_id.Text = Trim(Form1.txt_imdb_id.Text)


        Form1.txt_imdb_oylama.Text = Trim(Form1.txt_imdb_oylama.Text)


        ' Over-long count or id text is treated as zero.
        If Len(Form1.txt_imdb_oylama.Text) > 20 Then Form1.txt_imdb_oylama.Text = 0
        If Len(Form1.txt_imdb_id.Text) > 20 Then Form1.txt_imdb_id.Text = 0


        Form1.txt_imdb_puan.Text = Trim(Form1.txt_imdb_puan.Text)

        If IsNumeric(Form1.txt_imdb_puan.Text) = False Then Form1.txt_imdb_puan.Text = 0

        ' Removes the roman-numeral spans so they do not stay in the title taken below or in the
        ' cast cells.
        IMDBMoviePage = Replace(IMDBMoviePage, "<span>(I)</span>", "")
        IMDBMoviePage = Replace(IMDBMoviePage, "<span>(II)</span>", "")
        IMDBMoviePage = Replace(IMDBMoviePage, "<span>(III)</span>", "")
        IMDBMoviePage = Replace(IMDBMoviePage, "<span>(IV)</span>", "")


        Dim DuzeltilmisFilm As String
        Dim SpanKismi As String

        If InStr(IMDBMoviePage, "itemprop=" & Chr(34) & "name" & Chr(34) & ">", CompareMethod.Binary) > 0 Then
            DuzeltilmisFilm = Mid(IMDBMoviePage, InStr(IMDBMoviePage, "itemprop=" & Chr(34) & "name" & Chr(34) & ">") + 17, InStr(IMDBMoviePage.Substring(InStr(IMDBMoviePage, "itemprop=" & Chr(34) & "name" & Chr(34) & ">")), "<span class=", CompareMethod.Binary) - 17)
        Else
            ' Without the name marker, the original title already in Form1 is kept.
            DuzeltilmisFilm = Form1.txt_orijinal_isim.Text

        End If

        Form1.txt_orijinal_isim.Text = Trim(ClearHTML(DuzeltilmisFilm))

        If InStr(Form1.txt_orijinal_isim.Text, "<span>", CompareMethod.Binary) > 0 Then
            ' Takes a piece that starts at the leftover "<span>" tag; its length is the tag's
            ' position plus 6.
            SpanKismi = Mid(Form1.txt_orijinal_isim.Text, InStr(Form1.txt_orijinal_isim.Text, "<span>", CompareMethod.Binary), InStr(Form1.txt_orijinal_isim.Text, "<span>", CompareMethod.Binary) + 6)

        End If

        ' When no "<span>" tag remained, SpanKismi is Nothing and the Replace leaves the title
        ' unchanged.
        DuzeltilmisFilm = Trim(ClearHTML(Replace(DuzeltilmisFilm, SpanKismi, "")))

        Form1.txt_orijinal_isim.Text = DuzeltilmisFilm

        Form1.txt_turkce_isim.Text = Trim(ClearHTML(Form1.txt_turkce_isim.Text))
        ListView1.Items.Clear()


        ' The list is cut down to the chosen film with its year, and the search controls are
        ' locked while the film and subtitle pages are read.
        ListView1.Items.Add("", ClearHTML(DuzeltilmisFilm & " (" & Form1.txt_yil.Text & ")"), 0)
        ListView1.Enabled = False
        txt_movie_name.ReadOnly = True
        Button1.Enabled = False

        Dim KarakterHucreleri() As String
        Dim j As Integer
        Dim KarakterSira As Integer

        ' Element 0 is the text before the first character cell, so the loop starts at 1.
        ' KarakterSira equals the number of rows already added, which makes it the index of the
        ' row just added. A segment shorter than 200 characters makes Substring raise and ends the
        ' cast list at that row.
        KarakterHucreleri = Split(IMDBMoviePage, "<td class=" & Chr(34) & "character" & Chr(34) & ">", -1, CompareMethod.Binary)

        For j = 1 To UBound(KarakterHucreleri)
            Try
                ' A character cell with a link within its first 200 characters takes the link
                ' text; otherwise it takes the text of its div.
                If InStr(KarakterHucreleri(j).Substring(0, 200), "    >", CompareMethod.Binary) > 0 Then
                    Form1.lst_cast.Items.Add(ClearHTML(Mid(KarakterHucreleri(j), InStr(KarakterHucreleri(j), "    >") + 5, InStr(KarakterHucreleri(j).Substring(InStr(KarakterHucreleri(j), "    >")), "</a>") - 5)))
                Else
                    Form1.lst_cast.Items.Add(ClearHTML(Mid(KarakterHucreleri(j), InStr(KarakterHucreleri(j), "<div>") + 5, InStr(KarakterHucreleri(j).Substring(InStr(KarakterHucreleri(j), "<div>")), "</div>") - 5)))
                    ' Removes every line feed and every space, so a name of several words is
                    ' joined together, and turns the &#x27; entity into an apostrophe.
                    Form1.lst_cast.Items(KarakterSira).Text = Replace(Form1.lst_cast.Items(KarakterSira).Text, Chr(10), "")
                    Form1.lst_cast.Items(KarakterSira).Text = Replace(Form1.lst_cast.Items(KarakterSira).Text, " ", "")
                    Form1.lst_cast.Items(KarakterSira).Text = Replace(Form1.lst_cast.Items(KarakterSira).Text, "&#x27;", "'")
                End If
            Catch ex As Exception
                Exit For
            End Try
            KarakterSira = KarakterSira + 1
        Next

        Dim l As Integer
        Dim IsimHucreleri() As String
        IsimHucreleri = Split(IMDBMoviePage, "<td class=" & Chr(34) & "name" & Chr(34) & ">", -1, CompareMethod.Binary)

        ' Actor names are paired with cast rows by index: name cell l goes to row l - 1. A name
        ' cell without a matching row makes Items throw and ends the loop.
        For l = 1 To UBound(IsimHucreleri)
            Try
                Form1.lst_cast.Items(l - 1).SubItems.Add(ClearHTML(Mid(IsimHucreleri(l), InStr(IsimHucreleri(l), "    >") + 5, InStr(IsimHucreleri(l).Substring(InStr(IsimHucreleri(l), "    >")), "</a>") - 5)))
            Catch ex As Exception
                Exit For
            End Try
        Next


        ' The address runs from 15 characters past the marker through the "g" of ".jpg", because
        ' the length is four more than the distance to ".jpg".
        MovieImage = Mid(IMDBMoviePage, InStr(IMDBMoviePage, "    " & Chr(62) & "<img src=") + 15, InStr(IMDBMoviePage.Substring(InStr(IMDBMoviePage, "    " & Chr(62) & "<img src=")), ".jpg") - 11)
        Form1.txt_movie_pic.Text = Form1.txt_imdb_id.Text & ".jpg"

        ' Only addresses shorter than 150 characters are downloaded here; longer ones are replaced
        ' by the subtitle site's image in TurkceAltyaziOrg.
        If Len(MovieImage) < 150 Then
            Call DownloadImage(MovieImage, Form1.txt_imdb_id.Text & ".jpg")
        End If

        If GetMovieInfo.URLYon = "Info" And WebBrowser1.ReadyState = WebBrowserReadyState.Complete Then
            FilmAdiString = Split(txt_movie_name.Text, " ", -1, CompareMethod.Binary)

            GetMovieInfo.URLYon = "TurkceInfo"
            Dim i As Integer
            For i = 0 To UBound(FilmAdiString)
                imdbAramaKriter = imdbAramaKriter & FilmAdiString(i) & "+"
            Next
            ' Switching to "TurkceInfo" before this navigation makes DocumentCompleted hand the
            ' subtitle page to TurkceAltyaziOrg.
            WebBrowser1.Navigate("http://www.turkcealtyazi.org/mov/" & Form1.txt_imdb_id.Text & "/index.html")
        End If

    End Sub

    ''' <summary>
    ''' Reorders a "yyyy-mm-dd" date into "dd.mm.yyyy", so "2010-07-16" becomes "16.07.2010". Input
    ''' with fewer than three parts makes Bol(2) throw, and the method returns "01.01.1900".
    ''' </summary>
    Function TarihDuzelt(ByVal Tarih As String)
        Dim Bol() As String = Split(Tarih, "-", -1, CompareMethod.Binary)

        Try
            Return Bol(2) & "." & Bol(1) & "." & Bol(0)
        Catch ex As Exception
            Return "01.01.1900"
        End Try
    End Function

    Sub IMDBSearchResult()
        If InStr(WebBrowser1.DocumentText, "No results found for ", CompareMethod.Binary) > 0 Then
            lbl_loading.Visible = False
            lbl_status.Text = "Belirtilen film bulunamadı, İsimdeki fazlalıkları atıp tekrar deneyin!"
        ElseIf InStr(WebBrowser1.DocumentText, "Your rating:", CompareMethod.Binary) > 0 Then
            ' The page already shows a single film, so the flow skips the result list and goes
            ' straight to reading the film.
            GetMovieInfo.URLYon = "Info"
            WebBrowser1.Navigate(WebBrowser1.Url)
        End If

        Dim RelatedMovies() As String
        Dim i As Integer
        Dim ArananSira As Integer
        ' Keeps the last section whose heading is Titles. When none matches, ArananSira stays 0
        ' and the text before the first section is used.
        RelatedMovies = Split(WebBrowser1.DocumentText, "findSection", -1, CompareMethod.Binary)

        For i = 1 To UBound(RelatedMovies)
            If InStr(RelatedMovies(i), "</a>Titles</h3>", CompareMethod.Binary) > 0 Then
                ArananSira = i
            End If
        Next

        Dim Sonuclar() As String
        ' Each result row begins at its photo cell; element 0 is the text before the first row.
        Sonuclar = Split(RelatedMovies(ArananSira), "<td class=" & Chr(34) & "primary_photo" & Chr(34) & ">", -1, CompareMethod.Binary)

        ListView1.Items.Clear()
        ListBox1.Items.Clear()
        Dim a As Integer
        For a = 1 To UBound(Sonuclar)
            ' The thumbnail address runs from the start of the image host address up to the third
            ' character before "height=".
            IMDBThumbnail = Mid(Sonuclar(a), InStr(Sonuclar(a), "http://ia.media-imdb.com/images/"), InStr(Sonuclar(a), "height=") - (InStr(Sonuclar(a), "http://ia.media-imdb.com/images/") + 2))
            ListBox1.Items.Add(IMDBThumbnail)

            Dim Link As String = Mid(Sonuclar(a), InStr(Sonuclar(a), "<a href=") + 9, InStr(Sonuclar(a), "<img src=") - 13)
            Dim FilmAdi As String = Mid(Sonuclar(a), InStr(Sonuclar(a), "<td class=" & Chr(34) & "result_text" & Chr(34) & ">") + 24, InStr(Sonuclar(a), "</a>") - 28)
            FilmAdi = Mid(FilmAdi, InStr(FilmAdi, Chr(34) & ">") + 2, InStr(FilmAdi, "</a>") - (Len("<a href=" & Chr(34) & Link) + 4))
            FilmAdi = Replace(FilmAdi, "(I)", "")

            IMDBYil = Mid(Sonuclar(a), InStr(Sonuclar(a), "<td class=" & Chr(34) & "result_text" & Chr(34) & ">") + 24, InStr(Sonuclar(a), "</a>") - 28)
            IMDBYil = Replace(IMDBYil, "(I)", "")


            IMDBYil = Mid(IMDBYil, InStr(IMDBYil, Chr(34) & ">") + 2, InStr(IMDBYil, "</a>") - (Len("<a href=" & Chr(34) & Link) + 4) + 12)
            ' Keeps the last seven characters, for example " (1999)", which IMDBReadInfo later
            ' uses as a fallback year.
            IMDBYil = Mid(IMDBYil, Len(IMDBYil) - 6)

            ' One row per result, at the same index as its thumbnail in ListBox1. Tag holds the
            ' relative path that ListView1_DoubleClick appends to the site address.
            ListView1.Items.Add(FilmAdi & " " & IMDBYil).Tag = Link
        Next


        Try
            ' With no results, Items(0) throws and is ignored, so no thumbnail load starts.
            PictureBox1.ImageLocation = ListBox1.Items(0).ToString

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The search and the film page are separate Ifs: when IMDBSearchResult sets "Info", the film
    ''' page check runs in this same call, against the document that just finished loading. The
    ''' subtitle step is an ElseIf: IMDBReadInfo sets "TurkceInfo" and navigates, and
    ''' TurkceAltyaziOrg waits for that page. A search that found nothing has already hidden the
    ''' loading label, and its status stays.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        If WebBrowser1.ReadyState = WebBrowserReadyState.Complete Then

            If GetMovieInfo.URLYon = "Search" Then
                Call IMDBSearchResult()
            End If

            If GetMovieInfo.URLYon = "Info" Then
                Call IMDBReadInfo()
            ElseIf GetMovieInfo.URLYon = "TurkceInfo" Then
                Call TurkceAltyaziOrg()
            End If

            ' During the subtitle step the loading label stays visible, because TurkceAltyaziOrg
            ' and the timers still have work to do.
            If GetMovieInfo.URLYon <> "TurkceInfo" And lbl_loading.Visible Then
                lbl_loading.Visible = False
                lbl_status.Text = "İşlem tamamlandı"
            End If

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call AramayaBasla()

    End Sub

    Private Sub AramayaBasla()
        PictureBox1.Visible = True
        ' Resetting SIRA and the image list makes thumbnails of the new search start again at row
        ' 0.
        SIRA = 0
        imageList1.Images.Clear()
        imdbAramaKriter = ""
        ' Two spaces in a row give an empty word, which adds an extra "+" to the query.
        FilmAdiString = Split(TurkcetoEnglish(txt_movie_name.Text), " ", -1, CompareMethod.Binary)
        GetMovieInfo.URLYon = "Search"


        Dim i As Integer
        For i = 0 To UBound(FilmAdiString)
            imdbAramaKriter = imdbAramaKriter & Uri.EscapeDataString(FilmAdiString(i)) & "+"
        Next
        ' Words are escaped and spaces become "+", with one always left at the end. For example,
        ' "The Matrix" becomes "The+Matrix+".
        WebBrowser1.Navigate("http://www.imdb.com/find?q=" & imdbAramaKriter & "&s=all")
    End Sub


    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        GetMovieInfo.URLYon = "Info"
        ' The last seven characters of the row text are the year in parentheses; for "Heat
        ' (1995)", Mid from position 5 gives " (1995)".
        IMDBYil = Mid(ListView1.SelectedItems(0).Text, Len(ListView1.SelectedItems(0).Text) - 6)
        WebBrowser1.Navigate("http://www.imdb.com" & ListView1.SelectedItems(0).Tag)

    End Sub

    Private Sub WebBrowser1_Navigated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser1.Navigated

    End Sub

    Private Sub WebBrowser1_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        Label2.Text = WebBrowser1.ReadyState
        ' Raised for every navigation, including the one to the subtitle page.
        lbl_loading.Visible = True
        lbl_status.Text = "İşlem yürütülürken lütfen bekleyin..."


    End Sub


    ''' <summary>
    ''' Downloads into the Images folder only when no file with that name exists there, then shows
    ''' the file in Form1.pic_movie in either case.
    ''' </summary>
    Sub DownloadImage(ByVal ImageLink As String, ByVal ImageFileName As String)
        Using WebClient1 As New System.Net.WebClient()
            If IO.File.Exists(Application.StartupPath & "\Images\" & ImageFileName) = False Then
                WebClient1.DownloadFile(ImageLink, Application.StartupPath & "\Images\" & ImageFileName)
            End If
        End Using
        Form1.pic_movie.Image = Image.FromFile((Application.StartupPath & "\Images\" & ImageFileName).Replace("\", IO.Path.DirectorySeparatorChar))
    End Sub

    Sub TurkceAltyaziOrg()
        ' TurkceKonu is cleared first because Timer1 copies it into Form1 on every tick.
        TurkceKonu = ""
        TurkceMoviePage = WebBrowser1.DocumentText

        If InStr(TurkceMoviePage, "" & Chr(60) & "i>Gönderen:", CompareMethod.Binary) > 0 Then
            ' The summary starts right after the 25-character opening div. It ends before the
            ' sender note when the page has one, otherwise at the first "</div>".
            TurkceKonu = Mid(TurkceMoviePage, InStr(TurkceMoviePage, "<div class=" & Chr(34) & "ozet-goster" & Chr(34) & ">") + 25, InStr(TurkceMoviePage.Substring(InStr(TurkceMoviePage, "<div class=" & Chr(34) & "ozet-goster" & Chr(34) & ">")), "" & Chr(60) & "i>Gönderen:", CompareMethod.Binary) - 25)
        Else
            TurkceKonu = Mid(TurkceMoviePage, InStr(TurkceMoviePage, "<div class=" & Chr(34) & "ozet-goster" & Chr(34) & ">") + 25, InStr(TurkceMoviePage.Substring(InStr(TurkceMoviePage, "<div class=" & Chr(34) & "ozet-goster" & Chr(34) & ">")), "</div>", CompareMethod.Binary) - 25)
        End If

        Dim TurkceIsim As String
        ' The Turkish title starts right after the 20-character h1 tag and ends before the next
        ' "<span>".
        TurkceIsim = Mid(TurkceMoviePage, InStr(TurkceMoviePage, "<h1 itemprop=" & Chr(34) & "name" & Chr(34) & ">") + 20, InStr(TurkceMoviePage.Substring(InStr(TurkceMoviePage, "<h1 itemprop=" & Chr(34) & "name" & Chr(34) & ">")), "<span>") - 20)

        TurkceKonu = Replace(TurkceKonu, Chr(60) & "br />", "")
        TurkceKonu = Replace(TurkceKonu, Chr(38) & "quot;", "")

        ' A summary that contains a meta tag is dropped.
        If InStr(TurkceKonu, "" & Chr(60) & "meta name=", CompareMethod.Binary) > 0 Then TurkceKonu = ""

        ' A title longer than 250 characters is replaced by the name the user typed.
        If Len(TurkceIsim) > 250 Then
            TurkceIsim = txt_movie_name.Text
        End If

        Form1.txt_turkce_isim.Text = TurkceIsim

        If Len(MovieImage) > 150 Then
            MovieImage = "http://www.turkcealtyazi.org/film/images/" & Form1.txt_imdb_id.Text & ".jpg"
            Call DownloadImage(MovieImage, Form1.txt_imdb_id.Text & ".jpg")
            Form1.txt_movie_pic.Text = Form1.txt_imdb_id.Text & ".jpg"

        End If

        Dim AltyaziParcalari() As String

        ' Each piece after a "/sub/" begins with one subtitle's link; element 0 is skipped.
        AltyaziParcalari = Split(TurkceMoviePage, "/sub/", -1, CompareMethod.Binary)
        Dim i As Integer
        Dim KisaBaslik As String
        Dim BaslikKismi As String
        Dim BaslikParcalari() As String
        Dim UzunBaslik As String
        Dim AltyaziLink As String
        Dim KayitNo As String
        Dim CDSayisi As String
        Dim FPS As String
        Dim DilBayragi As String
        Dim x As Integer
        ' x tracks the row just added, because each loop pass adds exactly one row.
        Form1.lst_altyazilar.Items.Clear()

        For i = 1 To UBound(AltyaziParcalari)
            ' Takes the text from "title=" up to just before the next "</strong>"; splitting it on
            ' "<strong>" then gives the long title as part 0 and the short title as part 1.
            BaslikKismi = Mid(AltyaziParcalari(i), InStr(AltyaziParcalari(i), "title="), InStr(AltyaziParcalari(i).Substring(InStr(AltyaziParcalari(i), "title=")), "</strong>"))
            BaslikParcalari = Split(BaslikKismi, "<strong>", -1, CompareMethod.Binary)
            UzunBaslik = BaslikParcalari(0)
            KisaBaslik = BaslikParcalari(1)
            UzunBaslik = Replace(UzunBaslik, "title=" & Chr(34), "")
            UzunBaslik = Replace(UzunBaslik, Chr(34) & ">", "")

            ' The link and the record id come from the text before title=. For a segment beginning
            ' 123/name.html" title=, title= is at position 16, Substring(1) finds it at 15, and
            ' the length is 13. That gives "123/name.html" and, at the first "/", KayitNo = "123".
            AltyaziLink = "http://www.turkcealtyazi.org/sub/" & Mid(AltyaziParcalari(i), 1, InStr(AltyaziParcalari(i).Substring(1), "title=") - 2)
            KayitNo = Mid(AltyaziParcalari(i), 1, InStr(AltyaziParcalari(i).Substring(1), "title=") - 2)
            KayitNo = Mid(KayitNo, 1, InStr(KayitNo, "/", CompareMethod.Binary) - 1)

            ' The CD count starts six characters past "alcd" and stops just before the next
            ' "</div>"; the line feeds, carriage returns and tabs are then removed.
            CDSayisi = Mid(AltyaziParcalari(i), InStr(AltyaziParcalari(i), "alcd") + 6, InStr(AltyaziParcalari(i).Substring(InStr(AltyaziParcalari(i), "alcd") + 6), "</div>"))
            CDSayisi = Trim(Replace(CDSayisi, Chr(10), ""))
            CDSayisi = Replace(CDSayisi, Chr(13), "")
            CDSayisi = Replace(CDSayisi, Chr(9), "")
            CDSayisi = Replace(CDSayisi, Chr(13) & Chr(10), "")


            ' The FPS value uses the same pattern as the CD count, starting seven characters past
            ' "alfps".
            FPS = Mid(AltyaziParcalari(i), InStr(AltyaziParcalari(i), "alfps") + 7, InStr(AltyaziParcalari(i).Substring(InStr(AltyaziParcalari(i), "alfps") + 7), "</div>"))
            FPS = Trim(Replace(FPS, Chr(10), ""))
            FPS = Replace(FPS, Chr(13), "")
            FPS = Replace(FPS, Chr(9), "")
            FPS = Replace(FPS, Chr(13) & Chr(10), "")

            ' The language value starts 20 characters past "aldil" and stops two characters before
            ' the next "</span>"; it becomes the row's ImageKey.
            DilBayragi = Mid(AltyaziParcalari(i), InStr(AltyaziParcalari(i), "aldil") + 20, InStr(AltyaziParcalari(i).Substring(InStr(AltyaziParcalari(i), "aldil") + 20), "</span>") - 2)
            DilBayragi = Trim(Replace(DilBayragi, Chr(10), ""))
            DilBayragi = Replace(DilBayragi, Chr(13), "")
            DilBayragi = Replace(DilBayragi, Chr(9), "")
            DilBayragi = Replace(DilBayragi, Chr(13) & Chr(10), "")

            ' The long title is preferred as the row text, and the short title is used when it is
            ' empty.
            If UzunBaslik <> "" Then
                Form1.lst_altyazilar.Items.Add(ClearHTML(UzunBaslik))
            Else
                Form1.lst_altyazilar.Items.Add(ClearHTML(KisaBaslik))
            End If

            Form1.lst_altyazilar.Items(x).SubItems.Add(CDSayisi)
            Form1.lst_altyazilar.Items(x).SubItems.Add(ClearHTML(FPS))
            Form1.lst_altyazilar.Items(x).SubItems.Add(ClearHTML(KayitNo))
            Form1.lst_altyazilar.Items(x).ToolTipText = ClearHTML(UzunBaslik)
            Form1.lst_altyazilar.Items(x).Tag = ClearHTML(AltyaziLink)
            Form1.lst_altyazilar.Items(x).ImageKey = DilBayragi

            Try
                ' OleDb matches the ? placeholders by position, so the parameters must be added in
                ' this order.
                Cmd.CommandText = "select count(*) as TOTAL from tblSubtitles where subtitle_movie_id=? and subtitle_record_id=?"
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("subtitle_movie_id", CLng(Form1.txt_movie_record_id.Text))
                Cmd.Parameters.AddWithValue("subtitle_record_id", CLng(KayitNo))
                Dim Rdr As OleDb.OleDbDataReader
                Rdr = Cmd.ExecuteReader
                Rdr.Read()
                ' The subtitle is inserted only when this film and record id pair is not already
                ' stored, so reading the same film again adds no duplicates.
                If Int(Rdr("TOTAL")) = 0 Then
                    Cmd2.CommandText = "insert into tblSubtitles(subtitle_movie_id,subtitle_record_id,subtitle_title,subtitle_long_title,subtitle_cd,subtitle_fps,subtitle_language,subtitle_url) values(?,?,?,?,?,?,?,?)"
                    Cmd2.Parameters.Clear()
                    Cmd2.Parameters.AddWithValue("subtitle_movie_id", CLng(ClearHTML(Form1.txt_movie_record_id.Text)))
                    Cmd2.Parameters.AddWithValue("subtitle_record_id", CLng(KayitNo))
                    Cmd2.Parameters.AddWithValue("subtitle_title", ClearHTML(KisaBaslik))
                    Cmd2.Parameters.AddWithValue("subtitle_long_title", ClearHTML(UzunBaslik))
                    Cmd2.Parameters.AddWithValue("subtitle_cd", ClearHTML(CDSayisi))
                    Cmd2.Parameters.AddWithValue("subtitle_fps", ClearHTML(FPS))
                    Cmd2.Parameters.AddWithValue("subtitle_language", ClearHTML(DilBayragi))
                    Cmd2.Parameters.AddWithValue("subtitle_url", ClearHTML(AltyaziLink))
                    Cmd2.ExecuteNonQuery()
                    Cmd2.Parameters.Clear()
                End If
                Rdr.Close()
                Cmd.Parameters.Clear()
            Catch ex As Exception
                ' A failure here, for example a record id that CLng cannot convert, shows a
                ' message and moves on to the next subtitle.
                MsgBox(ex.Message)
            End Try
            x = x + 1
        Next
        ' When the page is complete, Timer1 starts at once; otherwise tmr_bekle starts it after
        ' its wait.
        tmr_bekle.Enabled = True
        If WebBrowser1.ReadyState = WebBrowserReadyState.Complete Then
            lbl_lutfen_bekleyin.Visible = True
            lbl_loading.Visible = True
            lbl_status.Text = "İşlem yürütülürken lütfen bekleyin..."
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        YuklemeSay = YuklemeSay + 1
        Form1.txt_turkce_konu.Text = ClearHTML(TurkceKonu)
        ' The third tick refreshes the poster in Form1's image list, saves the film, rebuilds the
        ' category list and closes this form.
        If YuklemeSay = 3 Then

            If IO.File.Exists(Application.StartupPath & "\Images\" & Form1.txt_movie_pic.Text) = True Then
                ' The old entry is removed first, so the key is added again with the new file's
                ' image.
                Form1.img_movie.Images.RemoveByKey(Form1.txt_movie_pic.Text)
                Form1.img_movie.Images.Add(Form1.txt_movie_pic.Text, Image.FromFile((Application.StartupPath & "\Images\" & Form1.txt_movie_pic.Text).Replace("\", IO.Path.DirectorySeparatorChar)))
            End If

            Form1.FilmKaydet()
            Form1.KategoriListesi()
            Call Me.Close()
        End If

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub txt_movie_name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_movie_name.KeyPress
        If e.KeyChar = Chr(13) Then
            Call AramayaBasla()
        End If
    End Sub

    Private Sub txt_movie_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_movie_name.TextChanged

    End Sub

    Private Sub tmr_bekle_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_bekle.Tick
        ' Counts five ticks, then starts Timer1 with the waiting labels shown and stops itself.
        If BekleSure < 5 Then
            BekleSure = BekleSure + 1
        Else
            lbl_lutfen_bekleyin.Visible = True
            lbl_loading.Visible = True
            lbl_status.Text = "İşlem yürütülürken lütfen bekleyin..."
            Timer1.Enabled = True
            tmr_bekle.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Maps "flagtr" and "flagen" to language names; any other value returns Nothing, because c is
    ''' never assigned.
    ''' </summary>
    Function DilYaz(ByVal DilText As String) As String
        Dim c As String

        Select Case DilText
            Case "flagtr"
                c = "Turkish"
            Case "flagen"
                c = "English"
        End Select
        Return c
    End Function
End Class
