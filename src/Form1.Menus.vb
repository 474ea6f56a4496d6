' Handles menu and list events on the main form. It builds search text from a title and opens a
' web address with it, and filters the video list by the clicked category. It also passes a
' selected item's title to the browsing form, and enables the subtitle download item only while a
' subtitle is selected. Category filtering works through the shared fields SearchText,
' SearchIMDBId and AramaYapiliyor, which are set before VideoListesi is called.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub mnu_eksi_sozluk_oku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_eksi_sozluk_oku.Click
        Dim AramaMetni As String
        Dim Parcalar() As String = Split(txt_orijinal_isim.Text, " ")
        Dim i As Integer
        ' Each space-separated word gets a leading plus, so "a b" gives "+a+b". AramaMetni starts
        ' as Nothing, which concatenates as an empty string.
        For i = 0 To UBound(Parcalar)
            AramaMetni = AramaMetni & "+" & Parcalar(i)
        Next

        Ac("http://www.eksisozluk.com/show.asp?t=" + AramaMetni)
    End Sub

    Private Sub mnu_kategori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_kategori.Click

    End Sub

    Private Sub mnu_kategori_DropDownItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnu_kategori.DropDownItemClicked
        SonEklenenID = 0
        ' AramaYapiliyor stays True while VideoListesi runs and is cleared afterwards on both
        ' outer branches.
        If e.ClickedItem.Text <> "" Then
            AramaYapiliyor = True
        End If
        If e.ClickedItem.Text = "Tümü" Then
            SearchText = ""
            SearchIMDBId = ""
            VideoListesi()
            AramaYapiliyor = False
        Else
            ' When Musait is False the list is not refreshed, but the flag is still cleared below.
            If Musait Then
                If e.ClickedItem.Text <> "" Then
                    ' Straight apostrophes are swapped for ´, so "Don't" becomes "Don´t".
                    SearchText = Replace(e.ClickedItem.Text, "'", "´")
                    SearchIMDBId = ""
                    VideoListesi()
                Else
                    SearchText = ""
                    SearchIMDBId = ""
                    VideoListesi()
                End If
            End If

            AramaYapiliyor = False
        End If
    End Sub

    Private Sub chk_izlendi_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_izlendi.CheckedChanged

    End Sub

    Private Sub mnu_isim_ile_guncelle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_isim_ile_guncelle.Click
        Dim Baslik As String
        ' This needs a selected item. Outside "Detay", the title is taken after the first line
        ' break, or is the whole text without one.
        If Gorunum = "Detay" Then
            Baslik = lst_movie.SelectedItems.Item(0).SubItems(2).Text
        Else
            Baslik = Mid(lst_movie.SelectedItems.Item(0).SubItems(0).Text, InStr(lst_movie.SelectedItems.Item(0).SubItems(0).Text, vbCrLf) + 1).Trim()
        End If

        ' Dots become spaces and ´ becomes an apostrophe again, so "Don´t.Stop" ends as "Don't
        ' Stop", apart from any change TurkcetoEnglish makes.
        Baslik = Replace(TurkcetoEnglish(Baslik), ".", " ")
        Baslik = Replace(TurkcetoEnglish(Baslik), "´", "'")
        Dim Metin As String
        Dim Parcalar() As String = Split(Baslik, " ")
        Dim i As Integer
        For i = 0 To UBound(Parcalar)
            Metin = Metin & Parcalar(i) & "+"
        Next
        ' URLYon is set before the browsing form is shown, and the title is written into its name
        ' box after Show.
        URLYon = "Search"
        frm_browsing.Show()
        frm_browsing.txt_movie_name.Text = Baslik

    End Sub

    Private Sub mnu_altyazi_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles mnu_altyazi.Opening
        If lst_altyazilar.SelectedItems.Count > 0 Then
            mnu_altyazi_indir.Enabled = True
        Else
            mnu_altyazi_indir.Enabled = False
        End If
    End Sub
End Class
