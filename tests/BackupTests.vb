Imports ICSharpCode.SharpZipLib.Zip

''' <summary>Backup and restore, arranging files by genre, and the cover image.</summary>
Public Class BackupTests

    <Fact>
    Public Sub Backup_zips_the_archive_and_posters_and_a_restore_brings_a_deleted_film_back()
        Ui.Run(Sub()
                   AddFilm("0133093", "The Matrix", "Matrix")
                   AddFilm("0110912", "Pulp Fiction", "Ucuz Roman")
                   AddFilm("0113277", "Heat", "Büyük Hesaplaşma")
                   Using b As New Bitmap(20, 30)
                       b.Save(Path.Combine(Program, "Images", "0133093.jpg"), Imaging.ImageFormat.Jpeg)
                       b.Save(Path.Combine(Program, "Images", "0110912.jpg"), Imaging.ImageFormat.Jpeg)
                   End Using
                   Main.Show()
                   Dim backup As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".rbf")
                   Answer(DialogResult.Cancel)
                   Main.mnu_veri_yedekle.PerformClick()
                   Assert.False(IO.File.Exists(backup))
                   Assert.Empty(Directory.GetFiles(Path.GetTempPath(), "zendetra_*.rbf"))
                   AnswerFile(Main.SaveFileDialog1, backup)
                   Answer()
                   Main.mnu_veri_yedekle.PerformClick()
                   Assert.Equal("Veritabanı başarıyla yedeklendi", Messages.Last())
                   Using zip As New ZipFile(backup)
                       Assert.Equal({"0110912.jpg", "0133093.jpg", "moviedata.mdb"}, zip.Cast(Of ZipEntry).Select(Function(z) z.Name).OrderBy(Function(n) n).ToArray())
                   End Using

                   Main.lst_movie.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = "Pulp Fiction").Selected = True
                   Answer(DialogResult.Yes)
                   Main.btn_sil.PerformClick()
                   Assert.Equal(2, Main.lst_movie.Items.Count)
                   Answer(DialogResult.Yes)
                   AnswerFile(Main.OpenFileDialog2, backup)
                   Answer()
                   Main.mnu_yedekten_yukle.PerformClick()
                   Assert.Equal("Veritabanı başarıyla yüklendi", Messages.Last())
                   Dim pulp As ListViewItem = Main.lst_movie.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(2).Text = "Pulp Fiction")
                   Assert.Equal("0110912.jpg", pulp.ImageKey)
                   Assert.True(IO.File.Exists(Path.Combine(Program, "Images", "0110912.jpg")))
                   Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(f) TypeOf f Is Zendetra.frm_excel_transfer))
               End Sub)
    End Sub

    <Fact>
    Public Sub Arrange_folders_moves_each_film_into_its_genre_folder_and_the_archive_follows()
        Ui.Run(Sub()
                   Dim heat As String = Video("Heat.avi")
                   Dim matrix As String = Video("The Matrix.avi")
                   Dim pulp As String = Video("Pulp Fiction's.avi")
                   AddFilm("0113277", "Heat", "Büyük Hesaplaşma", "Crime | Drama |", file:=heat)
                   AddFilm("0133093", "The Matrix", "Matrix", "Action | Sci-Fi |", file:=matrix)
                   AddFilm("0110912", "Pulp Fiction", "Ucuz Roman", "Crime |", file:=Zendetra.StringModul.StringTemizle(pulp))
                   Dim target As String = Path.GetDirectoryName(Video("x.avi"))
                   Main.Show()
                   Answer(DialogResult.Yes)
                   AnswerFolder(Main.FolderBrowserDialog1, target)
                   Answer()
                   Main.btn_klasor_duzenle.PerformClick()
                   Assert.Equal("Taşıma işlemi başarıyla tamamlandı", Messages.Last())
                   Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(f) TypeOf f Is Zendetra.frm_tasima_goster))
                   For Each moved In {Path.Combine(target, "Crime", "Drama", "Heat.avi"), Path.Combine(target, "Action", "Sci-Fi", "The Matrix.avi"), Path.Combine(target, "Crime", "Pulp Fiction's.avi")}
                       Assert.True(IO.File.Exists(moved), moved)
                   Next
                   Assert.False(IO.File.Exists(heat))
                   Main.lst_movie.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(2).Text = "Pulp Fiction").Selected = True
                   Assert.Equal(Path.Combine(target, "Crime", "Pulp Fiction's.avi"), Main.lst_movie_files.Items(0).Text)
                   Main.btn_yurut.PerformClick()
                   Main.mnu_dosya_konumu.PerformClick()
                   Assert.Equal({"explorer.exe " & Path.Combine(target, "Crime"), "xdg-open " & Path.Combine(target, "Crime", "Pulp Fiction's.avi")}, Opened(2))
               End Sub)
    End Sub

    <Fact>
    Public Sub The_cover_image_is_saved_as_the_films_poster_and_needs_an_id()
        Ui.Run(Sub()
                   AddFilm("0133093", "The Matrix", "Matrix")
                   AddFilm("0", "Heat", "Büyük Hesaplaşma")
                   Dim picture As String = Path.Combine(Path.GetDirectoryName(Video("x.avi")), "kapak.png")
                   Using b As New Bitmap(40, 60)
                       b.SetPixel(1, 1, Color.Red)
                       b.Save(picture, Imaging.ImageFormat.Png)
                   End Using
                   Main.Show()
                   Answer()
                   Main.mnu_kapak_resmi.PerformClick()
                   Assert.Equal("Kapak resmini değiştirmeden önce, Lütfen IMDB ID'sini giriniz", Messages.Last())
                   Main.lst_movie.Items(1).Selected = True
                   Handler(Main, "pic_movie_Click", Main.pic_movie, EventArgs.Empty)
                   Dim window = Zendetra.My.MyProject.Forms.frm_get_images
                   AnswerFile(window.OpenFileDialog1, picture)
                   window.btn_resim_sec.PerformClick()
                   window.btn_kaydet.PerformClick()
                   Assert.True(window.IsDisposed)
                   Assert.Equal(New Size(40, 60), Main.pic_movie.Image.Size)
                   Assert.Equal("0133093.jpg", Main.lst_movie.SelectedItems(0).ImageKey)
                   Main.Dispose()
                   Main.Show()
                   Main.lst_movie.Items(1).Selected = True
                   Assert.Equal("0133093.jpg", Main.lst_movie.Items(1).ImageKey)
                   Using poster As Image = Image.FromFile(Path.Combine(Program, "Images", "0133093.jpg"))
                       Assert.Equal(New Size(40, 60), poster.Size)
                   End Using
               End Sub)
    End Sub
End Class
