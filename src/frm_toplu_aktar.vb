' Lets the user pick a folder, finds the video files under it, and imports the checked ones as new
' rows in tblMovies. Browsing calls GetFiles, which walks the tree through ProcessDirectory and
' ProcessFile and adds each file that IsVideoFile accepts to ListView1. The import button then
' passes each checked item to FilmKaydet, which builds a media report and a running time in
' minutes and hands both to FilmEkle for the insert. Bulunan counts files found in the current
' scan, and Aktarilan counts inserted rows.
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Public Class frm_toplu_aktar
    ''' <summary>
    ''' Aktarilan is never reset in this form, so it keeps counting for as long as the form instance
    ''' lives.
    ''' </summary>
    Dim Aktarilan As Integer
    Dim Bulunan As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A cancelled dialog leaves the list as it is.
        If fBrowser.ShowDialog() <> DialogResult.OK Then Exit Sub
        ListView1.Items.Clear()
        ' Reset so the count shown afterwards covers only this scan.
        Bulunan = 0
        txt_path.Text = fBrowser.SelectedPath
        lbl_loading.Visible = True
        lbl_comment.Text = "Klasörler taranıyor..."
        ' The scan runs on the UI thread and ends before the next line runs, so the label is
        ' hidden again only after the whole tree has been walked.
        GetFiles(txt_path.Text)
        lbl_loading.Visible = False
        lbl_comment.Text = Bulunan & " adet dosya bulundu"
    End Sub

    Private Sub fBrowser_HelpRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fBrowser.HelpRequest

    End Sub

    Private Sub GetFiles(ByVal path As String)
        ' A path that is neither an existing file nor a directory adds nothing, so the count stays
        ' 0.
        If File.Exists(path) Then
            ' This path is a file
            ProcessFile(path)
        ElseIf Directory.Exists(path) Then
            ' This path is a directory
            ProcessDirectory(path)
        End If

    End Sub

    ' Process all files in the directory passed in, recurse on any directories
    ' that are found, and process the files they contain.
    Private Sub ProcessDirectory(ByVal targetDirectory As String)
        ' Process the list of files found in the directory.
        Try
            ' If listing this directory throws, the empty Catch ends this directory's scan,
            ' including its subdirectories, while sibling directories are still scanned by the
            ' caller's loop.
            Dim FileEntries() As String = Directory.GetFiles(targetDirectory)
            ' A directory's own files are listed before its subdirectories, so the list comes out
            ' depth-first.
            For Each FileName As String In FileEntries
                ProcessFile(FileName)
                ' Handles pending window messages so the list and labels repaint while a large
                ' tree is scanned.
                Application.DoEvents()
            Next
            ' Recurse into subdirectories of this directory.
            Dim SubdirectoryEntries() As String = Directory.GetDirectories(targetDirectory)
            For Each SubDir As String In SubdirectoryEntries
                ProcessDirectory(SubDir)
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ProcessFile(ByVal path As String)
        Try
            ' Only accepted files are listed and counted. Any exception is swallowed, so one bad
            ' path does not stop the scan.
            If IsVideoFile(path) = True Then
                ListView1.Items.Add(path)
                Bulunan += 1
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm_toplu_aktar_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

    End Sub

    Private Sub frm_toplu_aktar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lst_dosya.Width = ListView1.Width - 20
    End Sub

    ''' <summary>
    ''' Matching is on the extension alone. Path.GetExtension keeps the dot, LCase turns ".AVI" into
    ''' ".avi", and the result then passes through TurkcetoEnglish before the comparison. A name
    ''' with no extension gives an empty string, which matches nothing.
    ''' </summary>
    Function IsVideoFile(ByVal DosyaAdi As String) As Boolean
        Dim Uzanti As String = Path.GetExtension(DosyaAdi)
        Dim SadeUzanti As String = TurkcetoEnglish(LCase(Uzanti))
        Dim BulunanDosya As Boolean
        If SadeUzanti = ".avi" Or SadeUzanti = ".ts" Or SadeUzanti = ".og" Or SadeUzanti = ".ogm" Or SadeUzanti = ".ogg" Or SadeUzanti = ".divx" Or SadeUzanti = ".wmv" Or SadeUzanti = ".mpg" Or SadeUzanti = ".mov" Or SadeUzanti = ".dat" Or SadeUzanti = ".vob" Or SadeUzanti = ".asf" Or SadeUzanti = ".rm" Or SadeUzanti = ".ra" Or SadeUzanti = ".rmvb" Or SadeUzanti = ".flv" Or SadeUzanti = ".mpeg" Or SadeUzanti = ".mkv" Or SadeUzanti = ".mp4" Or SadeUzanti = ".vob" Then
            BulunanDosya = True
        End If
        lbl_loading.Visible = True
        Return BulunanDosya
    End Function

    Private Sub btn_tumunu_sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tumunu_sec.Click
        Dim i As Integer
        For i = 0 To ListView1.Items.Count - 1
            ListView1.Items.Item(i).Checked = True
        Next
    End Sub

    Private Sub btn_secimi_kaldir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_secimi_kaldir.Click
        Dim i As Integer
        For i = 0 To ListView1.Items.Count - 1
            ListView1.Items.Item(i).Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Builds a text report from the mi calls, a running time in minutes, and then inserts the file
    ''' unless skipping is on and the file is already stored.
    ''' </summary>
    Public Sub FilmKaydet(ByVal FilmDosyasi As String)
        Dim DosyaBoyutu As Long
        Dim mi As New mediainfo
        mi.Open(FilmDosyasi)
        Dim Video As String
        Dim Suresi() As String
        Dim Dakika As Integer
        Try
            Dim Dosya As New FileInfo(FilmDosyasi)
            ' This holds the size in bytes.
            DosyaBoyutu = Dosya.Length
        Catch Ex As Exception
            ' If the size cannot be read, 0 is used, so the report still gets built.
            DosyaBoyutu = 0
        End Try
        Video += "-------- Video --------" & vbCrLf
        Video += "Dosya Boyutu : " & FormatFileSize(DosyaBoyutu) & vbCrLf
        Video += "Türü : " & mi.Get_(StreamKind.Visual, 0, "Format", InfoKind.Text, InfoKind.Name) & vbCrLf
        Video += "Codec : " & mi.Get_(StreamKind.Visual, 0, "CodecID", InfoKind.Text, InfoKind.Name) & vbCrLf
        Video += "Bitrate : " & mi.Get_(StreamKind.Visual, 0, "BitRate/String", InfoKind.Text, InfoKind.Name) & vbCrLf
        Video += "Görüntü Oranı : " & mi.Get_(StreamKind.Visual, 0, "AspectRatio", InfoKind.Text, InfoKind.Name) & vbCrLf
        Video += "Görüntü Oranı 2 : " & mi.Get_(StreamKind.Visual, 0, "DisplayAspectRatio/String", InfoKind.Text, InfoKind.Name) & vbCrLf
        Video += "Süre : " & mi.Get_(StreamKind.Visual, 0, "Duration/String", InfoKind.Text, InfoKind.Name) & vbCrLf
        Video += "Çözünürlük : " & mi.Get_(StreamKind.Visual, 0, "Width", InfoKind.Text, InfoKind.Name) & "x" & mi.Get_(StreamKind.Visual, 0, "Height", InfoKind.Text, InfoKind.Name) & vbCrLf
        Video += "FPS : " & mi.Get_(StreamKind.Visual, 0, "FrameRate", InfoKind.Text, InfoKind.Name) & vbCrLf & vbCrLf
        Video += "-------- Ses --------" & vbCrLf
        Video += "Format : " & mi.Get_(StreamKind.Audio, 0, "Format", InfoKind.Text, InfoKind.Name) & vbCrLf
        Video += "Codec : " & mi.Get_(StreamKind.Audio, 0, "Codec", InfoKind.Text, InfoKind.Name) & vbCrLf
        Video += "Bitrate : " & mi.Get_(StreamKind.Audio, 0, "BitRate/String", InfoKind.Text, InfoKind.Name) & vbCrLf
        ' FilmEkle reads this text box back for movie_file_details, so it must be filled before
        ' FilmEkle runs.
        Form1.txt_movie_info.Text = Video
        ' For a value such as 01:32:55.120, splitting on ":" gives three parts.
        Suresi = Split(mi.Get_(StreamKind.Visual, 0, "Duration/String3", InfoKind.Text, InfoKind.Name), ":")
        mi.Close()
        ' With at least three parts, the example gives 1*60+32 = 92, and Val("55.120") is above
        ' 50, so the result is 93. Fewer parts give 0 minutes.
        If UBound(Suresi) > 1 Then
            Dakika = Int(Suresi(0)) * 60 + Int(Suresi(1))
            If Val(Suresi(2)) > 50 Then
                Dakika += 1
            End If
        Else
            Dakika = 0
        End If
        If chk_arsivdekileri_atla.CheckState = CheckState.Checked Then
            ' The file path goes through StringTemizle here, just as FilmEkle does before storing
            ' it, so both sides of the comparison are in the same form.
            Cmd.CommandText = "select count(*) as TOTAL from tblMovies where movie_file=?"
            Dim VeriOku As OleDbDataReader
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("?", StringTemizle(FilmDosyasi))
            Try
                VeriOku = Cmd.ExecuteReader()
            Finally
                ' Clearing in Finally leaves no parameter on Cmd for its next use, whether or not
                ' the reader opened.
                Cmd.Parameters.Clear()
            End Try
            VeriOku.Read()
            ' A count of zero means no row has this file yet, so only then is it inserted and
            ' counted.
            If VeriOku("TOTAL") = 0 Then
                FilmEkle(FilmDosyasi, Dakika)
                Aktarilan += 1
            End If
            ' The reader is closed here, after the count is read and any insert has been made.
            VeriOku.Close()
        Else
            FilmEkle(FilmDosyasi, Dakika)
            Aktarilan += 1
        End If

    End Sub

    Private Sub FilmEkle(ByVal FilmDosyasi As String, ByVal Dakika As Integer)
        ' OleDb fills ? placeholders by position. The six values added below must stay in this
        ' order: original name, Turkish name, movie_date, movie_file, movie_file_details,
        ' movie_record_date. Dakika is an Integer and goes straight into the SQL text.
        Cmd2.CommandText = "INSERT INTO tblMovies(movie_imdb_id,movie_original_name,movie_turkish_name,movie_category,movie_type,movie_director,movie_script_writer,movie_language,movie_country,movie_date,movie_year,movie_imdb_rate,movie_imdb_rate_count,movie_time,movie_cast,movie_file,movie_image,movie_english_topic,movie_turkish_topic,movie_file_details,movie_record_date) values(0,?,?,'1','','','','','',?,'0','0','0'," & Dakika & ",'0',?,'0','','',?,?)"
        Cmd2.Parameters.Clear()
        ' Both name columns start as the file name without its extension.
        Cmd2.Parameters.AddWithValue("?", StringTemizle(Path.GetFileNameWithoutExtension(FilmDosyasi)))
        Cmd2.Parameters.AddWithValue("?", StringTemizle(Path.GetFileNameWithoutExtension(FilmDosyasi)))
        Cmd2.Parameters.AddWithValue("?", Date.Today.ToString)
        Cmd2.Parameters.AddWithValue("?", StringTemizle(FilmDosyasi))
        Cmd2.Parameters.AddWithValue("?", StringTemizle(Form1.txt_movie_info.Text))
        Cmd2.Parameters.AddWithValue("?", Date.Today.ToString)
        Try
            Cmd2.ExecuteNonQuery()
        Finally
            ' Parameters are cleared even if the insert throws, so Cmd2 starts empty next time.
            Cmd2.Parameters.Clear()
        End Try
    End Sub

    Private Sub btn_secilekleri_aktar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_secilekleri_aktar.Click
        If ListView1.CheckedItems.Count = 0 Then
            MsgBox("Hiçbir dosya aktarım için seçilmedi!", MsgBoxStyle.Information, "Seçim Yapılmadı")
            Exit Sub
        End If
        ' Off until the form closes, so a second click can't start the import again.
        btn_secilekleri_aktar.Enabled = False
        lbl_loading.Visible = True
        lbl_comment.Text = "Kayıtlar aktarılıyor..."
        Dim i As Integer
        ' Goes through every item by index and imports only the checked ones, in list order.
        For i = 0 To ListView1.Items.Count - 1
            ' Keeps the progress label repainting between files.
            Application.DoEvents()
            If ListView1.Items(i).Checked = True Then
                FilmKaydet(ListView1.Items(i).Text)
                lbl_comment.Text = Aktarilan & " adet kayıt başarıyla aktarıldı"
            End If
        Next
        lbl_loading.Visible = False
        lbl_comment.Text = Aktarilan & " adet kayıt başarıyla aktarıldı"
        If ToplamHata = 0 Then
            MsgBox(Aktarilan & " adet kayıt aktarıldı, aktarılan kayıtların bilgilerini güncellemeden ayrıntıları görünmeyecek!", MsgBoxStyle.Information, "Aktarım Tamamlandı")
        Else
            MsgBox(Aktarilan & " adet kayıt aktarıldı, " & ToplamHata & " adet video dosyası aktarılamadı, aktarılan kayıtların bilgilerini güncellemeden ayrıntıları görünmeyecek!", MsgBoxStyle.Information, "Aktarım Tamamlandı")
        End If
        ' Form1.VideoListesi is called before this form closes.
        Form1.VideoListesi()
        Me.Close()
    End Sub
End Class
