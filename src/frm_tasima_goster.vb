''' <summary>
''' The progress window of "arrange folders": one step a film.
''' </summary>
Public Class frm_tasima_goster
    Inherits System.Windows.Forms.Form

    Friend WithEvents ProgressBar1 As New ProgressBar With {.Location = New Point(12, 12), .Size = New Size(312, 23)}

    Public Sub New()
        Me.ClientSize = New Size(336, 47)
        Me.Controls.Add(ProgressBar1)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Dosyalar taşınıyor..."
        Me.TopMost = True
    End Sub
End Class
