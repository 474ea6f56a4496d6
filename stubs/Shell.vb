' Stand-in for the Windows shell's "Shell.Application" object, which CreateObject makes here
' from this class (there is no COM). Only what GetMovieInfo.GetDuration calls: NameSpace(folder),
' its Items with Name, and GetDetailsOf(item, 0), the item's name with its extension.
Imports System.IO
Imports System.Runtime.InteropServices

<ProgId("Shell.Application")>
Public Class ShellApplication
    Public Function [NameSpace](ByVal folder As String) As ShellFolder
        Return New ShellFolder(New DirectoryInfo(folder))
    End Function
End Class

Public Class ShellFolder
    Private ReadOnly klasor As DirectoryInfo

    Public Sub New(ByVal klasor As DirectoryInfo)
        Me.klasor = klasor
    End Sub

    Public ReadOnly Property Items As FileInfo()
        Get
            Return klasor.GetFiles()
        End Get
    End Property

    Public Function GetDetailsOf(ByVal item As FileInfo, ByVal column As Integer) As String
        If column = 0 Then Return item.Name
        Return ""
    End Function
End Class
