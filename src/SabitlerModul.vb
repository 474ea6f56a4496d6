' Holds shared program state and small system helpers. ToplamHata is the error tally that video
' probing increments, GetPageHTML fetches a page as text, and Ac opens a target with the desktop's
' handler. DisableSound and EnableSound use the same version test and the same current-user
' registry key, acting only on major version 5 with a minor above 0, or on major version 6.
Imports System.IO, System

Module SabitlerModul

	Public SonEklenenID As Integer 'ESERDEGERLER
	Public IMDBYil As String
	Public ToplamHata As Integer
	Public BrowserGoster As Boolean
	Public AutoUpdate As Boolean


	''' <summary>
	''' DoEvents lets pending UI messages run before the blocking request. The timeout is given in
	''' seconds and converted to milliseconds, so the default 10 becomes 10000. The body is always
	''' decoded as UTF-8, and any exception yields an empty string.
	''' </summary>
	Public Function GetPageHTML(ByVal URL As String, Optional ByVal TimeoutSeconds As Integer = 10) As String
		System.Windows.Forms.Application.DoEvents()
		Try
			System.Windows.Forms.Application.DoEvents()
			Dim pageRequest As System.Net.WebRequest = System.Net.WebRequest.Create(URL)
			pageRequest.Timeout = TimeoutSeconds * 1000
			Dim pageResponse As System.Net.WebResponse = pageRequest.GetResponse
			Dim responseStream As System.IO.Stream = pageResponse.GetResponseStream
			Dim encoding As System.Text.Encoding = System.Text.Encoding.GetEncoding("utf-8")
			Dim responseStreamReader As System.IO.StreamReader = New System.IO.StreamReader(responseStream, encoding)
			GetPageHTML = responseStreamReader.ReadToEnd
			If Not pageResponse Is Nothing Then pageResponse.Close()
		Catch
			GetPageHTML = ""
		End Try

	End Function

	''' <summary>
	''' Opens a file, an address or a mail link with the program the desktop gives it: Process.Start
	''' does that on Windows, xdg-open elsewhere.
	''' </summary>
	Public Sub Ac(ByVal Hedef As String)
		' Quoting keeps a target that contains spaces as one xdg-open argument.
		If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", """" & Hedef & """") Else Process.Start(Hedef)
	End Sub

	Public Sub DisableSound()
		Dim media As String = "%SystemRoot%\Media\"
		If Environment.OSVersion.Version.Major = 5 AndAlso Environment.OSVersion.Version.Minor > 0 Then
			media += "Windows XP Start.wav"
		ElseIf Environment.OSVersion.Version.Major = 6 Then
			media += "Windows Navigation Start.wav"
		Else
			Return
		End If
		Dim sound As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("AppEvents\Schemes\Apps\Explorer\Navigating\.Current", True)
		' Writing an empty default value silences the sound, and EnableSound writes the built path
		' back in its place.
		sound.SetValue(Nothing, "", Microsoft.Win32.RegistryValueKind.ExpandString)
		sound.Close()
	End Sub


	Public Sub EnableSound()
		Dim media As String = "%SystemRoot%\Media\"
		If Environment.OSVersion.Version.Major = 5 AndAlso Environment.OSVersion.Version.Minor > 0 Then
			media += "Windows XP Start.wav"
		ElseIf Environment.OSVersion.Version.Major = 6 Then
			media += "Windows Navigation Start.wav"
		Else
			Return
		End If
		Dim sound As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("AppEvents\Schemes\Apps\Explorer\Navigating\.Current", True)
		' The path keeps %SystemRoot% unexpanded, and ExpandString marks it to be expanded when
		' the value is read.
		sound.SetValue(Nothing, media, Microsoft.Win32.RegistryValueKind.ExpandString)
		sound.Close()
	End Sub

End Module
