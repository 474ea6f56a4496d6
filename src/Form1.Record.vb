' Saves, lists, sorts, deletes and plays film records kept in the tblMovies table, using the
' form's text boxes and the lst_movie list. FilmKaydet writes the form fields to the database and
' lst_movie_SelectedIndexChanged reads a row back into the same fields, so the two must agree on
' column order and on how each value is encoded. The shared commands Cmd and Cmd2, the view mode
' Gorunum and SonEklenenID carry state between these handlers. Selecting a row puts its id into
' txt_movie_record_id, and that value later decides between update and insert and which row
' FilmSil deletes.
Imports System.Data.OleDb
Imports System.IO


Partial Public Class Form1
   Inherits System.Windows.Forms.Form


   ''' <summary>
   ''' Saves only when the IMDb id box holds a number. A non-empty txt_movie_record_id updates that
   ''' existing row, and an empty one inserts a new row. Both paths disable the save button and menu
   ''' afterwards.
   ''' </summary>
   Public Sub FilmKaydet()
      Dim Sure, i As Integer
      Dim Satir As OleDbDataReader
      Dim Cast As String = ""
      If IsNumeric(txt_imdb_id.Text) = True Then
         If txt_movie_record_id.Text <> "" Then
            ' SonEklenenID takes the updated record's id here. The insert branch instead sets it
            ' only around the VideoListesi call and then resets it to 0.
            SonEklenenID = txt_movie_record_id.Text
            ' Each cast row becomes "name;role,". Two rows give "A;X,B;Y,", which
            ' lst_movie_SelectedIndexChanged splits apart again on "," and ";".
            For i = 0 To lst_cast.Items.Count - 1
               Cast = Cast & lst_cast.Items.Item(i).Text & ";" & lst_cast.Items.Item(i).SubItems.Item(1).Text & ","
            Next
            ' Apostrophes in cast text become "´" before storing. On reading, "´" is turned back
            ' into "'" only for the file path, so cast text keeps the substituted character.
            Cast = Replace(Cast, "'", "´")
            ' The duration box holds text such as "95 dak". Removing "dak" and spaces leaves "95",
            ' which is assigned to the Integer Sure. Text that does not reduce to a number stores
            ' 0.
            If IsNumeric(Trim(Replace(txt_sure.Text, "dak", ""))) = True Then
               Sure = Trim(Replace(txt_sure.Text, "dak", ""))
               Sure = Trim(Replace(Sure, " ", ""))
            Else
               Sure = 0
            End If
            ' OleDb binds "?" placeholders by position, not by name. The ParametreEkle calls below
            ' must therefore follow this column list exactly. There are 23 placeholders, and the
            ' last one is the movie_id in the WHERE clause.
            Cmd2.CommandText = "UPDATE tblMovies SET movie_imdb_id=?,movie_original_name=?,movie_turkish_name=?,movie_category=?,movie_type=?,movie_director=?,movie_script_writer=?,movie_language=?,movie_country=?,movie_date=?,movie_year=?,movie_imdb_rate=?,movie_imdb_rate_count=?,movie_time=?,movie_cast=?,movie_file=?,movie_image=?,movie_english_topic=?,movie_turkish_topic=?,movie_file_details=?,movie_edit_date=?,movie_note=? where movie_id=?"
            Cmd2.Parameters.Clear()
            ParametreEkle(Cmd2, StringTemizle(txt_imdb_id.Text))
            ParametreEkle(Cmd2, StringTemizle(txt_orijinal_isim.Text))
            ParametreEkle(Cmd2, StringTemizle(txt_turkce_isim.Text))
            ' movie_category receives the combo index plus one, and movie_type receives the text
            ' of txt_kategori. Loading reverses both, so combo index 2 is stored as 3 and read
            ' back as 2.
            ParametreEkle(Cmd2, cmb_type.SelectedIndex + 1)
            ParametreEkle(Cmd2, StringTemizle(txt_kategori.Text))
            ParametreEkle(Cmd2, StringTemizle(txt_yonetmen.Text))
            ParametreEkle(Cmd2, StringTemizle(txt_senaryo.Text))
            ParametreEkle(Cmd2, StringTemizle(txt_orijinal_dili.Text))
            ParametreEkle(Cmd2, StringTemizle(txt_ulke.Text))
            ParametreEkle(Cmd2, StringTemizle(txt_vizyon_tarihi.Text))
            ParametreEkle(Cmd2, StringTemizle(txt_yil.Text))
            ' The rating is stored with a comma decimal, so "7.8" becomes "7,8". The vote count
            ' loses its grouping commas, so "12,345" becomes "12345".
            ParametreEkle(Cmd2, Replace(StringTemizle(txt_imdb_puan.Text), ".", ","))
            ParametreEkle(Cmd2, Replace(StringTemizle(txt_imdb_oylama.Text), ",", ""))
            ParametreEkle(Cmd2, Sure.ToString)
            ParametreEkle(Cmd2, Cast)
            ' Only item 0 of lst_movie_files is read, so the list must hold at least one row. Its
            ' text is stored as the film's file path.
            ParametreEkle(Cmd2, StringTemizle(lst_movie_files.Items.Item(0).Text))
            ' In both branches the picture name comes from the IMDb id, so id 123 gives "123.jpg".
            ' This is the key later matched against img_movie keys when the row is redrawn.
            ParametreEkle(Cmd2, StringTemizle(txt_imdb_id.Text & ".jpg"))
            ParametreEkle(Cmd2, StringTemizle(txt_ingilizce_konu.Text))
            ParametreEkle(Cmd2, StringTemizle(txt_turkce_konu.Text))
            ParametreEkle(Cmd2, txt_movie_info.Text)
            ParametreEkle(Cmd2, Date.Today.ToString)
            ParametreEkle(Cmd2, StringTemizle(txt_notlar.Text))
            ParametreEkle(Cmd2, CInt(txt_movie_record_id.Text))
            Cmd2.ExecuteNonQuery()
            Cmd2.Parameters.Clear()
            ' The selected list row is redrawn from the database rather than from the form. The
            ' row therefore shows what was actually stored, including the category name that the
            ' subquery looks up in tblTypes.
            lst_movie.BeginUpdate()
            If lst_movie.SelectedItems.Count > 0 Then
               txt_movie_record_id.Text = lst_movie.SelectedItems.Item(0).Tag
               Cmd.CommandText = "select *,(select type_name from tblTypes where type_id=movie_category) as Kategori from tblMovies where movie_id=" & lst_movie.SelectedItems(0).Tag
               Satir = Cmd.ExecuteReader
               Satir.Read()
               Try
                  ' Detay is the details layout, with one sub-item per column. The other layout
                  ' shows the two names on separate lines as the item text, and only the names and
                  ' picture are refreshed.
                  If Gorunum = "Detay" Then
                     lst_movie.SelectedItems(0).SubItems(1).Text = Satir.Item("Kategori").ToString
                     lst_movie.SelectedItems(0).SubItems(2).Text = Satir.Item("movie_original_name").ToString
                     lst_movie.SelectedItems(0).SubItems(3).Text = Satir.Item("movie_turkish_name").ToString
                     lst_movie.SelectedItems(0).SubItems(4).Text = Satir.Item("movie_type").ToString
                     lst_movie.SelectedItems(0).SubItems(5).Text = Satir.Item("movie_director").ToString
                     lst_movie.SelectedItems(0).SubItems(6).Text = Satir.Item("movie_script_writer").ToString
                     lst_movie.SelectedItems(0).SubItems(7).Text = Satir.Item("movie_year").ToString
                     lst_movie.SelectedItems(0).SubItems(8).Text = Satir.Item("movie_time").ToString & " dak"
                     lst_movie.SelectedItems(0).SubItems(9).Text = Satir.Item("movie_imdb_rate").ToString
                     lst_movie.SelectedItems(0).SubItems(10).Text = FormatNumber(Satir.Item("movie_imdb_rate_count").ToString, 0)
                     lst_movie.SelectedItems(0).SubItems(11).Text = Satir.Item("movie_country").ToString
                     lst_movie.SelectedItems(0).SubItems(12).Text = Satir.Item("movie_language").ToString
                     lst_movie.SelectedItems(0).SubItems(13).Text = Satir.Item("movie_imdb_id").ToString
                     ' Image 0 is the default picture. An img_movie key equal to movie_image
                     ' replaces it; otherwise the default stays.
                     lst_movie.SelectedItems(0).ImageIndex = 0
                     For Each Resim As String In img_movie.Images.Keys()
                        If Resim = Satir.Item("movie_image").ToString Then
                           lst_movie.SelectedItems(0).ImageKey = Satir.Item("movie_image").ToString
                           Exit For
                        End If
                     Next
                  Else
                     lst_movie.SelectedItems(0).Text = Satir.Item("movie_original_name").ToString & vbCrLf & Satir.Item("movie_turkish_name").ToString
                     lst_movie.SelectedItems(0).SubItems(3).Text = Satir.Item("movie_turkish_name").ToString
                     lst_movie.SelectedItems(0).ImageIndex = 0
                     For Each Resim As String In img_movie.Images.Keys()
                        If Resim = Satir.Item("movie_image").ToString Then
                           lst_movie.SelectedItems(0).ImageKey = Satir.Item("movie_image").ToString
                           Exit For
                        End If
                     Next
                  End If
               Catch ex As Exception
               End Try
               Satir.Close()
            End If
            lst_movie.EndUpdate()
            ' After EndUpdate, the row is reselected, scrolled into view and focused, so the list
            ' stays on the edited film.
            If lst_movie.SelectedItems.Count > 0 Then
               lst_movie.SelectedItems(0).Selected = True
               lst_movie.SelectedItems(0).EnsureVisible()
               lst_movie.SelectedItems(0).Focused = True
            End If
         Else
            For i = 0 To lst_cast.Items.Count - 1
               Cast = Cast & lst_cast.Items.Item(i).Text & ";" & lst_cast.Items.Item(i).SubItems.Item(1).Text & ","
            Next
            ' Sure is an Integer, so the stripped duration must convert to a number. An empty or
            ' non-numeric field is first turned into "0 dak", which gives 0.
            If IsNumeric(Trim(Replace(txt_sure.Text, "dak", ""))) = False Then
               txt_sure.Text = "0 dak"
            End If
            Sure = Trim(Replace(txt_sure.Text, "dak", ""))
            Sure = Trim(Replace(Sure, " ", ""))
            ' There are 22 placeholders, matched by position as in the UPDATE. A new row gets
            ' movie_record_date and the text of txt_md5 in place of the edit date and the note.
            Cmd.CommandText = "INSERT INTO tblMovies(movie_imdb_id,movie_original_name,movie_turkish_name,movie_category,movie_type,movie_director,movie_script_writer,movie_language,movie_country,movie_date,movie_year,movie_imdb_rate,movie_imdb_rate_count,movie_time,movie_cast,movie_file,movie_image,movie_english_topic,movie_turkish_topic,movie_file_details,movie_record_date,movie_md5_hash) values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            Cmd.Parameters.Clear()
            ParametreEkle(Cmd, StringTemizle(txt_imdb_id.Text))
            ParametreEkle(Cmd, StringTemizle(txt_orijinal_isim.Text))
            ParametreEkle(Cmd, StringTemizle(txt_turkce_isim.Text))
            ParametreEkle(Cmd, cmb_type.SelectedIndex + 1)
            ParametreEkle(Cmd, StringTemizle(txt_kategori.Text))
            ParametreEkle(Cmd, StringTemizle(txt_yonetmen.Text))
            ParametreEkle(Cmd, StringTemizle(txt_senaryo.Text))
            ParametreEkle(Cmd, StringTemizle(txt_orijinal_dili.Text))
            ParametreEkle(Cmd, StringTemizle(txt_ulke.Text))
            ParametreEkle(Cmd, StringTemizle(txt_vizyon_tarihi.Text))
            ParametreEkle(Cmd, StringTemizle(txt_yil.Text))
            ParametreEkle(Cmd, Replace(StringTemizle(txt_imdb_puan.Text), ".", ","))
            ParametreEkle(Cmd, Replace(StringTemizle(txt_imdb_oylama.Text), ",", ""))
            ParametreEkle(Cmd, Sure)
            ParametreEkle(Cmd, StringTemizle(Cast))
            ParametreEkle(Cmd, StringTemizle(lst_movie_files.Items.Item(0).Text))
            ParametreEkle(Cmd, StringTemizle(txt_imdb_id.Text & ".jpg"))
            ParametreEkle(Cmd, StringTemizle(txt_ingilizce_konu.Text))
            ParametreEkle(Cmd, StringTemizle(txt_turkce_konu.Text))
            ParametreEkle(Cmd, txt_movie_info.Text)
            ParametreEkle(Cmd, Date.Today.ToString)
            ParametreEkle(Cmd, txt_md5.Text)
            Cmd.ExecuteNonQuery()
            Cmd.Parameters.Clear()
            'Çünkü Global Değişkene atamazsa sonraki kayıtlar artık Tanımlanmış ID'ye girdiği için birden fazla eklerken sıkıntı oluyor.
            Cmd.CommandText = "SELECT movie_id from tblMovies where int(movie_imdb_id)='" & Int(StringTemizle(txt_imdb_id.Text)) & "'"
            Dim Kayit As OleDbDataReader = Cmd.ExecuteReader
            Kayit.Read()
            SonEklenenID = Kayit.Item("movie_id")
            Kayit.Close()
            ' SonEklenenID holds the new id only while VideoListesi runs and returns to 0
            ' afterwards.
            VideoListesi()
            SonEklenenID = 0
         End If
         btn_kaydet.Enabled = False
         mnu_kaydet.Enabled = False
      Else
         MsgBox("Kaydetmek için öncelikle Film bilgilerini tamamlayınız!", MsgBoxStyle.Information, "Bilgiler Eksik")
      End If

   End Sub

   ''' <summary>
   ''' Nothing is turned into an empty string so that every placeholder carries a value. OleDb
   ''' ignores the name "?", and only the order of the calls matters.
   ''' </summary>
   Private Shared Sub ParametreEkle(ByVal Komut As OleDbCommand, ByVal Deger As Object)
      If Deger Is Nothing Then Deger = String.Empty
      Komut.Parameters.AddWithValue("?", Deger)
   End Sub

   Private Sub lst_movie_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lst_movie.ColumnClick
        ' The header text carries the sort marker: "> " means ascending and "< " means descending.
        Dim clickedCol As ColumnHeader = Me.lst_movie.Columns(e.Column)
        Dim newSortingOrder As SortOrder
        If m_SortingColumn Is Nothing Then
            newSortingOrder = SortOrder.Ascending
        Else
            ' Clicking the column that is currently ascending flips it to descending. Every other
            ' click gives ascending, including the first click and a click on a descending column,
            ' so a "Year" header goes "> Year", "< Year", "> Year".
            If clickedCol.Equals(m_SortingColumn) Then
                If m_SortingColumn.Text.StartsWith("> ") Then
                    newSortingOrder = SortOrder.Descending
                Else
                    newSortingOrder = SortOrder.Ascending
                End If
            Else
                newSortingOrder = SortOrder.Ascending
            End If
            ' The old header's two-character marker is removed before the clicked header gets its
            ' own. This relies on every previously sorted header having been prefixed.
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
        End If
        m_SortingColumn = clickedCol
        If newSortingOrder = SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If
        ' clsListviewSorter is built from the clicked column index and the chosen order.
        lst_movie.ListViewItemSorter = New clsListviewSorter(e.Column, newSortingOrder)
        lst_movie.Sort()
        ' A sorter left on the list re-sorts it on every Items.Add, while VideoListesi fills each
        ' new row by its index.
        lst_movie.ListViewItemSorter = Nothing

   End Sub

   Private Sub lst_movie_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_movie.DoubleClick
      ' Double-clicking a row sets the splitter to 280 pixels and swaps which of the two panel
      ' buttons is visible.
      SplitContainer1.SplitterDistance = 280
      btn_panel2_visible.Visible = False
      btn_panel2_hide.Visible = True

   End Sub

   Private Sub lst_movie_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lst_movie.ItemChecked
      ' The watched state is written only while some row is selected. The UPDATE targets the
      ' checked item through its Tag, which holds the movie_id, and chk_izlendi mirrors the new
      ' state.
      If lst_movie.SelectedItems.Count > 0 Then
         If e.Item.Checked = True Then
            Cmd.CommandText = "update tblMovies set movie_watched='1' where movie_id=" & e.Item.Tag
            Cmd.ExecuteNonQuery()
            chk_izlendi.Checked = True
         Else
            Cmd.CommandText = "update tblMovies set movie_watched='0' where movie_id=" & e.Item.Tag
            Cmd.ExecuteNonQuery()
            chk_izlendi.Checked = False
         End If
      End If
   End Sub

   Private Sub lst_movie_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_movie.SelectedIndexChanged
        Dim Kayit As OleDbDataReader
        Dim i As Integer
        Dim Altyazi As OleDbDataReader
        DuzenlemeKapat()
        If lst_movie.SelectedItems.Count > 0 Then
            ' With a row selected, edit, delete and play are enabled, and saving is disabled.
            btn_duzenle.Enabled = True
            btn_sil.Enabled = True
            mnu_sil_2.Enabled = True
            btn_kaydet.Enabled = False
            mnu_kaydet.Enabled = False
            btn_yurut.Enabled = True
            ' An empty ImageKey means no picture key matched, so image 0 is shown.
            If lst_movie.SelectedItems(0).ImageKey <> "" Then
                pic_movie.Image = img_movie.Images(lst_movie.SelectedItems(0).ImageKey)
            Else
                pic_movie.Image = img_movie.Images(0)
            End If
            ' The Tag holds the movie_id. Putting it in txt_movie_record_id makes a later save
            ' update this row and makes FilmSil delete it.
            txt_movie_record_id.Text = lst_movie.SelectedItems(0).Tag
            txt_arsiv_no.Text = lst_movie.SelectedItems(0).Tag
            Cmd.CommandText = "select * from tblMovies where movie_id=" & lst_movie.SelectedItems(0).Tag
            Kayit = Cmd.ExecuteReader
            Kayit.Read()
            Try
                txt_notlar.Text = Kayit.Item("movie_note").ToString
                txt_orijinal_isim.Text = Kayit.Item("movie_original_name").ToString
                txt_turkce_isim.Text = Kayit.Item("movie_turkish_name").ToString
                txt_yonetmen.Text = Kayit.Item("movie_director").ToString
                txt_senaryo.Text = Kayit.Item("movie_script_writer").ToString
                txt_orijinal_dili.Text = Kayit.Item("movie_language").ToString
                txt_kategori.Text = Kayit.Item("movie_type").ToString
                txt_ulke.Text = Kayit.Item("movie_country").ToString
                txt_vizyon_tarihi.Text = Kayit.Item("movie_date")
                txt_yil.Text = Kayit.Item("movie_year").ToString
                txt_imdb_oylama.Text = Kayit.Item("movie_imdb_rate_count").ToString
                txt_imdb_puan.Text = Kayit.Item("movie_imdb_rate").ToString
                txt_sure.Text = Kayit.Item("movie_time").ToString & " dak"
                txt_imdb_id.Text = Kayit.Item("movie_imdb_id").ToString
                txt_ingilizce_konu.Text = Kayit.Item("movie_english_topic").ToString
                txt_turkce_konu.Text = Kayit.Item("movie_turkish_topic").ToString
                txt_movie_info.Text = Kayit.Item("movie_file_details").ToString
                txt_movie_pic.Text = Kayit.Item("movie_image").ToString
                ' This reverses the save's "+ 1": a stored category of 3 selects combo index 2.
                cmb_type.SelectedIndex = Kayit.Item("movie_category") - 1
                If Kayit.Item("movie_watched") = 1 Then
                    chk_izlendi.Checked = True
                Else
                    chk_izlendi.Checked = False
                End If
                lst_cast.Items.Clear()
                Dim Cast() As String
                ' "A;X,B;Y," splits into "A;X", "B;Y" and "", which gives two cast rows.
                Cast = Split(Kayit.Item("movie_cast").ToString, ",")
                Dim j, ks As Integer
                For j = 0 To UBound(Cast)
                    Dim Kisi() As String = Split(Cast(j), ";")
                    ' Entries without a ";" are skipped. The empty piece after the trailing "," is
                    ' one of them. ks counts only the rows added.
                    If UBound(Kisi) > 0 Then
                        lst_cast.Items.Add(Kisi(0))
                        lst_cast.Items(ks).SubItems.Add(Kisi(1))
                        ks = ks + 1
                    End If
                Next
                lst_movie_files.Items.Clear()
                ' The stored file path has "´" turned back into "'" before it is shown.
                lst_movie_files.Items.Add(Replace(Kayit.Item("movie_file").ToString, "´", "'"))
            Catch ex As Exception
            End Try
            Kayit.Close()
            ' The film's subtitles fill a second list. i indexes the row just added, which is the
            ' last one because Items.Add appends.
            lst_altyazilar.Items.Clear()
            Cmd.CommandText = "select * from tblSubtitles where subtitle_movie_id=" & lst_movie.SelectedItems.Item(0).Tag
            Altyazi = Cmd.ExecuteReader
            Do While Altyazi.Read
                ' The long title is shown when it is non-empty after ClearHTML; otherwise the
                ' short title is used. Apostrophes are removed from both.
                If ClearHTML(Altyazi.Item("subtitle_long_title").ToString) <> "" Then
                    lst_altyazilar.Items.Add(ClearHTML(Replace(Altyazi.Item("subtitle_long_title").ToString, "'", "")))
                Else
                    lst_altyazilar.Items.Add(ClearHTML(Replace(Altyazi.Item("subtitle_title").ToString, "'", "")))
                End If
                ' The sub-items hold the CD, FPS and record id in that order. Tag keeps the
                ' subtitle URL, and the language serves as the image key.
                lst_altyazilar.Items(i).SubItems.Add(ClearHTML(Altyazi.Item("subtitle_cd").ToString))
                lst_altyazilar.Items(i).SubItems.Add(ClearHTML(Altyazi.Item("subtitle_fps").ToString))
                lst_altyazilar.Items(i).SubItems.Add(ClearHTML(Altyazi.Item("subtitle_record_id").ToString))
                lst_altyazilar.Items(i).ToolTipText = ClearHTML(Replace(Altyazi.Item("subtitle_long_title").ToString, "'", ""))
                lst_altyazilar.Items(i).Tag = ClearHTML(Altyazi.Item("subtitle_url").ToString)
                lst_altyazilar.Items(i).ImageKey = ClearHTML(Altyazi.Item("subtitle_language").ToString)
                i = i + 1
            Loop
            Altyazi.Close()
        Else
            ' With no selection, edit, delete and play are disabled.
            btn_duzenle.Enabled = False
            btn_sil.Enabled = False
            mnu_sil_2.Enabled = False
            btn_yurut.Enabled = False
        End If
   End Sub

   Private Sub btn_gorunum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_gorunum.Click
      ' Toggles between the Detay and Vitrin layouts and stores the choice in tblConfig as 1 or 2.
      ' VideoListesi then rebuilds the list, because rows are filled differently in each layout.
      If Gorunum = "Detay" Then
         Gorunum = "Vitrin"
         lst_movie.View = View.LargeIcon
         Cmd.CommandText = "update tblConfig set config_view=2"
         Cmd.ExecuteNonQuery()
      Else
         Gorunum = "Detay"
         lst_movie.View = View.Details
         Cmd.CommandText = "update tblConfig set config_view=1"
         Cmd.ExecuteNonQuery()
      End If
      VideoListesi()
   End Sub

   Private Sub btn_yurut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_yurut.Click
      If lst_movie.SelectedItems.Count > 0 Then
         ' Play runs only when the first file path exists on disk, and Ac receives that path.
         If File.Exists(lst_movie_files.Items.Item(0).Text) Then
            Ac(lst_movie_files.Items.Item(0).Text)
         End If
      End If
   End Sub

   Private Sub btn_sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sil.Click
      FilmSil()
   End Sub

   Private Sub FilmSil()
      ' Only a Yes answer deletes; No and Cancel go straight to the button refresh. The row id
      ' comes from txt_movie_record_id, which was set when the row was selected.
      If MsgBox("Seçilen kaydı silmek istediğinizden emin misiniz?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Kayıt Sailinsin mi?") = MsgBoxResult.Yes Then
         Cmd.CommandText = "delete from tblMovies where movie_id=" & CInt(txt_movie_record_id.Text)
         Cmd.ExecuteNonQuery()
         lst_movie.SelectedItems.Item(0).Remove()
      End If
      ' The edit and delete buttons follow whatever selection remains. An emptied list also clears
      ' the record id and every form field.
      If lst_movie.Items.Count > 0 Then
         If lst_movie.SelectedItems.Count > 0 Then
            btn_duzenle.Enabled = True
            btn_sil.Enabled = True
         Else
            btn_duzenle.Enabled = False
            btn_sil.Enabled = False
            txt_movie_record_id.Text = ""
         End If
      Else
         btn_duzenle.Enabled = False
         btn_sil.Enabled = False
         txt_movie_record_id.Text = ""
         Alanlari_Temizle()
      End If
      btn_kaydet.Enabled = False
      mnu_kaydet.Enabled = False
   End Sub

   ''' <summary>
   ''' Empties the film fields so the form can take another film. When Temizle is True, the file
   ''' details and the file list are kept.
   ''' </summary>
   Public Sub Alanlari_Temizle()
      txt_imdb_id.Text = ""
      txt_imdb_oylama.Text = ""
      txt_imdb_puan.Text = ""
      txt_ingilizce_konu.Text = ""
      txt_kategori.Text = ""
      txt_md5.Text = ""
      txt_notlar.Text = ""
      txt_movie_record_id.Text = ""
      txt_orijinal_dili.Text = ""
      txt_orijinal_isim.Text = ""
      txt_senaryo.Text = ""
      txt_senaryo.Text = ""
      txt_sure.Text = ""
      txt_turkce_isim.Text = ""
      txt_turkce_konu.Text = ""
      txt_ulke.Text = ""
      txt_vizyon_tarihi.Text = ""
      txt_yil.Text = ""
      txt_yonetmen.Text = ""
      If Temizle = False Then
         txt_movie_info.Text = ""
         lst_movie_files.Items.Clear()
      End If
      lst_altyazilar.Items.Clear()
      lst_cast.Items.Clear()
      ' Index 0 is the placeholder that ImajlariTemizle adds first after clearing the image list.
      pic_movie.Image = img_movie.Images.Item(0)

   End Sub

   Private Sub btn_elle_tanimla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_elle_tanimla.Click
      ' Clearing leaves the record id empty, so a later FilmKaydet takes the insert path. ElleEkle
      ' is set before DosyadanEkle runs, and then saving is enabled.
      Alanlari_Temizle()
      txt_movie_record_id.Text = ""
      DuzenlemeAc()
      ElleEkle = True
      DosyadanEkle()
      btn_kaydet.Enabled = True

   End Sub

   Public Sub ImajlariTemizle()
      img_movie.Images.Clear()
      ' Re-adds the placeholder under the key "NullIco", so index 0 exists again after the clear.
      ' Backslashes in the path are replaced with the platform's directory separator.
      img_movie.Images.Add("NullIco", Image.FromFile((Application.StartupPath & "\Data\Null.jpg").Replace("\", IO.Path.DirectorySeparatorChar)))
   End Sub

End Class
