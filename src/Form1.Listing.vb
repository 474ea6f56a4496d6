Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub ReadConfig()
        Cmd.CommandText = "select * from tblConfig"
        Dim rdr As OleDbDataReader = Cmd.ExecuteReader
        rdr.Read()


        Try
            If rdr("config_auto_update") = 1 Then AutoUpdate = True
            If rdr("config_view") = 1 Then
                Gorunum = "Detay"
                lst_movie.View = View.Details
            End If
            If rdr("config_view") = 2 Then
                Gorunum = "Vitrin"
                lst_movie.View = View.LargeIcon
            End If

        Catch ex As Exception

        End Try
        rdr.Close()

    End Sub


    Sub KategoriListesi()
        mnu_kategori.DropDownItems.Clear()
        mnu_kategori.DropDownItems.Add("Tümü")
        Cmd.CommandText = "SELECT movie_type from tblMovies where movie_type<>'' group by movie_type order by movie_type"
        Dim rdr As OleDbDataReader = Cmd.ExecuteReader
        While rdr.Read
            mnu_kategori.DropDownItems.Add(rdr("movie_type"))
        End While
        rdr.Close()
    End Sub
    Sub VideoListesi()

        Dim i As Integer
        ' The index of the row whose movie_id is SonEklenenID; -1 while no row has it.
        Dim Secilen As Integer = -1

        Musait = False

        If AramaYapiliyor = False Then
            lst_movie.Visible = False
            lbl_hazirlaniyor.Visible = True
            lbl_comment.Text = "Liste Hazırlanıyor..."

            ImajlariTemizle()
        End If
        lst_movie.Items.Clear()
        btn_duzenle.Enabled = False
        btn_sil.Enabled = False
        mnu_sil_2.Enabled = False

        Dim aranan As String = "%" & SearchText & "%"
        Cmd.CommandText = "SELECT *,(select type_name from tblTypes where type_id=movie_category) as Kategori from tblMovies where movie_turkish_name like ? or movie_original_name like ? or movie_director like ? or movie_script_writer like ? or movie_cast like ? or movie_type like ?" + SearchIMDBId + " order by movie_turkish_name"
        Cmd.Parameters.Clear()
        For p As Integer = 1 To 6
            Cmd.Parameters.AddWithValue("?", aranan)
        Next
        Dim rdr As OleDbDataReader
        Try
            rdr = Cmd.ExecuteReader
        Catch
            Cmd.Parameters.Clear()
            Throw
        End Try
        While rdr.Read


            If AramaYapiliyor = False Then
                Application.DoEvents()
            End If

            If SonEklenenID <> Nothing Then

                If Int(SonEklenenID) = Int(rdr("movie_id")) Then
                    Secilen = i
                End If

            End If


            If Gorunum = "Detay" Then

                If rdr("movie_watched") = 0 Then
                    lst_movie.Items.Add("")
                Else
                    lst_movie.Items.Add("")
                    lst_movie.Items.Item(i).Checked = True
                End If

                lst_movie.Items.Item(i).SubItems.Add(rdr("Kategori").ToString)
                lst_movie.Items.Item(i).SubItems.Add(rdr("movie_original_name"))
                lst_movie.Items.Item(i).SubItems.Add(rdr("movie_turkish_name"))
                lst_movie.CheckBoxes = True
            End If

            If Gorunum = "Vitrin" Then


                lst_movie.Items.Add(rdr("movie_original_name") & vbCrLf & rdr("movie_turkish_name"))
                lst_movie.Items.Item(i).SubItems.Add(rdr("movie_turkish_name"))
                lst_movie.Items.Item(i).SubItems.Add("")
                lst_movie.Items.Item(i).SubItems.Add("")
                lst_movie.CheckBoxes = False
            End If
            lst_movie.Items.Item(i).SubItems.Add(rdr("movie_type").ToString)

            lst_movie.Items.Item(i).SubItems.Add(rdr("movie_director"))
            lst_movie.Items.Item(i).SubItems.Add(rdr("movie_script_writer"))
            lst_movie.Items.Item(i).SubItems.Add(rdr("movie_year").ToString)
            lst_movie.Items.Item(i).SubItems.Add(rdr("movie_time") & " dak")
            lst_movie.Items.Item(i).SubItems.Add(rdr("movie_imdb_rate").ToString)
            lst_movie.Items.Item(i).SubItems.Add(FormatNumber(rdr("movie_imdb_rate_count"), 0))
            lst_movie.Items.Item(i).SubItems.Add(rdr("movie_country"))
            lst_movie.Items.Item(i).SubItems.Add(rdr("movie_language"))
            lst_movie.Items.Item(i).SubItems.Add(rdr("movie_imdb_id"))
            lst_movie.Items.Item(i).Tag = rdr("movie_id").ToString

            Try
                img_movie.Images.Add(CType(rdr("movie_image"), String), Image.FromFile((Application.StartupPath + "\Images\" & rdr("movie_image")).Replace("\", IO.Path.DirectorySeparatorChar)))
            Catch ex As Exception

            End Try

            If rdr("movie_imdb_id") <> 0 Then


                lst_movie.Items.Item(i).ImageIndex = 0
                Dim key As String
                For Each key In img_movie.Images.Keys
                    If key = rdr("movie_image") Then

                        lst_movie.Items.Item(i).ImageKey = CType(rdr("movie_image"), String)
                        Exit For
                    End If

                Next
            Else
                lst_movie.Items.Item(i).ImageIndex = 0
            End If

            i = i + 1
        End While

        rdr.Close()
        Cmd.Parameters.Clear()
        If AramaYapiliyor = False Then


            lst_movie.Visible = True
            lbl_hazirlaniyor.Visible = False
        End If


        If SonEklenenID <> Nothing Then

            Try
                lst_movie.Items(Secilen).Selected = True
                lst_movie.Items(Secilen).EnsureVisible()
            Catch ex As Exception

            End Try
        End If

        If i > 0 Then btn_rastgele_sec.Enabled = True Else btn_rastgele_sec.Enabled = False

        lbl_comment.Text = i & " adet kayıt listelendi"
        KategoriListesi()

        Musait = True

    End Sub

    Private Sub SplitContainer1_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        lst_movie.Height = SplitContainer1.Panel1.Height - 5
        lst_movie.Width = SplitContainer1.Panel1.Width - 5
        TabControl1.Width = lst_movie.Width
        TabControl2.Width = TabControl1.Width - 20
        lst_cast.Width = TabControl2.Width - (Label1.Width + pic_movie.Width + txt_orijinal_isim.Width + 25)
        txt_ingilizce_konu.Width = TabControl2.Width - 20
        txt_turkce_konu.Width = TabControl2.Width - 20
        lst_movie_files.Width = TabControl2.Width - txt_movie_info.Width - 20
        txt_movie_info.Left = lst_movie_files.Left + lst_movie_files.Width + 10
        clm_file_name.Width = lst_movie_files.Width - 7
        lbl_hazirlaniyor.Left = (SplitContainer1.Panel1.Width / 2) - (lbl_hazirlaniyor.Width / 2)
        lbl_hazirlaniyor.Top = (SplitContainer1.Panel1.Height / 2)

        lst_altyazilar.Width = lst_movie_files.Width + txt_movie_info.Width + 20
        str_null.Width = lst_altyazilar.Width - (str_cd.Width + str_fps.Width + str_altyazi.Width + 20)
    End Sub
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Dim ss As System.IO.Stream
        Dim FilmAdi As String

        Dim isimler() As String
        Dim Sure As Integer, DosyaBoyutu As Long
        Dim txt As String
        ss = OpenFileDialog1.OpenFile()
        If (Not (ss) Is Nothing) Then
            Alanlari_Temizle()


            Dim mi As New mediainfo

            txt_md5.Text = GetMd5.getMD5Hash(OpenFileDialog1.FileName)
            mi.Open(OpenFileDialog1.FileName)
            Try
                Dim FileAtt As New System.IO.FileInfo(OpenFileDialog1.FileName)
                DosyaBoyutu = FileAtt.Length
            Catch ex As Exception
                DosyaBoyutu = 0
            End Try

            txt = txt + "-------- Video --------" & vbCrLf
            txt = txt + "Dosya Boyutu : " + StringModul.FormatFileSize(DosyaBoyutu) & vbCrLf
            txt = txt + "Türü : " + mi.Get_(StreamKind.Visual, 0, "Format", InfoKind.Text, InfoKind.Name) & vbCrLf
            txt = txt + "Codec : " + mi.Get_(StreamKind.Visual, 0, "CodecID", InfoKind.Text, InfoKind.Name) & vbCrLf
            txt = txt + "Bitrate : " + mi.Get_(StreamKind.Visual, 0, "BitRate/String", InfoKind.Text, InfoKind.Name) & vbCrLf
            txt = txt + "Görüntü Oranı : " + mi.Get_(StreamKind.Visual, 0, "AspectRatio", InfoKind.Text, InfoKind.Name) & vbCrLf
            txt = txt + "Görüntü Oranı 2 : " + mi.Get_(StreamKind.Visual, 0, "DisplayAspectRatio/String", InfoKind.Text, InfoKind.Name) & vbCrLf
            txt = txt + "Süre : " + mi.Get_(StreamKind.Visual, 0, "Duration/String", InfoKind.Text, InfoKind.Name) & vbCrLf
            txt = txt + "Çözünürlük : " + mi.Get_(StreamKind.Visual, 0, "Width", InfoKind.Text, InfoKind.Name) & "x" + mi.Get_(StreamKind.Visual, 0, "Height", InfoKind.Text, InfoKind.Name) & vbCrLf
            txt = txt + "FPS : " + mi.Get_(StreamKind.Visual, 0, "FrameRate", InfoKind.Text, InfoKind.Name) & vbCrLf & vbCrLf


            txt = txt + "-------- Ses --------" & vbCrLf
            txt = txt + "Format : " + mi.Get_(StreamKind.Audio, 0, "Format", InfoKind.Text, InfoKind.Name) & vbCrLf

            txt = txt + "Codec : " + mi.Get_(StreamKind.Audio, 0, "Codec", InfoKind.Text, InfoKind.Name) & vbCrLf
            txt = txt + "Bitrate : " + mi.Get_(StreamKind.Audio, 0, "BitRate/String", InfoKind.Text, InfoKind.Name) & vbCrLf


            FilmAdi = Mid(GetMovieInfo.GetDuration(OpenFileDialog1.FileName, 0), 1, Len(GetMovieInfo.GetDuration(OpenFileDialog1.FileName, 0)) - 4)
            FilmAdi = Replace(StringModul.TurkcetoEnglish(FilmAdi), ".", " ")

            frm_browsing.txt_movie_name.Text = FilmAdi
            isimler = Split(FilmAdi, " ")


            txt_movie_info.Text = txt

            ss.Close()


            If ElleEkle = False Then
                Dim sonuc As String
                For i As Integer = 0 To UBound(isimler)
                    sonuc = sonuc + Uri.EscapeDataString(isimler(i)) + "+"
                Next
                GetMovieInfo.URLYon = "Search"
                frm_browsing.Show()
                frm_browsing.WebBrowser1.Navigate("http://www.imdb.com/find?q=" + sonuc + "&s=all")
            Else


                Dim SureParcalari() As String = Split(mi.Get_(StreamKind.Visual, 0, "Duration/String3", InfoKind.Text, InfoKind.Name) & vbCrLf, ":")
                If UBound(SureParcalari) > 1 Then
                    Sure = (Int(SureParcalari(0)) * 60) + Int(SureParcalari(1))
                    If Val(SureParcalari(2)) > 50 Then Sure = Sure + 1
                Else
                    Sure = 0
                End If

                txt_orijinal_isim.Text = FilmAdi
                txt_turkce_isim.Text = FilmAdi
                txt_sure.Text = Sure & " dak"
            End If
            mi.Close()

            lst_movie_files.Items.Clear()
            lst_movie_files.Items.Add(OpenFileDialog1.FileName)
            ElleEkle = False


        End If
    End Sub
    Private Sub btn_dosyadan_ekle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_dosyadan_ekle.Click
        ElleEkle = False
        DosyadanEkle()
    End Sub
    Private Sub DosyadanEkle()
        OpenFileDialog1.Title = "Lütfen bir film dosyası seçin"
        OpenFileDialog1.Filter = "Video Files(*.avi;*.mkv;*.ts;*.og;*.ogm;*.ogg;*.divx;*.wmv;*.mov;*.mpg;*.mpeg;*.mp4;*.dat;*.vob;*.asf;*.rm;*.ra;*.rmvb;*.flv)|*.avi;*.mkv;*.ts;*.og;*.ogm;*.ogg;*.divx;*.wmv;*.mov;*.mpg;*.mpeg;*.mp4;*.dat;*.vob;*.asf;*.rm;*.ra;*.rmvb;*.flv|All files (*.*)|*.*"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()
    End Sub
    Private Sub btn_kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_kaydet.Click
        If Not IsDate(txt_vizyon_tarihi.Text) Or Not IsNumeric(txt_yil.Text) Or Len(txt_yil.Text) <> 4 Then
            MsgBox("Lütfen geçerli bir vizyon tarihi ve yılı giriniz!", MsgBoxStyle.Information, "Tarih Geçersiz")
        Else

            If Not IsNumeric(txt_imdb_oylama.Text) Then txt_imdb_oylama.Text = 0
            If Not IsNumeric(txt_imdb_puan.Text) Then txt_imdb_puan.Text = 0
            If Not IsNumeric(txt_imdb_id.Text) Then txt_imdb_id.Text = 0
            btn_icerik_temizle.Enabled = False
            FilmKaydet()
            DuzenlemeKapat()
        End If
    End Sub
    Sub DuzenlemeKapat()

        txt_orijinal_isim.ReadOnly = True
        txt_turkce_isim.ReadOnly = True
        txt_ingilizce_konu.ReadOnly = True
        txt_turkce_konu.ReadOnly = True
        txt_yonetmen.ReadOnly = True
        txt_senaryo.ReadOnly = True
        txt_kategori.ReadOnly = True
        txt_yil.ReadOnly = True
        txt_vizyon_tarihi.ReadOnly = True
        txt_orijinal_dili.ReadOnly = True
        txt_ulke.ReadOnly = True
        txt_imdb_id.ReadOnly = True
        txt_imdb_oylama.ReadOnly = True
        txt_imdb_puan.ReadOnly = True
        txt_notlar.ReadOnly = True
        cmb_type.Enabled = False
        lst_cast.LabelEdit = False
    End Sub

End Class
