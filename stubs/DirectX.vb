' Stand-in for DirectX's Microsoft.DirectX.AudioVideoPlayback.Video, which no machine here has.
' It plays nothing: it hands the members GetMovieInfo.GetVideoInformation reads on to MediaInfo.
Namespace Global.Microsoft.DirectX.AudioVideoPlayback
    Public Class Video
        Private ReadOnly bilgi As New Global.Zendetra.mediainfo

        Public Sub New(ByVal fileName As String)
            bilgi.Open(fileName)
        End Sub

        Public Sub Dispose()
            bilgi.Close()
        End Sub

        ''' <summary>Seconds.</summary>
        Public ReadOnly Property Duration As Double
            Get
                Return Val(bilgi.Get_(Global.Zendetra.StreamKind.General, 0, "Duration", Global.Zendetra.InfoKind.Text, Global.Zendetra.InfoKind.Name)) / 1000
            End Get
        End Property

        ''' <summary>Seconds per frame.</summary>
        Public ReadOnly Property AverageTimePerFrame As Double
            Get
                Dim fps As Double = Val(bilgi.Get_(Global.Zendetra.StreamKind.Visual, 0, "FrameRate", Global.Zendetra.InfoKind.Text, Global.Zendetra.InfoKind.Name))
                If fps = 0 Then Return 0
                Return 1 / fps
            End Get
        End Property

        Public ReadOnly Property Size As Global.System.Drawing.Size
            Get
                Return New Global.System.Drawing.Size(Val(bilgi.Get_(Global.Zendetra.StreamKind.Visual, 0, "Width", Global.Zendetra.InfoKind.Text, Global.Zendetra.InfoKind.Name)), Val(bilgi.Get_(Global.Zendetra.StreamKind.Visual, 0, "Height", Global.Zendetra.InfoKind.Text, Global.Zendetra.InfoKind.Name)))
            End Get
        End Property
    End Class
End Namespace
