' Stand-in for the maker's updater (updater.exe beside the program), which can't be had: it
' updates nothing, it only says that it was started, in a message and in the log that
' ZENDETRA_OPEN_LOG names (default /tmp/zendetra-open.log).
Module Updater
    Sub Main()
        IO.File.AppendAllText(If(Environment.GetEnvironmentVariable("ZENDETRA_OPEN_LOG"), "/tmp/zendetra-open.log"), "updater.exe started" & vbLf)
        Windows.Forms.MessageBox.Show("Güncelleyici başlatıldı.", "Zendetra Güncelleme")
    End Sub
End Module
