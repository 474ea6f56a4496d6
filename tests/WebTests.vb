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
End Class
