''' <summary>
''' Shows the application's product version and a fixed beta label on load, and closes when the
''' button is clicked. Clicking the contact label or the picture hands a mail or web address to Ac.
''' </summary>
Public Class frm_about

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frm_about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_surum.Text = Application.ProductVersion
        lbl_beta.Text = "BETA 1"
    End Sub

    Private Sub lbl_iletisim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_iletisim.Click
        Ac("mailto:gelistirici@example.com")
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Ac("https://www.facebook.com/example")
    End Sub
End Class
