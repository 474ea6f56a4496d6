''' <summary>Film details, subtitles, trailers and updates from the web, through the stand-in server.</summary>
Public Class WebTests

    Private Shared ReadOnly Property Browsing As Zendetra.frm_browsing
        Get
            Return Zendetra.My.MyProject.Forms.frm_browsing
        End Get
    End Property

    <Fact>
    Public Sub Dosyadan_ekle_lists_the_results_and_a_double_click_saves_the_film_with_its_details()
        Ui.Run(Sub()
                   Main.Show()
                   Dim file As String = Video("Heat.avi")
                   AnswerFile(Main.OpenFileDialog1, file)
                   Main.btn_dosyadan_ekle.PerformClick()
                   Dim b = Browsing
                   Assert.True(WaitFor(Function() b.ListView1.Items.Count = 1 AndAlso b.ListView1.Items(0).ImageKey <> ""))
                   Assert.Equal("Heat (1995) ", b.ListView1.Items(0).Text)
                   b.ListView1.Items(0).Selected = True
                   Handler(b, "ListView1_DoubleClick", b.ListView1, EventArgs.Empty)
                   Assert.True(WaitFor(Function() b.IsDisposed))
                   Assert.Equal("1 adet kayıt listelendi", Main.lbl_comment.Text)
                   Main.lst_movie.Items(0).Selected = True
                   Assert.Equal("Heat", Main.txt_orijinal_isim.Text)
                   Assert.Equal("Büyük Hesaplaşma", Main.txt_turkce_isim.Text)
                   Assert.Equal("1995", Main.txt_yil.Text)
                   Assert.Equal("170 dak", Main.txt_sure.Text)
                   Assert.Equal("8,3", Main.txt_imdb_puan.Text)
                   Assert.Equal("654321", Main.txt_imdb_oylama.Text)
                   Assert.Equal("USA", Main.txt_ulke.Text)
                   Assert.Equal("English", Main.txt_orijinal_dili.Text)
                   Assert.Equal("15.12.1995", Main.txt_vizyon_tarihi.Text)
                   Assert.Equal("Michael Mann", Main.txt_yonetmen.Text)
                   Assert.Equal("Michael Mann", Main.txt_senaryo.Text)
                   Assert.Equal("Crime | Drama | ", Main.txt_kategori.Text)
                   Assert.StartsWith("A group of high-end professional thieves", Main.txt_ingilizce_konu.Text)
                   Assert.StartsWith("Usta bir soyguncu ekibi", Main.txt_turkce_konu.Text)
                   Assert.Equal("0113277", Main.txt_imdb_id.Text)
                   Assert.Equal({"Lt. Vincent Hanna;Al Pacino", "Neil McCauley;Robert De Niro", "Chris Shiherlis;Val Kilmer"}, Main.lst_cast.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & ";" & i.SubItems(1).Text).ToArray())
                   Assert.Equal(file, Main.lst_movie_files.Items(0).Text)
                   Assert.Equal("0113277.jpg", Main.lst_movie.Items(0).ImageKey)
                   Assert.True(IO.File.Exists(Path.Combine(Program, "Images", "0113277.jpg")))
               End Sub)
    End Sub

    <Fact>
    Public Sub Bilgileri_guncelle_refreshes_the_details_and_stores_each_subtitle_once()
        Ui.Run(Sub()
                   AddFilm("0133093", "The Matrix", "Matrix")
                   Main.Show()
                   ' The first pass from the Vitrin view, the second from the Detay view.
                   Main.mnu_vitrin.PerformClick()
                   For pass As Integer = 1 To 2
                       Main.lst_movie.Items(0).Selected = True
                       Main.mnu_bilgileri_guncelle.PerformClick()
                       Dim b = Browsing
                       ' The wait for the subtitle page starts only once that page has loaded.
                       Dim early As Boolean = False
                       AddHandler b.WebBrowser1.DocumentCompleted, Sub(s, e) early = early Or (e.Url.Host = "www.imdb.com" AndAlso b.tmr_bekle.Enabled)
                       Assert.True(WaitFor(Function() b.IsDisposed))
                       Assert.False(early)
                       Assert.Equal({"1999"}, Column("select movie_year from tblMovies", "movie_year"))
                       If pass = 1 Then Main.mnu_detayli_liste.PerformClick()
                   Next
                   Dim row As ListViewItem = Main.lst_movie.SelectedItems(0)
                   Assert.Equal({"", "Film", "The Matrix", "Matrix", "Action | Sci-Fi | ", "Lana Wachowski", "Lilly Wachowski,Lana Wachowski,", "1999", "136 dak", "8,7", "1.234.567", "USA", "English", "0133093"}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
                   Assert.Equal({"Neo", "Morpheus", "Trinity", "Agent Smith"}, Main.lst_cast.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                   Assert.Equal({"123456", "123457"}, Column("select subtitle_record_id from tblSubtitles order by subtitle_record_id", "subtitle_record_id"))
                   Main.lst_movie.Items(0).Selected = False
                   Main.lst_movie.Items(0).Selected = True
                   Assert.Equal({"The.Matrix.1999.720p.BluRay.x264|1|23.976|123456|flagtr", "The.Matrix.1999.DVDRip.XviD|2|25.000|123457|flagen"}, Main.lst_altyazilar.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)) & "|" & i.ImageKey).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub Searches_by_name_list_results_and_a_name_that_matches_nothing_says_so()
        Ui.Run(Sub()
                   AddFilm("0", "The.Matrix", "Matrix")
                   AddFilm("0113277", "Heat", "Büyük Hesaplaşma")
                   Main.Show()
                   Main.lst_movie.Items(1).Selected = True
                   Main.mnu_bilgileri_guncelle.PerformClick()
                   Dim b = Browsing
                   Assert.Equal("The Matrix", b.txt_movie_name.Text)
                   Assert.True(WaitFor(Function() b.ListView1.Items.Count = 2))
                   Assert.Equal({"The Matrix (1999) ", "The Matrix Reloaded (2003) "}, b.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                   b.Close()

                   Main.lst_movie.Items(0).Selected = True
                   Main.mnu_isim_ile_guncelle.PerformClick()
                   b = Browsing
                   Assert.Equal("Heat", b.txt_movie_name.Text)
                   b.Button1.PerformClick()
                   Assert.True(WaitFor(Function() b.ListView1.Items.Count = 1))
                   b.txt_movie_name.Text = "Yok Boyle Bir Film"
                   Handler(b, "txt_movie_name_KeyPress", b.txt_movie_name, New KeyPressEventArgs(Chr(13)))
                   Assert.True(WaitFor(Function() b.lbl_status.Text.StartsWith("Belirtilen film bulunamadı")))
                   Assert.Empty(b.ListView1.Items)
                   b.Close()

                   AnswerInput("http://www.imdb.com/title/tt0103767/")
                   Main.mnu_imbd_linki_ile_guncelle.PerformClick()
                   b = Browsing
                   Assert.True(WaitFor(Function() b.IsDisposed))
                   Main.lst_movie.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(13).Text = "0103767").Selected = True
                   Assert.Equal("Baraka", Main.txt_orijinal_isim.Text)
                   Assert.Equal("Ron Fricke", Main.txt_yonetmen.Text)
                   Assert.Equal("", Main.txt_senaryo.Text)
                   Assert.Equal("", Main.txt_kategori.Text)
                   Assert.Equal("96 dak", Main.txt_sure.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Fragman_izle_finds_and_stores_the_trailer_then_uses_the_stored_one()
        Ui.Run(Sub()
                   AddFilm("0133093", "The Matrix", "Matrix")
                   Main.Show()
                   Main.mnu_fragman_izle.PerformClick()
                   Dim f = Zendetra.My.MyProject.Forms.frm_fragman
                   Assert.True(WaitFor(Function() f.WebBrowser2.Visible AndAlso f.WebBrowser2.DocumentText.Contains("vKQi3bBA1y8")))
                   Assert.Equal({"http://www.youtube.com/v/vKQi3bBA1y8"}, Column("select movie_fragment_url from tblMovies", "movie_fragment_url"))
                   f.Close()
                   Sql("update tblMovies set movie_fragment_url=?", "http://www.youtube.com/v/kayitli")
                   Main.mnu_fragman_izle.PerformClick()
                   f = Zendetra.My.MyProject.Forms.frm_fragman
                   Assert.True(WaitFor(Function() f.WebBrowser2.DocumentText.Contains("kayitli")))
                   Assert.DoesNotContain("fragman", If(f.WebBrowser1.Url?.ToString(), ""))
               End Sub)
    End Sub

    <Fact>
    Public Sub A_subtitle_is_resolved_stored_and_requested_by_double_click_or_the_menu()
        Ui.Run(Sub()
                   AddFilm("0133093", "The Matrix", "Matrix")
                   For Each no In {"123456", "123457"}
                       Sql("insert into tblSubtitles(subtitle_movie_id,subtitle_record_id,subtitle_title,subtitle_long_title,subtitle_url) values(1,?,'Matrix',?,?)", no, "Altyazi " & no, "http://www.turkcealtyazi.org/sub/" & no & "/x.html")
                   Next
                   Main.Show()
                   Dim page = CType(Main.lst_altyazilar.Parent, TabPage)
                   CType(page.Parent, TabControl).SelectedTab = page
                   Main.lst_altyazilar.Items(0).Selected = True
                   Handler(Main, "lst_altyazilar_DoubleClick", Main.lst_altyazilar, EventArgs.Empty)
                   Dim first As String = "http://www.turkcealtyazi.org/subs/down1/123456/the-matrix-1999-720p-bluray-x264.srt"
                   Assert.True(WaitFor(Function() Main.WebBrowser1.Url IsNot Nothing AndAlso Main.WebBrowser1.Url.ToString = first AndAlso Main.WebBrowser1.DocumentText.Contains("Matrix")))
                   Main.lst_altyazilar.Items(0).Selected = False
                   Main.lst_altyazilar.Items(1).Selected = True
                   Handler(Main, "mnu_altyazi_Opening", Main.mnu_altyazi, New ComponentModel.CancelEventArgs())
                   Main.mnu_altyazi_indir.PerformClick()
                   Dim second As String = "http://www.turkcealtyazi.org/subs/down1/123457/the-matrix-1999-dvdrip-xvid.srt"
                   Assert.True(WaitFor(Function() Main.WebBrowser1.Url.ToString = second))
                   Assert.Equal({first, second}, Column("select subtitle_url from tblSubtitles order by subtitle_record_id", "subtitle_url"))
               End Sub)
    End Sub

    <Fact>
    Public Sub The_update_check_compares_the_servers_number_and_reports_a_failure()
        Ui.Run(Sub()
                   Main.Show()
                   Dim saved As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
                   Try
                       Answer()
                       Main.mnu_guncelleme_kontrol.PerformClick()
                       Assert.Equal("Kullandığınız sürüm zaten güncel, herhangi bir güncelleme gerekmiyor", Messages.Last())
                       Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & StartWebServer("2"))
                       Answer(DialogResult.No)
                       Main.mnu_guncelleme_kontrol.PerformClick()
                       Assert.StartsWith("Şu anda kullandığınız sürümden daha yeni bir sürüm", Messages.Last())
                       Main.Dispose()
                       Sql("update tblConfig set config_auto_update=1")
                       Answer(DialogResult.No)
                       Main.Show()
                       Assert.StartsWith("Şu anda kullandığınız sürümden daha yeni bir sürüm", Messages.Last())
                       Dim closed As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
                       closed.Start()
                       Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & CType(closed.LocalEndpoint, Net.IPEndPoint).Port)
                       closed.Stop()
                       Main.Dispose()
                       Main.Show()
                       Assert.Equal(3, Messages.Count)
                       Answer()
                       Main.mnu_guncelleme_kontrol.PerformClick()
                       Assert.Equal("Güncelleme denetimi yapılamadı, Lütfen daha sonra tekrar deneyin.", Messages.Last())
                   Finally
                       Net.WebRequest.DefaultWebProxy = saved
                   End Try
               End Sub)
    End Sub
End Class
