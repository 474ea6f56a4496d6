' Reads facts about a video file by two routes. GetDuration asks the Windows shell for one detail
' column of the file, while GetVideoInformation opens it through DirectX playback and packs size,
' duration and frame rate into a VideoInfo. On any failure GetVideoInformation adds one to the
' shared ToplamHata counter and returns a default VideoInfo.
Imports Microsoft.VisualBasic
Imports System

Module GetMovieInfo

	Public URLYon As String

	''' <summary>
	''' Sira is the detail column index handed to GetDetailsOf. The file is found by scanning its
	''' folder's items for a matching name, and an empty string is returned if the file is missing
	''' or no item matches.
	''' </summary>
	Public Function GetDuration(ByVal movieFullPath As String, ByVal Sira As Integer) As String
		If System.IO.File.Exists(movieFullPath) Then
			Dim comShell As Object = CreateObject("Shell.Application")
			Dim folder As Object = comShell.[NameSpace](IO.Path.GetDirectoryName(movieFullPath))
			For Each fileitem As Object In folder.Items
				If fileitem.Name = IO.Path.GetFileName(movieFullPath) Then
					Return folder.GetDetailsOf(fileitem, Sira).ToString
				End If
			Next
			Return ""
		Else
			Return ""
		End If

	End Function


	Public Function GetVideoInformation(ByVal videoFilePath As String) As VideoInfo
		If My.Computer.FileSystem.FileExists(videoFilePath) Then


			Try


				Dim video As New Microsoft.DirectX.AudioVideoPlayback.Video(videoFilePath)
				Dim fps As Double = video.AverageTimePerFrame

				Dim videoSize As Size = video.Size


				Dim infoToReturn As New VideoInfo
				infoToReturn.videoWidth = videoSize.Width
				infoToReturn.videoHeight = videoSize.Height
				infoToReturn.videoDuration = video.Duration
				video.Dispose()
				' AverageTimePerFrame is time per frame, so its reciprocal is the rate: 0.04 gives
				' 25, and zero is kept out of the division.
				If fps > 0 Then
					infoToReturn.videoFps = 1 / fps
				Else
					infoToReturn.videoFps = 0
				End If
				Return infoToReturn
			Catch ex As Exception
				ToplamHata = ToplamHata + 1
			End Try
		Else
			Throw New Exception("Video File Not Found" & vbNewLine & vbNewLine & videoFilePath)
		End If


	End Function

	Public Structure VideoInfo
		Public videoName As String
		Public videoWidth As Integer
		Public videoHeight As Integer
		Public videoFps As Double
		Public videoDuration As String
		''' <summary>
		''' Gives the name, a size such as "640Wx480H", the duration and the rate to one decimal, so
		''' 25 becomes "25.0".
		''' </summary>
		Public Function toStringArray() As String()
			Dim toReturn(3) As String
			toReturn(0) = videoName
			toReturn(1) = String.Format("{0}Wx{1}H", videoWidth, videoHeight)
			toReturn(2) = videoDuration
			toReturn(3) = videoFps.ToString("f1")
			Return toReturn
		End Function
	End Structure

End Module
