Imports System.Data.OleDb
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub mnu_excelden_veri_aktar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_excelden_veri_aktar.Click
        Try
            If MsgBox("Seçilen Excel tablosundaki veriler veritabanına kaydedilecek onaylıyor musunuz?", vbQuestion + vbYesNo, "Veriler kaydedilsin mi?") = vbNo Then Exit Sub

            ExcelTransfer.TransferFromExcel()


            Dim geciciSayac As Integer = 1
            Dim i As Integer

            For i = 0 To DataGridView1.RowCount - 1
                Try
                    ' OLE DB binds "?" by position. Grid columns 0 to 20 must follow the order of
                    ' this column list, which takes 21 values.
                    Cmd.CommandText = "INSERT INTO tblMovies(movie_imdb_id,movie_original_name,movie_turkish_name,movie_category,movie_type,movie_director,movie_script_writer,movie_language,movie_country,movie_date,movie_year,movie_imdb_rate,movie_imdb_rate_count,movie_time,movie_cast,movie_file,movie_image,movie_english_topic,movie_turkish_topic,movie_file_details,movie_record_date) values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                    ' AddWithValue appends, so without clearing, the second row would carry 42
                    ' parameters.
                    Cmd.Parameters.Clear()
                    For kolon As Integer = 0 To 20
                        ' geciciSayac runs one ahead of i, so grid row 0 is never inserted. A cell
                        ' whose Value is Nothing throws here, and only that row is skipped.
                        Cmd.Parameters.AddWithValue("?", ClearHTML(DataGridView1.Item(kolon, geciciSayac).Value.ToString))
                    Next
                    ' A failing row is swallowed so that the remaining rows are still inserted.
                    Cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                geciciSayac += 1
            Next
            ' Cleared so the next command run through the shared Cmd does not inherit these
            ' parameters.
            Cmd.Parameters.Clear()
            DataGridView1.Rows.Clear()

        Catch ex As Exception
            MsgBox("Excel'den transfer sırasında bir hata oluştu, dosya formatı uyumsuz ya da Excel dosyası başka bir program tarafından kullanılıyor olabilir", MsgBoxStyle.Exclamation, "Transfer Yapılamadı")
        End Try
    End Sub

    Private Sub mnu_duzenle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_duzenle.Click
        ' Editing is allowed only when a record is loaded, shown by a non-empty record id.
        If txt_movie_record_id.Text <> "" Then
            btn_kaydet.Enabled = True
            mnu_kaydet.Enabled = True
            btn_icerik_temizle.Enabled = True
            DuzenlemeAc()
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        ' The id is stored without the "tt" prefix, so the prefix is added here.
        If txt_imdb_id.Text <> "" Then Ac("http://www.imdb.com/title/tt" & txt_imdb_id.Text & "/")

    End Sub


    Private Sub mnu_yurut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_yurut.Click
        If File.Exists(lst_movie_files.Items(0).Text) Then Ac(lst_movie_files.Items(0).Text)
    End Sub


    Private Sub mnu_veri_yedekle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_veri_yedekle.Click 'Backup db
        Dim d As New DirectoryInfo(Application.StartupPath & "\Images\")
        Dim ImageFiles As FileInfo() = d.GetFiles
        Dim ImageFile As FileInfo

        Dim ImageFolder As String = Application.StartupPath & "\Images\"
        Dim DBFile As String = Application.StartupPath & "\Data\moviedata.mdb"

        ' The connection is closed so the database file is not held open while it is copied into
        ' the archive. It is reopened once that entry is written, because the posters do not need
        ' it.
        Cmd.Connection.Close()

        SaveFileDialog1.Filter = "zendetra Backup Files (*.rbf)|*.rbf|All Files (*.*)|*.*"
        ' Day and month are not zero padded. Day 5 of month 3 gives zendetra_5_3_<year>.rbf.
        SaveFileDialog1.FileName = "zendetra_" & Date.Today.Day.ToString & "_" & Date.Today.Month.ToString & "_" & Date.Today.Year.ToString & ".rbf"

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            frm_excel_transfer.Show()
            frm_excel_transfer.lbl_yıkleniyor.Text = "Veriler yedekleniyor.."
            Dim sFile As String = SaveFileDialog1.FileName()
            Dim strmZipOutputStream As ZipOutputStream

            strmZipOutputStream = New ZipOutputStream(File.Create(sFile))

            ' 9 is the highest SharpZipLib compression level. It trades speed for size.
            strmZipOutputStream.SetLevel(9)

            ' A VB array bound of 4096 gives 4097 bytes.
            Dim buffer(4096) As Byte
            Dim strEntry As String = DBFile
            If File.Exists(strEntry) Then
                Dim strFile As String
                strFile = Path.GetFileName(strEntry)
                Dim objZipEntry As ZipEntry
                objZipEntry = New ZipEntry(strFile)
                objZipEntry.DateTime = DateTime.Now
                strmZipOutputStream.PutNextEntry(objZipEntry)

                Dim objFileStream As FileStream

                objFileStream = File.OpenRead(DBFile)
                ' Starts at 1 only to enter the loop. The final Read returns 0, and that
                ' zero-length Write is harmless.
                Dim intByteCount As Integer = 1


                While intByteCount > 0
                    intByteCount = objFileStream.Read(buffer, 0, buffer.Length)
                    strmZipOutputStream.Write(buffer, 0, intByteCount)
                    ' Everything runs on the UI thread, and this lets the wait form repaint during
                    ' long copies.
                    Application.DoEvents()
                End While

                objFileStream.Close()
            End If

            Cmd.Connection.Open()
            For Each ImageFile In ImageFiles
                Dim strImageEntry As String = ImageFolder & ImageFile.Name
                If File.Exists(strImageEntry) Then
                    Dim strFile As String
                    strFile = Path.GetFileName(ImageFolder & ImageFile.Name)
                    Dim objZipEntry As ZipEntry
                    objZipEntry = New ZipEntry(strFile)
                    objZipEntry.DateTime = DateTime.Now
                    strmZipOutputStream.PutNextEntry(objZipEntry)

                    Dim objFileStream As FileStream
                    objFileStream = File.OpenRead(ImageFolder & ImageFile.Name)
                    Dim intByteCount As Integer = 1

                    While intByteCount > 0
                        intByteCount = objFileStream.Read(buffer, 0, buffer.Length)
                        strmZipOutputStream.Write(buffer, 0, intByteCount)
                        Application.DoEvents()
                    End While

                    objFileStream.Close()
                End If
            Next

            ' Finish writes the zip central directory. Without it the archive cannot be read back.
            strmZipOutputStream.Finish()
            strmZipOutputStream.Close()
            frm_excel_transfer.Close()

            MsgBox("Veritabanı başarıyla yedeklendi", MsgBoxStyle.Information, "Veritabanı yedeklendi")

        Else
            Cmd.Connection.Open()
            Exit Sub
        End If
    End Sub

    Private Sub mnu_yedekten_yukle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_yedekten_yukle.Click
        If MsgBox("Bu işlem mevcut verilerinizi (ve bağlı bulunan poster imajlarını) tamamen silecektir, devam etmek istediğinizden emin misiniz?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Yedekten yükleme işlemi yapılsın mı?") = vbNo Then
            Exit Sub
        End If

        OpenFileDialog2.Filter = "zendetra Backup Files (*.rbf)|*.rbf|All Files (*.*)|*.*"
        OpenFileDialog2.FileName = ""

        If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            frm_excel_transfer.Show()
            frm_excel_transfer.lbl_yıkleniyor.Text = "Veritabanı açılıyor..."
            ' Temp is emptied first because every file left there after extraction is later moved
            ' into Images as a poster. Leftover files would be restored along with the backup.
            Dim geciciDosyalar() As String = Directory.GetFiles(Application.StartupPath & "\Temp\")
            For Each geciciDosya In geciciDosyalar
                File.Delete(geciciDosya)
            Next


            Dim geciciKlasor As String = Path.GetFullPath(Application.StartupPath & "\Temp\")
            Dim oZip As New ZipInputStream(File.OpenRead(OpenFileDialog2.FileName.ToString))
            Dim oFile As ZipEntry
            Dim oStreamWriter As FileStream
            Dim iSize As Integer
            Dim data(2047) As Byte
            While True
                Application.DoEvents()
                oFile = oZip.GetNextEntry()
                If (oFile Is Nothing) Then
                    Exit While
                End If

                ' GetFullPath resolves any ".." in the entry name. An entry whose resolved path
                ' does not start with the Temp folder is skipped, so extraction can only write
                ' inside Temp. geciciKlasor ends with a backslash, so a sibling folder such as
                ' "Temp2" does not pass the prefix test.
                Dim hedefDosya As String = Path.GetFullPath(Path.Combine(geciciKlasor, oFile.Name))
                If Not hedefDosya.StartsWith(geciciKlasor, StringComparison.OrdinalIgnoreCase) Then
                    Continue While
                End If

                'Extract file
                oStreamWriter = File.Create(hedefDosya, 2048)
                Do
                    iSize = oZip.Read(data, 0, 2048)
                    If iSize = 0 Then
                        Exit Do
                    End If
                    oStreamWriter.Write(data, 0, iSize)
                Loop
                ' Close file
                oStreamWriter.Close()
            End While
            ' Close zip
            oZip.Close()


            ' Images is cleared before the restored posters arrive. A file that cannot be deleted
            ' is left in place, and the error is ignored.
            Dim geciciImageDosyalar As String() = Directory.GetFiles(Application.StartupPath & "\Images\")
            Dim geciciImageDosya As String
            For Each geciciImageDosya In geciciImageDosyalar
                Try
                    File.Delete(geciciImageDosya)
                Catch ex As Exception

                End Try
                Application.DoEvents()
            Next

            ' The connection is closed before deleting the database file. File.Move fails if the
            ' destination already exists, so the old file must be deleted first.
            Cmd.Connection.Close()
            File.Delete(Application.StartupPath & "\Data\moviedata.mdb")
            File.Move(Application.StartupPath & "\Temp\moviedata.mdb", Application.StartupPath & "\Data\moviedata.mdb")

            ' Only poster files remain in Temp once the database has been moved out. Each is
            ' renamed to .jpg whatever its extension, so "123.png" becomes Images\123.jpg.
            Dim tasinacakDosyalar As String() = Directory.GetFiles(Application.StartupPath & "\Temp\")
            Dim tasinacakDosya As String
            For Each tasinacakDosya In tasinacakDosyalar
                Try
                    File.Move(tasinacakDosya, Application.StartupPath & "\Images\" & Path.GetFileNameWithoutExtension(tasinacakDosya) & ".jpg")
                Catch ex As Exception

                End Try
                Application.DoEvents()
            Next


            frm_excel_transfer.Close()
            Cmd.Connection.Open()
            VideoListesi()

            MsgBox("Veritabanı başarıyla yüklendi", MsgBoxStyle.Information, "Veriler yüklendi")
        End If
    End Sub



    Private Sub btn_klasor_duzenle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_klasor_duzenle.Click 'Arrange folders by category
        If MsgBox("Bu işlem kayıtlı filmlerin dahil olduğu Kategorilere göre yeniden klasörlenmesini sağlayacaktır, bu işlem, bu dosyalara erişen diğer programlarınızı olumsuz etkileyebilir, " & vbCrLf & "İşleme evam etmek istediğinizden emin misiniz?" & vbCrLf & vbCrLf & "(Dikkat bu işlemin geri dönüşü yoktur!!!)", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Klasörler yeniden yapılandırılsın mı?") = vbNo Then
            Exit Sub
        End If

        FolderBrowserDialog1.Description = "Lütfen dosyaların taşınacağı klasör'ü seçiniz"
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            frm_tasima_goster.Show()
            frm_tasima_goster.ProgressBar1.Maximum = lst_movie.Items.Count
            Dim secilenKlasor As String = FolderBrowserDialog1.SelectedPath
            For videoCounter As Integer = 0 To lst_movie.Items.Count - 1

                ' Spaces are removed, then the text is split on "|". "Drama | Crime |" gives
                ' {"Drama", "Crime", ""} and nests folders as selected\Drama\Crime.
                Dim videoCategories() As String = Split(Replace(lst_movie.Items(videoCounter).SubItems(4).Text, " ", ""), "|")
                Dim videoTotalPath As String = secilenKlasor

                For categoryCounter As Integer = 0 To UBound(videoCategories)
                    If videoCategories(categoryCounter) <> "" Then
                        videoTotalPath = videoTotalPath & "\" & videoCategories(categoryCounter)
                        If Not Directory.Exists(videoTotalPath) Then Directory.CreateDirectory(videoTotalPath)
                        ' This holds only at the last real category when the text ends in "|".
                        ' With 3 elements UBound is 2, so it fires at index 1 ("Crime"). Without a
                        ' trailing "|" it never fires for that movie.
                        If categoryCounter = UBound(videoCategories) - 1 Then

                            frm_tasima_goster.ProgressBar1.Value = videoCounter + 1

                            Cmd.CommandText = "select movie_file from tblMovies where movie_id=" & lst_movie.Items(videoCounter).Tag
                            Dim reader As OleDbDataReader = Cmd.ExecuteReader
                            reader.Read()
                            ' The stored path holds ´ where the real path has an apostrophe, so it
                            ' is turned back before use.
                            Dim videoCurrentFile As String = Replace(reader.Item("movie_file"), "´", "'")
                            Dim videoFileName As String = Path.GetFileName(Replace(reader.Item("movie_file"), "´", "'"))
                            reader.Close()
                            Dim videoNewFile As String = (videoTotalPath & "\" & videoFileName).Replace("\", Path.DirectorySeparatorChar)
                            File.Move(videoCurrentFile, videoNewFile)
                            Cmd.CommandText = "update tblMovies set movie_file=? where movie_id=?"
                            Cmd.Parameters.AddWithValue("?", StringTemizle(videoNewFile))
                            Cmd.Parameters.AddWithValue("?", lst_movie.Items(videoCounter).Tag)
                            Cmd.ExecuteNonQuery()
                            Cmd.Parameters.Clear()

                        End If
                    End If
                Next
            Next

            VideoListesi()

            ' The list is rebuilt, so the first item is selected again to refresh the detail
            ' fields.
            lst_movie.Items(0).Selected = True
            lst_movie.Items(0).EnsureVisible()
            MsgBox("Taşıma işlemi başarıyla tamamlandı", MsgBoxStyle.Information, "Taşıma işlemi tamamlandı")

            frm_tasima_goster.Close()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btn_veritabanini_bosalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_veritabanini_bosalt.Click
        If MsgBox("Veritabanındaki tüm veriler silinecek, onaylıyor musunuz?", MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel, "Veritabanı boşaltılsın mı?") = MsgBoxResult.Yes Then
            Cmd.CommandText = "delete from tblMovies"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "delete from tblSubtitles"
            Cmd.ExecuteNonQuery()
            Alanlari_Temizle()
            img_movie.Images.Clear()

            Dim geciciImageDosyalar As String() = Directory.GetFiles(Application.StartupPath & "\Images\")
            Dim geciciImageDosya As String
            For Each geciciImageDosya In geciciImageDosyalar
                Try
                    File.Delete(geciciImageDosya)
                Catch ex As Exception

                End Try
            Next


            VideoListesi()
            MsgBox("Veritabanı başarıyla temizlendi", MsgBoxStyle.Information, "Veritabanı temizlendi")
        End If
    End Sub

    Private Sub mnu_fragman_izle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_fragman_izle.Click
        ' The reader must be closed before Cmd runs another command. That happens at the end of
        ' this method.
        Cmd.CommandText = "select movie_fragment_url from tblMovies where movie_id=" & lst_movie.SelectedItems(0).Tag : Dim fragmanURL As OleDbDataReader = Cmd.ExecuteReader : fragmanURL.Read()

        If fragmanURL.Item("movie_fragment_url").ToString = "" Then
            frm_fragman.Show()
            frm_fragman.FragmanBul(txt_imdb_id.Text)
        Else
            frm_fragman.Show()
            frm_fragman.WebBrowser2.Navigate(fragmanURL.Item("movie_fragment_url").ToString) : frm_fragman.WebBrowser2.Visible = True : frm_fragman.MaximizeBox = True
        End If

        fragmanURL.Close()
    End Sub
    Private Sub lst_altyazilar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_altyazilar.DoubleClick

        If lst_altyazilar.SelectedItems.Count > 0 Then
            AltYaziIndi = False
            WebBrowser1.Navigate(lst_altyazilar.SelectedItems(0).Tag)
        End If
    End Sub



    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' DocumentCompleted fires for every frame and again after navigating to the subtitle link.
        ' The flag makes the link extraction run once per request. It is reset before each
        ' navigation.
        If WebBrowser1.ReadyState = WebBrowserReadyState.Complete And AltYaziIndi = False Then
            AltYaziIndi = True
            Dim SayfaMetni As String = WebBrowser1.DocumentText
            ' The link is cut from the page text that follows "adres" and ends at "/>". A change
            ' in the page layout yields a wrong URL rather than an error.
            Dim AltYaziLink As String = "http://www.turkcealtyazi.org/subs/down1/" & Mid(SayfaMetni, InStr(SayfaMetni, "adres") + 14, InStr(SayfaMetni.Substring(InStr(SayfaMetni, "adres") + 14), "/>") - 2)
            Try
                ' The URL goes in as a parameter. The record id comes from the fourth column of
                ' the subtitle list.
                Cmd.CommandText = "UPDATE tblSubtitles set subtitle_url=? where subtitle_record_id=" & lst_altyazilar.SelectedItems(0).SubItems(3).Text
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("?", AltYaziLink)
                Cmd.ExecuteNonQuery()
                EnableSound()
            Catch ex As Exception

            End Try
            Cmd.Parameters.Clear()
            WebBrowser1.Navigate(AltYaziLink)
        End If
    End Sub

    Private Sub mnu_imbd_linki_ile_guncelle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_imbd_linki_ile_guncelle.Click

        Dim IMDBUrl As String = InputBox("Lütfen IMDB Linkini giriniz", "IMDB Link Güncelleme")
        If IMDBUrl <> "" Then

            GetMovieInfo.URLYon = "Info"
            frm_browsing.Show()
            frm_browsing.txt_movie_name.Enabled = False : frm_browsing.Button1.Enabled = False : frm_browsing.ListView1.Enabled = False


            ' In the detail view the title is in column 2. Otherwise column 0 holds it over
            ' several lines, and the line breaks become "-".
            If Gorunum = "Detay" Then
                frm_browsing.txt_movie_name.Text = lst_movie.SelectedItems(0).SubItems(2).Text
                frm_browsing.ListView1.Items.Add(lst_movie.SelectedItems(0).SubItems(2).Text)
                frm_browsing.WebBrowser1.Navigate(IMDBUrl)
            Else
                frm_browsing.txt_movie_name.Text = Replace(lst_movie.SelectedItems(0).SubItems(0).Text, vbCrLf, "-")
                frm_browsing.ListView1.Items.Add(Replace(lst_movie.SelectedItems(0).SubItems(0).Text, vbCrLf, "-"))
                frm_browsing.WebBrowser1.Navigate(IMDBUrl)
            End If

        End If

    End Sub


    Public Sub GuncellemeKontrol(ByVal Otomatik As Boolean)
        Try
            Dim SurumBolunmus() As String = Split(Application.ProductVersion, ".")
            Dim SurumBirlestirilmis As Integer = SurumBolunmus(3)
            ' A non-numeric response fails the conversion and lands in the Catch. Automatic checks
            ' stay silent on failure.
            Dim YeniSurum As Integer = GetPageHTML("http://updates.example/zendetra/nkcheck.txt", 10)
            If YeniSurum > SurumBirlestirilmis Then

                If MsgBox("Şu anda kullandığınız sürümden daha yeni bir sürüm kullanıma hazır, güncellemek ister misiniz?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Güncelleme Mevcut") = vbYes Then

                    ' The updater is started, and End then stops this process at once without
                    ' closing forms or the connection.
                    Shell(Application.StartupPath & "\updater.exe", AppWinStyle.NormalFocus)
                    End
                End If
            Else

                If Not Otomatik Then MsgBox("Kullandığınız sürüm zaten güncel, herhangi bir güncelleme gerekmiyor", MsgBoxStyle.Information, "Güncelleme Yok")
            End If


        Catch ex As Exception
            If Not Otomatik Then MsgBox("Güncelleme denetimi yapılamadı, Lütfen daha sonra tekrar deneyin.", MsgBoxStyle.Exclamation, "Güncelleme Hatası")
        End Try

    End Sub

    Private Sub mnu_guncelleme_kontrol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_guncelleme_kontrol.Click
        GuncellemeKontrol(False)
    End Sub

    Private Sub mnu_hakkinda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_hakkinda.Click
        frm_about.Show()
    End Sub

    Private Sub mnu_elle_tanimla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_elle_tanimla.Click
        Alanlari_Temizle()
        txt_movie_record_id.Text = ""
        DuzenlemeAc()
        ElleEkle = True
        DosyadanEkle()
        btn_kaydet.Enabled = True
    End Sub



    Private Sub lst_altyazilar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_altyazilar.SelectedIndexChanged

    End Sub


    Private Sub mnu_altyazi_indir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_altyazi_indir.Click

        If lst_altyazilar.SelectedItems.Count > 0 Then
            DisableSound()
            AltYaziIndi = False
            WebBrowser1.Navigate(lst_altyazilar.SelectedItems(0).Tag)
        End If
    End Sub


    Private Sub mnu_cikis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_cikis.Click
        End
    End Sub
End Class
