''' <summary>The archive's own jobs on Form1: start, views, search, filters, sort, edit, delete.</summary>
Public Class ArchiveTests

    Private Shared Sub ThreeFilms()
        AddFilm("0133093", "The Matrix", "Matrix", "Action | Sci-Fi |", "Lana Wachowski", "/films/matrix.avi", "Keanu Reeves;Neo, The One,Carrie-Anne Moss;Trinity,")
        AddFilm("0110912", "Pulp Fiction", "Ucuz Roman", "Crime | Drama |", "Quentin Tarantino", "/films/pulp.avi", "John Travolta;Vincent Vega,")
        AddFilm("0080684", "Star Wars: Episode V", "Imparator´un Donusu", "Action | Adventure |", "Irvin Kershner", "/films/sw.avi", "Mark Hamill;Luke Skywalker,")
    End Sub

    Private Shared Function Names() As String()
        Return Main.lst_movie.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray()
    End Function

    <Fact>
    Public Sub Start_lists_the_films_and_shows_the_first()
        Ui.Run(Sub()
                   ThreeFilms()
                   Main.Show()
                   Assert.Equal("Zendetra 1.0.0.1", Main.Text)
                   Assert.Equal(View.Details, Main.lst_movie.View)
                   Assert.Equal({"Film", "Dizi", "Belgesel"}, Main.cmb_type.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray())
                   Assert.Equal("3 adet kayıt listelendi", Main.lbl_comment.Text)
                   Assert.Equal({"Tümü", "Action | Adventure |", "Action | Sci-Fi |", "Crime | Drama |"}, Main.mnu_kategori.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
                   Assert.Equal({"Star Wars: Episode V", "The Matrix", "Pulp Fiction"}, Names())
                   Assert.True(Main.lst_movie.Items(0).Selected)
                   Main.lst_movie.Items(1).Selected = True
                   Assert.Equal("The Matrix", Main.txt_orijinal_isim.Text)
                   Assert.Equal("Film", Main.cmb_type.Text)
                   Assert.Equal({"Keanu Reeves", "Carrie-Anne Moss"}, Main.lst_cast.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                   Assert.Equal("Neo", Main.lst_cast.Items(0).SubItems(1).Text)
                   Assert.Equal("/films/matrix.avi", Main.lst_movie_files.Items(0).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub The_view_switches_and_is_kept_after_a_restart()
        Ui.Run(Sub()
                   ThreeFilms()
                   Main.Show()
                   Main.mnu_vitrin.PerformClick()
                   Assert.Equal(View.LargeIcon, Main.lst_movie.View)
                   Assert.Equal("The Matrix" & vbCrLf & "Matrix", Main.lst_movie.Items(1).Text)
                   Main.Dispose()
                   Main.Show()
                   Assert.Equal(View.LargeIcon, Main.lst_movie.View)
                   Main.btn_gorunum.PerformClick()
                   Assert.Equal(View.Details, Main.lst_movie.View)
                   Main.mnu_detayli_liste.PerformClick()
                   Main.Dispose()
                   Main.Show()
                   Assert.Equal(View.Details, Main.lst_movie.View)
               End Sub)
    End Sub

    <Fact>
    Public Sub Search_with_enter_matches_names_people_type_and_a_numeric_id_in_the_turkish_alphabet()
        Ui.Run(Sub()
                   ThreeFilms()
                   AddFilm("0", "Cicek Abbas", "Çiçek Abbas")
                   AddFilm("0", "Amelie", "amélie")
                   Main.Show()
                   Assert.Equal({"Amelie", "Cicek Abbas", "Star Wars: Episode V", "The Matrix", "Pulp Fiction"}, Names())
                   Dim search = Sub(text As String)
                                    Main.txt_search.Text = text
                                    Handler(Main, "txt_search_KeyPress", Main.txt_search, New KeyPressEventArgs(Chr(13)))
                                End Sub
                   search("roman")
                   Assert.Equal({"Pulp Fiction"}, Names())
                   search("Kershner")
                   Assert.Equal({"Star Wars: Episode V"}, Names())
                   search("Travolta")
                   Assert.Equal({"Pulp Fiction"}, Names())
                   search("Sci-Fi")
                   Assert.Equal({"The Matrix"}, Names())
                   search("0110912")
                   Assert.Equal({"Pulp Fiction"}, Names())
                   search("Imparator'un")
                   Assert.Equal({"Star Wars: Episode V"}, Names())
                   search("çiçek")
                   Assert.Equal({"Cicek Abbas"}, Names())
                   search("AMÉLIE")
                   Assert.Equal({"Amelie"}, Names())
                   search("")
                   Assert.Equal(5, Names().Length)
                   Assert.Equal("5 adet kayıt listelendi", Main.lbl_comment.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub The_filter_menu_and_a_cast_row_narrow_the_list()
        Ui.Run(Sub()
                   ThreeFilms()
                   Main.Show()
                   Dim pick = Sub(text As String) Handler(Main, "mnu_kategori_DropDownItemClicked", Main.mnu_kategori, New ToolStripItemClickedEventArgs(Main.mnu_kategori.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = text)))
                   Main.txt_search.Text = "0133093"
                   Handler(Main, "txt_search_KeyPress", Main.txt_search, New KeyPressEventArgs(Chr(13)))
                   pick("Crime | Drama |")
                   Assert.Equal({"Pulp Fiction"}, Names())
                   pick("Tümü")
                   Assert.Equal(3, Names().Length)
                   Main.lst_movie.Items(1).Selected = True
                   Main.lst_cast.Items(1).Selected = True
                   Handler(Main, "lst_cast_Click", Main.lst_cast, EventArgs.Empty)
                   Assert.Equal({"The Matrix"}, Names())
                   Assert.Equal("Trinity", Main.txt_search.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub A_column_click_sorts_up_then_down_and_marks_the_header_and_later_listings_keep_their_cells()
        Ui.Run(Sub()
                   ThreeFilms()
                   Sql("update tblMovies set movie_time=length(movie_turkish_name)")
                   Main.Show()
                   Dim header As String = Main.lst_movie.Columns(2).Text
                   Handler(Main, "lst_movie_ColumnClick", Main.lst_movie, New ColumnClickEventArgs(2))
                   Assert.Equal({"Pulp Fiction", "Star Wars: Episode V", "The Matrix"}, Names())
                   Assert.Equal("> " & header, Main.lst_movie.Columns(2).Text)
                   Handler(Main, "lst_movie_ColumnClick", Main.lst_movie, New ColumnClickEventArgs(2))
                   Assert.Equal({"The Matrix", "Star Wars: Episode V", "Pulp Fiction"}, Names())
                   Assert.Equal("< " & header, Main.lst_movie.Columns(2).Text)
                   Handler(Main, "lst_movie_ColumnClick", Main.lst_movie, New ColumnClickEventArgs(7))
                   Assert.Equal(header, Main.lst_movie.Columns(2).Text)
                   Handler(Main, "lst_movie_ColumnClick", Main.lst_movie, New ColumnClickEventArgs(8))
                   Assert.Equal({"6 dak", "10 dak", "19 dak"}, Main.lst_movie.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(8).Text))
                   Handler(Main, "txt_search_KeyPress", Main.txt_search, New KeyPressEventArgs(Chr(13)))
                   Assert.Equal({"Star Wars: Episode V|0080684|19 dak", "The Matrix|0133093|6 dak", "Pulp Fiction|0110912|10 dak"}, Main.lst_movie.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text & "|" & i.SubItems(13).Text & "|" & i.SubItems(8).Text))
                   Handler(Main, "lst_movie_ColumnClick", Main.lst_movie, New ColumnClickEventArgs(8))
                   Assert.Equal({"19 dak", "10 dak", "6 dak"}, Main.lst_movie.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(8).Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub Random_pick_selects_and_watched_is_kept_after_a_restart()
        Ui.Run(Sub()
                   ThreeFilms()
                   Main.Show()
                   Main.lst_movie.Items(0).Selected = False
                   Main.btn_rastgele_sec.PerformClick()
                   Assert.Equal(1, Main.lst_movie.SelectedItems.Count)
                   Main.lst_movie.Items(1).Selected = True
                   Main.lst_movie.Items(1).Checked = True
                   Main.lst_movie.Items(2).Selected = True
                   Main.chk_izlendi.Checked = True
                   Handler(Main, "chk_izlendi_Click", Main.chk_izlendi, EventArgs.Empty)
                   Main.Dispose()
                   Main.Show()
                   Assert.Equal({False, True, True}, Main.lst_movie.Items.Cast(Of ListViewItem).Select(Function(i) i.Checked).ToArray())
                   Main.lst_movie.Items(1).Selected = True
                   Assert.True(Main.chk_izlendi.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub Edit_and_save_update_the_row_and_the_cast_and_a_bad_date_saves_nothing()
        Ui.Run(Sub()
                   ThreeFilms()
                   Main.Show()
                   Main.lst_movie.Items(1).Selected = True
                   Main.mnu_duzenle_2.PerformClick()
                   Assert.False(Main.txt_turkce_isim.ReadOnly)
                   Assert.True(Main.lst_cast.LabelEdit)
                   Main.txt_turkce_isim.Text = "Matris"
                   Main.txt_yonetmen.Text = "The Wachowskis"
                   Main.cmb_type.SelectedIndex = 2
                   Main.lst_cast.Items(0).Text = "Keanu C. Reeves"
                   Dim role As Rectangle = Main.lst_cast.Items(0).SubItems(1).Bounds
                   Handler(Main, "lst_cast_MouseDoubleClick", Main.lst_cast, New MouseEventArgs(MouseButtons.Left, 2, role.X + 2, role.Y + 2, 0))
                   Main.TextBox1.Text = "Thomas Anderson"
                   Handler(Main, "TextBox1_KeyPress", Main.TextBox1, New KeyPressEventArgs(ChrW(Keys.Return)))
                   Assert.Equal("Thomas Anderson", Main.lst_cast.Items(0).SubItems(1).Text)
                   Main.txt_vizyon_tarihi.Text = "31.03.1999"
                   Main.txt_yil.Text = "99"
                   Answer()
                   Main.btn_kaydet.PerformClick()
                   Answer()
                   Main.mnu_kaydet.PerformClick()
                   Assert.Equal({"Lütfen geçerli bir vizyon tarihi ve yılı giriniz!", "Lütfen geçerli bir vizyon tarihi ve yılı giriniz!"}, Messages)
                   Main.txt_yil.Text = "1999"
                   Main.btn_kaydet.PerformClick()
                   Assert.Equal("Matris", Main.lst_movie.SelectedItems(0).SubItems(3).Text)
                   Assert.Equal("Belgesel", Main.lst_movie.SelectedItems(0).SubItems(1).Text)
                   Assert.True(Main.txt_turkce_isim.ReadOnly)
                   Main.Dispose()
                   Main.Show()
                   Main.lst_movie.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = "The Matrix").Selected = True
                   Assert.Equal("Matris", Main.txt_turkce_isim.Text)
                   Assert.Equal("The Wachowskis", Main.txt_yonetmen.Text)
                   Assert.Equal("1999", Main.txt_yil.Text)
                   Assert.Equal("Keanu C. Reeves", Main.lst_cast.Items(0).Text)
                   Assert.Equal("Thomas Anderson", Main.lst_cast.Items(0).SubItems(1).Text)
                   Assert.Equal("Belgesel", Main.cmb_type.Text)
                   Main.btn_duzenle.PerformClick()
                   Main.btn_icerik_temizle.PerformClick()
                   Assert.Equal("", Main.txt_turkce_isim.Text)
                   Assert.Empty(Main.lst_cast.Items)
                   Assert.Equal("/films/matrix.avi", Main.lst_movie_files.Items(0).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Delete_asks_first_and_emptying_removes_films_subtitles_and_posters()
        Ui.Run(Sub()
                   ThreeFilms()
                   File.WriteAllText(Path.Combine(Program, "Images", "0133093.jpg"), "x")
                   Main.Show()
                   Main.txt_search.Text = "Matrix"
                   Handler(Main, "txt_search_KeyPress", Main.txt_search, New KeyPressEventArgs(Chr(13)))
                   Assert.False(Main.btn_sil.Enabled Or Main.btn_duzenle.Enabled Or Main.mnu_sil_2.Enabled)
                   Main.txt_search.Text = ""
                   Handler(Main, "txt_search_KeyPress", Main.txt_search, New KeyPressEventArgs(Chr(13)))
                   Main.lst_movie.Items(0).Selected = True
                   Assert.True(Main.btn_sil.Enabled And Main.btn_duzenle.Enabled And Main.mnu_sil_2.Enabled)
                   Main.lst_movie.Items(0).Selected = False
                   Assert.False(Main.btn_sil.Enabled Or Main.btn_duzenle.Enabled Or Main.mnu_sil_2.Enabled)
                   Main.lst_movie.Items(0).Selected = True
                   Answer(DialogResult.No)
                   Main.mnu_sil_2.PerformClick()
                   Assert.Equal(3, Names().Length)
                   Answer(DialogResult.Yes)
                   Main.btn_sil.PerformClick()
                   Assert.Equal({"The Matrix", "Pulp Fiction"}, Names())
                   Main.Dispose()
                   Main.Show()
                   Assert.Equal(2, Names().Length)
                   Answer(DialogResult.Yes)
                   Answer()
                   Main.btn_veritabanini_bosalt.PerformClick()
                   Assert.Empty(Names())
                   Assert.False(Main.btn_sil.Enabled Or Main.btn_duzenle.Enabled Or Main.mnu_sil_2.Enabled)
                   Assert.Equal("0 adet kayıt listelendi", Main.lbl_comment.Text)
                   Assert.Empty(Directory.GetFiles(Path.Combine(Program, "Images")))
               End Sub)
    End Sub

    <Fact>
    Public Sub The_detail_panel_hides_and_comes_back()
        Ui.Run(Sub()
                   ThreeFilms()
                   Main.Show()
                   Main.btn_panel2_hide.PerformClick()
                   Assert.True(Main.btn_panel2_visible.Visible)
                   Assert.False(Main.btn_panel2_hide.Visible)
                   Main.btn_panel2_visible.PerformClick()
                   Assert.Equal(280, Main.SplitContainer1.SplitterDistance)
                   Assert.True(Main.btn_panel2_hide.Visible)
               End Sub)
    End Sub
End Class
