Imports System.IO

''' <summary>
''' The cover-image window: the picture the user picks becomes the poster of Form1's film, saved
''' as Images\&lt;IMDb id&gt;.jpg, the name FilmKaydet stores in movie_image.
''' </summary>
Public Class frm_get_images
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As New PictureBox With {.Location = New Point(12, 12), .Size = New Size(200, 280), .SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = BorderStyle.FixedSingle}
    Friend WithEvents btn_resim_sec As New Button With {.Location = New Point(12, 300), .Size = New Size(96, 26), .Text = "Resim Seç..."}
    Friend WithEvents btn_kaydet As New Button With {.Location = New Point(116, 300), .Size = New Size(96, 26), .Text = "Kaydet", .Enabled = False}
    Friend WithEvents OpenFileDialog1 As New OpenFileDialog With {.Title = "Lütfen bir resim seçin", .Filter = "Resim Dosyaları (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif|All files (*.*)|*.*"}

    Public Sub New()
        Me.ClientSize = New Size(224, 338)
        Me.Controls.AddRange(New Control() {PictureBox1, btn_resim_sec, btn_kaydet})
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Kapak Resmini Değiştir"
    End Sub

    Private Sub btn_resim_sec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_resim_sec.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Using Secilen As Image = Image.FromFile(OpenFileDialog1.FileName)
                PictureBox1.Image = New Bitmap(Secilen)
            End Using
            btn_kaydet.Enabled = True
        End If
    End Sub

    Private Sub btn_kaydet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_kaydet.Click
        Dim Anahtar As String = Form1.txt_imdb_id.Text & ".jpg"
        PictureBox1.Image.Save(Path.Combine(Application.StartupPath, "Images", Anahtar), Imaging.ImageFormat.Jpeg)
        Form1.img_movie.Images.RemoveByKey(Anahtar)
        Form1.img_movie.Images.Add(Anahtar, PictureBox1.Image)
        Form1.pic_movie.Image = PictureBox1.Image
        If Form1.lst_movie.SelectedItems.Count > 0 Then Form1.lst_movie.SelectedItems(0).ImageKey = Anahtar
        Me.Close()
    End Sub
End Class
