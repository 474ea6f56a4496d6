' Handlers on the main movie form for editing, searching, browsing and exporting the movie
' catalogue, plus a cast list that supports in-place editing. Search text typed into txt_search or
' taken from a clicked cast row is stored in the shared SearchText and SearchIMDBId, which
' VideoListesi and the Excel export both use to filter tblMovies. Gorunum is set by the two view
' menus and also stored in tblConfig; it decides which subitem of a lst_movie row holds the title.
' The IMDb info and search paths both open frm_browsing after setting URLYon. Editing a cast cell
' goes through a double-click that places TextBox1 over the cell, followed by a key press and then
' LostFocus, which commits or discards the text.
Imports System.Data.OleDb
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With a stored IMDb id, opens that title's page directly. Otherwise it builds an IMDb search
    ''' from the selected movie's name. Both paths read lst_movie.SelectedItems(0), so a row must be
    ''' selected; mnu_sag_tik_Opening disables this item when none is.
    ''' </summary>
    Private Sub mnu_bilgileri_guncelle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_bilgileri_guncelle.Click

        Dim ArananKisim As String

        Dim ArananIsim As String
        Dim Parcalar() As String
        Dim I As Integer

        If (txt_imdb_id.Text <> "0") And (txt_imdb_id.Text <> "") Then
            ' URLYon records which of the two paths was taken, and it is set before frm_browsing
            ' is shown.
            URLYon = "Info"
            frm_browsing.Show()
            ' The name box, button and list on frm_browsing are disabled, so only the navigated
            ' page changes on this path.
            frm_browsing.txt_movie_name.Enabled = False
            frm_browsing.Button1.Enabled = False
            frm_browsing.ListView1.Enabled = False
            frm_browsing.PictureBox1.Image = pic_movie.Image

            ' The subitem layout depends on the view. In "Detay" the name is at 2. Otherwise
            ' subitem 0 holds a multi-line caption. The id is at 13 in both.
            If Gorunum = "Detay" Then

                frm_browsing.txt_movie_name.Text = lst_movie.SelectedItems(0).SubItems(2).Text
                frm_browsing.ListView1.Items.Add(lst_movie.SelectedItems(0).SubItems(2).Text)
                frm_browsing.WebBrowser1.Navigate("http://www.imdb.com/title/tt" & lst_movie.SelectedItems(0).SubItems(13).Text & "/")

            Else
                frm_browsing.txt_movie_name.Text = Replace(lst_movie.SelectedItems(0).SubItems(0).Text, vbCrLf, "-")
                frm_browsing.ListView1.Items.Add(Replace(lst_movie.SelectedItems(0).SubItems(0).Text, vbCrLf, "-"))
                frm_browsing.WebBrowser1.Navigate("http://www.imdb.com/title/tt" & lst_movie.SelectedItems(0).SubItems(13).Text & "/")

            End If

        Else
            If Gorunum = "Detay" Then
                ArananKisim = lst_movie.SelectedItems(0).SubItems(2).Text
            Else
                ' Takes the caption after its first line break, or the whole caption without one.
                ArananKisim = Mid(lst_movie.SelectedItems(0).SubItems(0).Text, InStr(lst_movie.SelectedItems(0).SubItems(0).Text, vbCrLf) + 1).Trim()
            End If

            ' Dots become spaces, so dotted names such as file names split into words. The second
            ' call runs TurkcetoEnglish again on text it has already converted.
            ArananKisim = Replace(StringModul.TurkcetoEnglish(ArananKisim), ".", " ")
            ArananKisim = Replace(StringModul.TurkcetoEnglish(ArananKisim), "´", "'")
            Parcalar = Split(ArananKisim, " ")

            ' Words are escaped and joined with "+" for the query string, leaving a trailing "+".
            ' "The.Matrix" becomes "The+Matrix+".
            For I = 0 To UBound(Parcalar)
                ' ArananIsim begins as Nothing, which VB concatenation treats as an empty string,
                ' so the first word needs no special case.
                ArananIsim = ArananIsim & Uri.EscapeDataString(Parcalar(I)) & "+"
            Next

            URLYon = "Search"
            frm_browsing.Show()
            ' The box shows the cleaned, space-separated name and not the escaped query.
            frm_browsing.txt_movie_name.Text = ArananKisim
            frm_browsing.WebBrowser1.Navigate("http://www.imdb.com/find?q=" & ArananIsim & "&s=all")
        End If

    End Sub

    ''' <summary>
    ''' Enables or disables the context-menu items each time the menu opens. With no selection,
    ''' every listed item is disabled. With a selection, every item is enabled, and then the
    ''' trailer, sözlük and name-update items are disabled again when txt_imdb_id is empty or 0.
    ''' </summary>
    Private Sub mnu_sag_tik_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnu_sag_tik.Opening

        If lst_movie.SelectedItems.Count = 0 Then
            mnu_bilgileri_guncelle.Enabled = False
            mnu_dosya_konumu.Enabled = False
            mnu_duzenle.Enabled = False
            mnu_duzenle_2.Enabled = False
            mnu_sil_2.Enabled = False
            mnu_kaydet.Enabled = False
            mnu_sil.Enabled = False
            mnu_kapak_resmi.Enabled = False
            mnu_fragman_izle.Enabled = False
            mnu_imbd_linki_ile_guncelle.Enabled = False
            mnu_yurut.Enabled = False
            mnu_eksi_sozluk_oku.Enabled = False
            mnu_isim_ile_guncelle.Enabled = False

        Else
            mnu_bilgileri_guncelle.Enabled = True
            mnu_dosya_konumu.Enabled = True
            mnu_duzenle.Enabled = True
            mnu_sil.Enabled = True
            mnu_duzenle_2.Enabled = True
            mnu_sil_2.Enabled = True
            mnu_kaydet.Enabled = True
            mnu_kapak_resmi.Enabled = True
            mnu_fragman_izle.Enabled = True
            mnu_imbd_linki_ile_guncelle.Enabled = True
            mnu_yurut.Enabled = True
            mnu_eksi_sozluk_oku.Enabled = True

            ' The "" test is checked first, and OrElse stops there, so an empty box is never
            ' compared with the number 0.
            If txt_imdb_id.Text = "" OrElse txt_imdb_id.Text = 0 Then
                mnu_fragman_izle.Enabled = False
                mnu_eksi_sozluk_oku.Enabled = False

            Else
                mnu_fragman_izle.Enabled = True
                mnu_eksi_sozluk_oku.Enabled = True

            End If

            If txt_imdb_id.Text = "" OrElse txt_imdb_id.Text = 0 Then
                mnu_isim_ile_guncelle.Enabled = False
                ' This is the last step of the handler, so Exit Sub only returns early. The menu
                ' still opens.
                Exit Sub

            Else
                mnu_isim_ile_guncelle.Enabled = True
            End If

        End If

    End Sub

    Private Sub mnu_dosya_konumu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_dosya_konumu.Click

        ' The movie's folder is taken from the first entry in lst_movie_files. The quotes around
        ' the path keep a folder with spaces as a single argument to explorer.
        Dim info As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(lst_movie_files.Items.Item(0).Text)
        Dim fileLoc As String = info.DirectoryName
        Process.Start("explorer.exe", """" & fileLoc & """")

    End Sub

    Private Sub mnu_sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_sil.Click
        FilmSil()
    End Sub

    Private Sub btn_klasor_ekle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_klasor_ekle.Click
        frm_toplu_aktar.Show()
    End Sub

    ''' <summary>
    ''' Edit mode is allowed only once a record is loaded, which is when txt_movie_record_id is
    ''' non-empty. mnu_duzenle_2_Click repeats the same steps.
    ''' </summary>
    Private Sub btn_duzenle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_duzenle.Click

        If txt_movie_record_id.Text <> "" Then
            btn_kaydet.Enabled = True
            mnu_kaydet.Enabled = True

            btn_icerik_temizle.Enabled = True
            DuzenlemeAc()
        End If

    End Sub

    ''' <summary>
    ''' Makes the detail fields writable and enables cmb_type. Setting lst_cast.LabelEdit also
    ''' switches the cast list from search-on-click to cell editing, since lst_cast_Click and
    ''' lst_cast_MouseDoubleClick both test it.
    ''' </summary>
    Public Sub DuzenlemeAc()

        txt_orijinal_isim.ReadOnly = False
        txt_turkce_isim.ReadOnly = False
        txt_ingilizce_konu.ReadOnly = False
        txt_turkce_konu.ReadOnly = False

        txt_yonetmen.ReadOnly = False
        txt_senaryo.ReadOnly = False

        txt_kategori.ReadOnly = False
        txt_yil.ReadOnly = False
        txt_vizyon_tarihi.ReadOnly = False
        txt_orijinal_dili.ReadOnly = False

        txt_ulke.ReadOnly = False
        txt_imdb_id.ReadOnly = False
        txt_imdb_oylama.ReadOnly = False
        txt_imdb_puan.ReadOnly = False
        txt_notlar.ReadOnly = False

        cmb_type.Enabled = True
        lst_cast.LabelEdit = True


    End Sub

    Private Sub mnu_dosyadan_ekle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_dosyadan_ekle.Click
        ' ElleEkle is cleared before DosyadanEkle runs, so that routine sees this as the
        ' add-from-file path.
        ElleEkle = False
        DosyadanEkle()
    End Sub

    Private Sub mnu_klasorden_ekle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_klasorden_ekle.Click
        frm_toplu_aktar.Show()
    End Sub

    Private Sub mnu_kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_kaydet.Click
        ' The menu item reuses the save button's handler unchanged.
        btn_kaydet_Click(sender, e)

    End Sub

    Private Sub mnu_duzenle_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_duzenle_2.Click
        If txt_movie_record_id.Text <> "" Then
            btn_kaydet.Enabled = True
            mnu_kaydet.Enabled = True
            btn_icerik_temizle.Enabled = True
            DuzenlemeAc()
        End If

    End Sub

    Private Sub mnu_sil_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_sil_2.Click
        FilmSil()
    End Sub

    ''' <summary>
    ''' Selects and scrolls to a random movie. Randomize seeds Rnd from the timer. Rnd is in [0,1),
    ''' so Int(Rnd()*Count) lies in 0..Count-1; with 5 items and Rnd 0.87 that is Int(4.35) = 4.
    ''' Focus goes to the list first, so the selection is shown as active.
    ''' </summary>
    Private Sub btn_rastgele_sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_rastgele_sec.Click
        Dim RandomIndex As Integer
        Randomize()
        If lst_movie.Items.Count > 0 Then
            lst_movie.Focus()
            RandomIndex = Int(Rnd() * lst_movie.Items.Count)
            If RandomIndex >= 0 Then lst_movie.Items(RandomIndex).Selected = True
            If RandomIndex >= 0 Then lst_movie.Items(RandomIndex).Focused = True
            lst_movie.Items(RandomIndex).EnsureVisible()
        End If
    End Sub

    Private Sub txt_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_search.Click

    End Sub

    ''' <summary>
    ''' Enter runs a search. SonEklenenID is reset first. AramaYapiliyor is true only while a
    ''' non-empty search runs, and it is cleared afterwards even if no search took place.
    ''' </summary>
    Private Sub txt_search_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_search.KeyPress
        If e.KeyChar = Chr(13) Then
            SonEklenenID = 0

            If txt_search.Text <> "" Then
                AramaYapiliyor = True
            End If

            ' While Musait is not True, the Enter key does nothing beyond the flag changes.
            If Musait = True Then

                If txt_search.Text <> "" Then
                    ' Apostrophes are replaced with ´ before the text goes into the SQL filter
                    ' that VideoListesi and the Excel export build.
                    SearchText = Replace(txt_search.Text, "'", "´")

                    ' All-digit text also matches movie_imdb_id through an extra OR clause. For
                    ' example, "133093" adds " or movie_imdb_id='133093'".
                    If IsNumeric(SearchText) Then SearchIMDBId = " or movie_imdb_id='" & SearchText & "'" Else SearchIMDBId = ""

                    VideoListesi()
                Else
                    ' Empty text clears both filters, so VideoListesi lists every movie.
                    SearchText = ""
                    SearchIMDBId = ""
                    VideoListesi()

                End If

            End If

            AramaYapiliyor = False

        End If
    End Sub


    Private Sub txt_search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged

    End Sub

    ''' <summary>
    ''' Fills lst_cast from data.xml in the application folder, with one row per
    ''' TestCricketBowlers/Bowler element. Columns are name, country, Runs, Wickets and a "0.00"
    ''' placeholder that CalculateAverage then overwrites. The XmlDocument is kept in xmlDoc so
    ''' SaveXMLChanges can edit and save the same tree.
    ''' </summary>
    Private Sub LoadXMLDocument()

        xmlDoc = New System.Xml.XmlDocument
        xmlDoc.Load(My.Application.Info.DirectoryPath & "\data.xml")

        Dim li As ListViewItem

        For Each xtNode As System.Xml.XmlElement In xmlDoc.SelectNodes("TestCricketBowlers/Bowler")

            li = lst_cast.Items.Add(xtNode.GetAttribute("name"))

            li.SubItems.Add(xtNode.GetAttribute("country"))

            ' "#,###0" adds group separators, so 1234 is shown as "1,234". CalculateAverage later
            ' reads this text back with CInt.
            li.SubItems.Add(CInt(xtNode.SelectSingleNode("Runs").InnerText).ToString("#,###0"))

            li.SubItems.Add(CInt(xtNode.SelectSingleNode("Wickets").InnerText).ToString("#,###0"))

            li.SubItems.Add("0.00")

        Next

        CalculateAverage()


    End Sub

    ''' <summary>
    ''' Sets the text of child element ChangeProperty (such as "Runs") on the Bowler whose name
    ''' attribute equals BowlerName, and then saves the whole document back to data.xml. With no
    ''' matching Bowler, SelectSingleNode returns Nothing and the next line throws.
    ''' </summary>
    Private Sub SaveXMLChanges(ByVal BowlerName As String, ByVal ChangeProperty As String, ByVal ChangeValue As Object)

        Dim xnUpdate As System.Xml.XmlElement = xmlDoc.SelectSingleNode("TestCricketBowlers/Bowler[@name=""" & BowlerName & """]")

        xnUpdate.SelectSingleNode(ChangeProperty).InnerText = ChangeValue

        xmlDoc.Save(My.Application.Info.DirectoryPath & "\data.xml")

    End Sub

    ''' <summary>
    ''' Writes runs divided by wickets into subitem 4. For example, 1234 / 56 = 22.0357, shown as
    ''' "22.04". No wickets gives "0.00".
    ''' </summary>
    Private Sub CalculateAverage()

        Dim dblAverage As Decimal

        For Each li As ListViewItem In lst_cast.Items

            ' Runs and wickets are read back from the displayed text and not from the XML, so
            ' edited cells count once they are written to the subitems.
            Dim Runs As Integer = CInt(li.SubItems(2).Text)

            Dim Wickets As Integer = CInt(li.SubItems(3).Text)

            If Wickets <> 0 Then dblAverage = CDec(CDbl(Runs) / CDbl(Wickets)) Else dblAverage = 0

            li.SubItems(4).Text = dblAverage.ToString("#,###0.00")

        Next

    End Sub

    ''' <summary>
    ''' While the cast list is not in edit mode, clicking a row searches movies by that row's
    ''' subitem 1 and copies the text into txt_search. The steps mirror txt_search_KeyPress.
    ''' </summary>
    Private Sub lst_cast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_cast.Click

        If lst_cast.LabelEdit = False Then
            SonEklenenID = 0

            If txt_search.Text <> "" Then
                AramaYapiliyor = True
            End If

            If Musait = True Then
                If lst_cast.SelectedItems.Count > 0 Then
                    SearchText = Replace(lst_cast.SelectedItems(0).SubItems(1).Text, "'", "´")
                    txt_search.Text = SearchText
                    If IsNumeric(SearchText) Then SearchIMDBId = " or movie_imdb_id='" & SearchText & "'" Else SearchIMDBId = ""
                    VideoListesi()
                End If
            End If

            AramaYapiliyor = False
        End If

    End Sub

    ''' <summary>
    ''' F2 starts editing subitem 2 of the selected row. Without a selection, the key is ignored.
    ''' </summary>
    Private Sub lst_cast_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_cast.KeyDown
        If lst_cast.SelectedItems.Count = 0 Then Exit Sub

        Select Case e.KeyCode

            Case Keys.F2

                e.Handled = True
                BeginEditListItem(lst_cast.SelectedItems(0), 2)
            Case Else

                ' Do nothing.
        End Select

    End Sub

    ''' <summary>
    ''' Only in edit mode, starts editing the cell under the pointer. Subitem 0 uses the ListView's
    ''' own label edit. Subitems 1 to 3 get TextBox1 placed over the cell, and other columns are
    ''' ignored. CurrentItem and CurrentSB keep the target cell for TextBox1_LostFocus.
    ''' </summary>
    Private Sub lst_cast_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lst_cast.MouseDoubleClick

        If lst_cast.LabelEdit = True Then

            CurrentItem = lst_cast.GetItemAt(e.X, e.Y)

            If (CurrentItem Is Nothing) Then Exit Sub

            CurrentSB = CurrentItem.GetSubItemAt(e.X, e.Y)

            Dim i As Integer = CurrentItem.SubItems.IndexOf(CurrentSB)

            Select Case i
                Case 0, 1, 2, 3

                    'allow editing of subitem
                Case Else
                    Exit Sub
            End Select

            ' check if it is the first subitem
            If (i = 0) Then
                CurrentItem.BeginEdit()
                Exit Sub
            End If
            ' Begin editing

            ' show text box
            Dim x As Integer = CurrentSB.Bounds.Left + 2
            ' Subitem bounds are relative to lst_cast, so the list's Left and Top are added to
            ' place TextBox1 over the cell. The x value is moved 2 pixels right and keeps the full
            ' cell width.
            Dim w As Integer = CurrentSB.Bounds.Width
            With Me.TextBox1

                .SetBounds(x + lst_cast.Left, CurrentSB.Bounds.Top + lst_cast.Top, w, CurrentSB.Bounds.Height)
                .Text = CurrentSB.Text

                .Show()

                .Focus()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Return commits and Escape cancels. Both only set bCancelEdit, hide the box and move the
    ''' focus to the list, so that LostFocus applies the result. (Windows moves the focus when the
    ''' box is hidden; Mono doesn't.)
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        Select Case e.KeyChar
            Case ChrW(Keys.Return)

                bCancelEdit = False
                e.Handled = True
                TextBox1.Hide()
                lst_cast.Focus()
            Case ChrW(Keys.Escape)
                bCancelEdit = True
                e.Handled = True
                TextBox1.Hide()
                lst_cast.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Applies or drops the edit. A non-cancelled edit with non-blank text is written into
    ''' CurrentSB. Blank text leaves the cell as it was. After a cancel, bCancelEdit is reset here
    ''' so the next edit commits by default.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus

        TextBox1.Hide()

        If Not bCancelEdit Then
            If TextBox1.Text.Trim() <> "" Then

                CurrentSB.Text = TextBox1.Text
                Dim i As Integer = CurrentItem.SubItems.IndexOf(CurrentSB)

                Dim strValueName As String
                ' Subitem 2 maps to the "Runs" element and subitems 1 and 3 map to "Wickets", the
                ' element names that SaveXMLChanges takes as ChangeProperty.
                If i = 2 Then
                    strValueName = "Runs"
                Else
                    strValueName = "Wickets"
                End If

            End If
        Else
            bCancelEdit = False
        End If
        lst_cast.Focus()

    End Sub

    ''' <summary>
    ''' Starts an edit from the keyboard by building a double-click event at the subitem's top-left
    ''' corner and passing it to the double-click handler. That handler finds the cell at that
    ''' point, so the same LabelEdit and column checks apply.
    ''' </summary>
    Private Sub BeginEditListItem(ByVal iTm As ListViewItem, ByVal SubItemIndex As Integer)

        Dim pt As Point = iTm.SubItems(SubItemIndex).Bounds.Location
        Dim mouseE As System.Windows.Forms.MouseEventArgs = New MouseEventArgs(MouseButtons.Left, 2, pt.X, pt.Y, 0)

        lst_cast_MouseDoubleClick(Me.lst_cast, mouseE)

    End Sub

    Private Sub lst_cast_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_cast.SelectedIndexChanged

    End Sub

    Private Sub mnu_vitrin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_vitrin.Click
        Gorunum = "Vitrin"
        lst_movie.View = View.LargeIcon
        ' The chosen view is stored in tblConfig, with 2 for Vitrin and 1 for Detay, through the
        ' shared Cmd. VideoListesi then rebuilds the list for the new Gorunum layout.
        Cmd.CommandText = "update tblConfig set config_view=2"
        Cmd.ExecuteNonQuery()
        VideoListesi()
    End Sub

    Private Sub mnu_detayli_liste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_detayli_liste.Click
        Gorunum = "Detay"
        lst_movie.View = View.Details
        Cmd.CommandText = "update tblConfig set config_view=1"
        Cmd.ExecuteNonQuery()
        VideoListesi()

    End Sub

    Private Sub btn_panel2_hide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_panel2_hide.Click
        ' Setting SplitterDistance to the form's height pushes the splitter to the end and hides
        ' panel 2. The two buttons swap visibility so that only one is shown at a time.
        SplitContainer1.SplitterDistance = Me.Height
        btn_panel2_visible.Visible = True
        btn_panel2_hide.Visible = False
    End Sub

    Private Sub btn_panel2_visible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_panel2_visible.Click
        ' Showing the panel again always restores the splitter to 280, not to its earlier
        ' position.
        SplitContainer1.SplitterDistance = 280
        btn_panel2_visible.Visible = False
        btn_panel2_hide.Visible = True
    End Sub

    ''' <summary>
    ''' The cover-image form opens only when an IMDb id is set. Otherwise a message asks for one.
    ''' </summary>
    Private Sub pic_movie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_movie.Click
        If (txt_imdb_id.Text <> "0") And (txt_imdb_id.Text <> "") Then
            frm_get_images.Show()
        Else
            MsgBox("Kapak resmini değiştirmeden önce, Lütfen IMDB ID'sini giriniz", MsgBoxStyle.Information, "IMDB Bilgileri Geçersiz")
        End If
    End Sub

    Private Sub mnu_kapak_resmi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_kapak_resmi.Click
        If (txt_imdb_id.Text <> "") AndAlso (txt_imdb_id.Text <> 0) Then
            frm_get_images.Show()
        Else
            MsgBox("Kapak resmini değiştirmeden önce, Lütfen IMDB ID'sini giriniz", MsgBoxStyle.Information, "IMDB Bilgileri Geçersiz")
        End If
    End Sub

    Private Sub btn_icerik_temizle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_icerik_temizle.Click
        ' Temizle is True only while Alanlari_Temizle runs. The button then stays disabled until
        ' an edit action enables it again.
        Temizle = True
        Alanlari_Temizle()
        btn_icerik_temizle.Enabled = False
        Temizle = False
    End Sub

    Private Sub chk_izlendi_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_izlendi.CheckStateChanged

    End Sub

    ''' <summary>
    ''' Stores the watched flag for the loaded record as '1' or '0' in tblMovies and mirrors it on
    ''' the list row's checkbox. Any exception, such as a non-numeric record id or a bad index, is
    ''' caught and ignored without a message.
    ''' </summary>
    Private Sub chk_izlendi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_izlendi.Click
        Try
            If lst_movie.Items.Count > 0 Then
                If chk_izlendi.Checked = True Then

                    Cmd.CommandText = "update tblMovies set movie_watched='1' where movie_id=" & CLng(txt_movie_record_id.Text)
                    Cmd.ExecuteNonQuery()

                    ' BeginUpdate and EndUpdate group the checkbox and focus changes into a single
                    ' repaint. The row is found as SelectedItems(SonSecilen), so SonSecilen must
                    ' be a valid index into the current selection.
                    lst_movie.BeginUpdate()
                    lst_movie.SelectedItems(SonSecilen).Checked = True
                    lst_movie.SelectedItems(SonSecilen).Focused = True
                    lst_movie.Focus()
                    lst_movie.EndUpdate()
                Else

                    Cmd.CommandText = "update tblMovies set movie_watched='0' where movie_id=" & CLng(txt_movie_record_id.Text)
                    Cmd.ExecuteNonQuery()

                    lst_movie.BeginUpdate()
                    lst_movie.SelectedItems(SonSecilen).Checked = False
                    lst_movie.SelectedItems(SonSecilen).Focused = True
                    lst_movie.Focus()
                    lst_movie.EndUpdate()
                End If



            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Exports the movies that match the current search to Excel. It runs the same filter as the
    ''' list, copies each row into the hidden ListView1 with ClearHTML applied to each field, and
    ''' passes ListView1 to ExcelTransfer.aktarxls. The order of the subitems sets the order of the
    ''' exported columns.
    ''' </summary>
    Private Sub mnu_excele_aktar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_excele_aktar.Click

        Dim sayac As Int32

        frm_excel_transfer.Show()

        ' SearchText and SearchIMDBId are the values last set by a search, so the export matches
        ' what the list shows. The subquery adds the category's type_name as Kategori.
        Cmd.CommandText = "SELECT *,(select type_name from tblTypes where type_id=movie_category) as Kategori from tblMovies where movie_turkish_name like '%" & SearchText & "%' or movie_original_name like '%" & SearchText & "%' or movie_director like '%" & SearchText & "%' or movie_script_writer like '%" & SearchText & "%' or movie_cast like '%" & SearchText & "%'" & SearchIMDBId & " order by movie_turkish_name"

        Dim dr As OleDbDataReader
        ' Cmd is shared with the rest of the form, and the reader is closed before Cmd is used
        ' again.
        dr = Cmd.ExecuteReader

        While dr.Read
            ListView1.Items.Add(dr("movie_imdb_id"))
            ' Rows are addressed by sayac, which counts from 0. This assumes ListView1 starts
            ' empty, and both exits below clear it.
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_original_name").ToString))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_turkish_name").ToString))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_category")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_type")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_director")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_script_writer")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_language")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_country")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_date")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_year")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_imdb_rate")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_imdb_rate_count")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_time")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_cast")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_file")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_image")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_english_topic")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_turkish_topic")))
            ' Line breaks in the file details become commas, so each row stays on one line.
            ListView1.Items.Item(sayac).SubItems.Add(Replace(StringModul.ClearHTML(dr("movie_file_details")), vbCrLf, ","))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_record_date")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_watched")))
            ListView1.Items.Item(sayac).SubItems.Add(StringModul.ClearHTML(dr("movie_note").ToString))
            sayac = sayac + 1
        End While
        dr.Close()

        ' In LargeIcon view the rows are read and then discarded, and the export is refused with a
        ' message.
        If lst_movie.View = View.LargeIcon Then
            ListView1.Items.Clear()
            frm_excel_transfer.Close()
            MsgBox("Excel'e aktarım için lütfen görünüm'ü Vitrin'den Detaylı Listeye çeviriniz!", MsgBoxStyle.Information, "Excel Transfer işlemi Yapılamadı")
            Exit Sub
        End If

        ExcelTransfer.aktarxls(ListView1)

        ListView1.Items.Clear()
        frm_excel_transfer.Close()
        MsgBox("Excel'e Aktarma İşlemi Tamamlandı!", MsgBoxStyle.Information, "İşlem Tamamlandı")

    End Sub
End Class
