''' <summary>Excel export of the current search and import back into the archive.</summary>
Public Class ExcelTests

    Private Shared Function Rows() As String()
        Dim columns() As String = {"movie_imdb_id", "movie_original_name", "movie_turkish_name", "movie_category", "movie_type", "movie_director", "movie_script_writer", "movie_language", "movie_country", "movie_date", "movie_year", "movie_imdb_rate", "movie_imdb_rate_count", "movie_time", "movie_cast", "movie_file", "movie_image", "movie_english_topic", "movie_turkish_topic", "movie_record_date"}
        Return Column("select " & String.Join("||'|'||", columns) & " as row from tblMovies order by movie_id", "row")
    End Function

    <Fact>
    Public Sub Export_of_a_search_then_import_brings_the_films_back_column_for_column()
        Ui.Run(Sub()
                   AddFilm("0133093", "The Matrix", "Matrix", "Action | Sci-Fi |", "Lana Wachowski", "/films/matrix.avi", "Keanu Reeves;Neo,")
                   AddFilm("0234215", "The Matrix Reloaded", "Matrix Reloaded", "Action |", "Lilly Wachowski", "/films/reloaded.avi")
                   AddFilm("0113277", "Heat", "Büyük Hesaplaşma", "Crime |", "Michael Mann", "/films/heat.avi")
                   Main.Show()
                   Main.txt_search.Text = "Matrix"
                   Handler(Main, "txt_search_KeyPress", Main.txt_search, New KeyPressEventArgs(Chr(13)))
                   Dim before() As String = Rows()
                   Dim book As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
                   AnswerFile(Main.SaveFileDialog1, book)
                   Answer()
                   Main.mnu_excele_aktar.PerformClick()
                   Assert.Equal("Excel'e Aktarma İşlemi Tamamlandı!", Messages.Last())
                   Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(f) TypeOf f Is Zendetra.frm_excel_transfer))
                   Dim sheet = MiniExcelLibs.MiniExcel.Query(book).Cast(Of IDictionary(Of String, Object)).ToList()
                   Assert.Equal(3, sheet.Count)
                   Assert.Equal(Main.ListView1.Columns(1).Text, sheet(0)("B"))
                   Assert.Equal({"Matrix", "Matrix Reloaded"}, sheet.Skip(1).Select(Function(s) s("C").ToString).ToArray())

                   Answer(DialogResult.Yes)
                   Answer()
                   Main.btn_veritabanini_bosalt.PerformClick()
                   Answer(DialogResult.Yes)
                   AnswerFile(Main.OpenFileDialog2, book)
                   Main.mnu_excelden_veri_aktar.PerformClick()
                   Assert.Equal(0, Main.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                   Handler(Main, "mnu_kategori_DropDownItemClicked", Main.mnu_kategori, New ToolStripItemClickedEventArgs(Main.mnu_kategori.DropDownItems(0)))
                   Assert.Equal("2 adet kayıt listelendi", Main.lbl_comment.Text)
                   Assert.Equal(before.Take(2).ToArray(), Rows())
               End Sub)
    End Sub

    <Fact>
    Public Sub Export_in_the_vitrin_view_asks_for_the_detail_view_and_writes_nothing()
        Ui.Run(Sub()
                   AddFilm("0113277", "Heat", "Büyük Hesaplaşma")
                   Main.Show()
                   Main.mnu_vitrin.PerformClick()
                   Answer()
                   Main.mnu_excele_aktar.PerformClick()
                   Assert.Equal({"Excel'e aktarım için lütfen görünüm'ü Vitrin'den Detaylı Listeye çeviriniz!"}, Messages)
                   Assert.Empty(Main.ListView1.Items)
                   Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(f) TypeOf f Is Zendetra.frm_excel_transfer))
               End Sub)
    End Sub

    <Fact>
    Public Sub Import_of_a_file_that_is_not_a_workbook_shows_the_error_and_adds_nothing()
        Ui.Run(Sub()
                   Main.Show()
                   Dim notBook As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
                   IO.File.WriteAllText(notBook, "film;listesi")
                   Answer(DialogResult.Yes)
                   AnswerFile(Main.OpenFileDialog2, notBook)
                   Answer()
                   Main.mnu_excelden_veri_aktar.PerformClick()
                   Assert.StartsWith("Excel'den transfer sırasında bir hata oluştu", Messages.Last())
                   Assert.Empty(Rows())
               End Sub)
    End Sub
End Class
