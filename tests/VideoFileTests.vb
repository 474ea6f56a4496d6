''' <summary>Adding films from video files: by hand, from a file, from a folder.</summary>
Public Class VideoFileTests

    <Fact>
    Public Sub Elle_tanimla_reads_the_file_and_saves_a_new_selected_row()
        Ui.Run(Sub()
                   AddFilm("0110912", "Pulp Fiction", "Ucuz Roman")
                   Main.Show()
                   ' 75 s: the 15 seconds past the minute don't round up.
                   Dim file As String = Video("Yüzüklerin.Efendisi'nin.Dönüşü.mp4", source:="short.mp4")
                   AnswerFile(Main.OpenFileDialog1, file)
                   Main.btn_elle_tanimla.PerformClick()
                   Dim info As String = Main.txt_movie_info.Text
                   Assert.Contains("Dosya Boyutu : 1,96 KB", info)
                   Assert.Contains("Türü : MPEG-4 Visual", info)
                   Assert.Contains("Çözünürlük : 32x24", info)
                   Assert.Contains("FPS : 1.000", info)
                   Assert.Contains("Süre : 1 min 15 s", info)
                   Assert.Equal(Zendetra.GetMd5.getMD5Hash(file), Main.txt_md5.Text)
                   Assert.Equal(file, Main.lst_movie_files.Items(0).Text)
                   Assert.Equal("Yuzuklerin Efendisi'nin Donusu", Main.txt_orijinal_isim.Text)
                   Assert.Equal("Yuzuklerin Efendisi'nin Donusu", Main.txt_turkce_isim.Text)
                   Assert.Equal("1 dak", Main.txt_sure.Text)
                   Main.txt_imdb_id.Text = "0167260"
                   Main.txt_vizyon_tarihi.Text = "17.12.2003"
                   Main.txt_yil.Text = "2003"
                   Main.btn_kaydet.PerformClick()
                   Assert.Equal("2 adet kayıt listelendi", Main.lbl_comment.Text)
                   Dim added As ListViewItem = Main.lst_movie.SelectedItems(0)
                   Assert.Equal("Yuzuklerin Efendisi´nin Donusu", added.SubItems(2).Text)
                   Assert.Equal("1 dak", added.SubItems(8).Text)
                   Assert.Equal("0167260", added.SubItems(13).Text)
                   Assert.Equal(file, Main.lst_movie_files.Items(0).Text)
                   ' A file over 2 GB, and a duration typed as words: saved as 0.
                   Dim big As String = Video("Zaman.Tuneli.avi")
                   Using s As New FileStream(big, FileMode.Open)
                       s.SetLength(3L << 30)
                   End Using
                   AnswerFile(Main.OpenFileDialog1, big)
                   Main.btn_elle_tanimla.PerformClick()
                   Assert.Contains("Dosya Boyutu : 3,00 GB", Main.txt_movie_info.Text)
                   Main.txt_sure.Text = "yaklaşık iki saat"
                   Main.txt_imdb_id.Text = "0113277"
                   Main.txt_vizyon_tarihi.Text = "15.12.1995"
                   Main.txt_yil.Text = "1995"
                   Main.btn_kaydet.PerformClick()
                   Assert.Equal("3 adet kayıt listelendi", Main.lbl_comment.Text)
                   Assert.Equal("Zaman Tuneli|0 dak", Main.lst_movie.SelectedItems(0).SubItems(2).Text & "|" & Main.lst_movie.SelectedItems(0).SubItems(8).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Dosyadan_ekle_after_a_cancelled_elle_tanimla_reads_the_file_and_opens_the_search_window()
        Ui.Run(Sub()
                   Main.Show()
                   Answer(DialogResult.Cancel)
                   Main.btn_elle_tanimla.PerformClick()
                   Dim file As String = Video("The.Matrix.avi")
                   AnswerFile(Main.OpenFileDialog1, file)
                   Main.mnu_dosyadan_ekle.PerformClick()
                   Assert.Contains("Türü : MPEG-4 Visual", Main.txt_movie_info.Text)
                   Assert.Equal(Zendetra.GetMd5.getMD5Hash(file), Main.txt_md5.Text)
                   Assert.Equal(file, Main.lst_movie_files.Items(0).Text)
                   Dim browsing = Zendetra.My.MyProject.Forms.frm_browsing
                   Assert.True(browsing.Visible)
                   Assert.Equal("The Matrix", browsing.txt_movie_name.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Klasorden_ekle_lists_video_files_below_a_folder_and_imports_the_checked_ones_once()
        Ui.Run(Sub()
                   Dim folder As String = Path.GetDirectoryName(Video("Heat.avi"))
                   ' Heat.avi grows past 2 GB.
                   Using s As New FileStream(Path.Combine(folder, "Heat.avi"), FileMode.Open)
                       s.SetLength(3L << 30)
                   End Using
                   Video("ALIEN.MP4", Path.Combine(folder, "alt"), "short.mp4")
                   IO.File.WriteAllText(Path.Combine(folder, "notlar.txt"), "")
                   Main.Show()
                   Dim scan = Function(opener As ToolStripItem) As Zendetra.frm_toplu_aktar
                                  opener.PerformClick()
                                  Dim f = Zendetra.My.MyProject.Forms.frm_toplu_aktar
                                  AnswerFolder(f.fBrowser, folder)
                                  f.Button1.PerformClick()
                                  Return f
                              End Function
                   Dim importAll = Sub(f As Zendetra.frm_toplu_aktar)
                                       f.btn_tumunu_sec.PerformClick()
                                       f.chk_arsivdekileri_atla.Checked = True
                                       Answer()
                                       f.btn_secilekleri_aktar.PerformClick()
                                   End Sub
                   Dim toplu = scan(Main.btn_klasor_ekle)
                   Assert.Equal("2 adet dosya bulundu", toplu.lbl_comment.Text)
                   Assert.Equal({Path.Combine(folder, "Heat.avi"), Path.Combine(folder, "alt", "ALIEN.MP4")}, toplu.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                   Answer()
                   toplu.btn_secilekleri_aktar.PerformClick()
                   Assert.Equal("Hiçbir dosya aktarım için seçilmedi!", Messages.Last())
                   toplu.btn_tumunu_sec.PerformClick()
                   Assert.Equal(2, toplu.ListView1.CheckedItems.Count)
                   toplu.btn_secimi_kaldir.PerformClick()
                   Assert.Equal(0, toplu.ListView1.CheckedItems.Count)
                   importAll(toplu)
                   Assert.StartsWith("2 adet kayıt aktarıldı", Messages.Last())
                   Assert.Equal("2 adet kayıt listelendi", Main.lbl_comment.Text)
                   Assert.Equal({"ALIEN", "Heat"}, Main.lst_movie.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray())
                   Main.lst_movie.Items(1).Selected = True
                   Assert.Equal("1 dak", Main.txt_sure.Text)
                   Assert.Contains("Türü : MPEG-4 Visual", Main.txt_movie_info.Text)
                   Assert.Contains("Dosya Boyutu : 3,00 GB", Main.txt_movie_info.Text)
                   Assert.Equal(Path.Combine(folder, "Heat.avi"), Main.lst_movie_files.Items(0).Text)
                   Main.lst_movie.Items(0).Selected = True
                   Assert.Equal("1 dak", Main.txt_sure.Text)

                   importAll(scan(Main.mnu_klasorden_ekle))
                   Assert.StartsWith("0 adet kayıt aktarıldı", Messages.Last())
                   Assert.Equal("2 adet kayıt listelendi", Main.lbl_comment.Text)
               End Sub)
    End Sub
End Class
