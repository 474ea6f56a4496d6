''' <summary>
''' Finds and plays a movie trailer from its IMDB id. FragmanBul opens a trailer page in
''' WebBrowser1, and each completed load is scanned for a link. A "frg_play" marker leads to another
''' navigation. Otherwise a traileraddict or youtube URL is kept in FragmanURL and Timer1 is
''' started. The tick plays that URL in WebBrowser2 and saves it to tblMovies for the movie selected
''' in Form1.lst_movie. DisableSound runs on load and EnableSound on dispose.
''' </summary>
Public Class frm_fragman

    Dim Icerik As String
    Dim FragmanURL As String
    Public Sub FragmanBul(ByVal IMDBID As String)
        Clipboard.SetText("http://www.turkcealtyazi.org/fragman/" & IMDBID & "/index.html")
        WebBrowser1.Navigate("http://www.turkcealtyazi.org/fragman/" & IMDBID & "/index.html")
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' Skip loads that fire before the page is fully complete, so partial text is not parsed.
        If WebBrowser1.ReadyState = WebBrowserReadyState.Complete Then
            Icerik = WebBrowser1.DocumentText

            If InStr(Icerik, "frg_play") > 0 Then
                Dim Ayir As String()
                Ayir = Split(Icerik, "frg_play")
                ' The link runs from character 12 after the marker to 3 characters before
                ' "class=". For example, with "class=" at position 40, characters 12 to 37 are
                ' taken.
                Clipboard.SetText("http://www.turkcealtyazi.org" & Mid(Ayir(1), 12, InStr(Ayir(1), "class=") - 14))
                WebBrowser1.Navigate("http://www.turkcealtyazi.org" & Mid(Ayir(1), 12, InStr(Ayir(1), "class=") - 14))
            Else


                If InStr(Icerik, "http://www.traileraddict.com/") > 0 Then
                    FragmanURL = Mid(Icerik, InStr(Icerik, "http://www.traileraddict.com/"), 38)
                    WebBrowser1.Navigate("about:blank")
                    Timer1.Enabled = True
                End If

                ' If both hosts appear, this youtube URL replaces the traileraddict one.
                If InStr(Icerik, "http://www.youtube.com/") > 0 Then
                    ' The URL ends 2 characters before the following "</param>".
                    FragmanURL = Mid(Icerik, InStr(Icerik, "http://www.youtube.com/"), InStr(Icerik.Substring(InStr(Icerik, "http://www.youtube.com/")), "</param>") - 2)
                    WebBrowser1.Navigate("about:blank")
                    Timer1.Enabled = True
                End If

            End If

        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        WebBrowser1.Stop()
        WebBrowser2.Navigate(FragmanURL)
        lbl_yıkleniyor.Visible = False
        WebBrowser2.Visible = True

        ' Single quotes are doubled for SQL. The first selected list item's Tag supplies movie_id,
        ' so an item must be selected.
        Cmd2.CommandText = "update tblMovies set movie_fragment_url='" & Replace(FragmanURL, "'", "''") & "' where movie_id=" & Form1.lst_movie.SelectedItems(0).Tag
        Cmd2.ExecuteNonQuery()

        ' Disabling the timer here makes the tick run only once per found URL.
        Timer1.Enabled = False
        MaximizeBox = Visible
    End Sub

    Private Sub frm_fragman_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        EnableSound()
    End Sub

    Private Sub frm_fragman_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DisableSound()
        WebBrowser1.ScriptErrorsSuppressed = True
        WebBrowser1.AllowWebBrowserDrop = False
    End Sub

End Class
