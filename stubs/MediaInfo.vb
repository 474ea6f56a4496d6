' Stand-in for MediaInfo's own .NET wrapper (MediaInfoDLL.vb), whose source can't be had here.
' A thin wrapper over the real MediaInfo library that Debian serves (libmediainfo0v5), through
' its UTF-8 entry points, with only the members the program calls.
Imports System.Runtime.InteropServices
Imports System.Text

Public Enum StreamKind
    General = 0
    Visual = 1
    Audio = 2
End Enum

Public Enum InfoKind
    Name = 0
    Text = 1
End Enum

Public Class mediainfo
    Private Declare Function MediaInfoA_New Lib "libmediainfo.so.0" () As IntPtr
    Private Declare Function MediaInfoA_Open Lib "libmediainfo.so.0" (ByVal Handle As IntPtr, ByVal FileName() As Byte) As IntPtr
    Private Declare Function MediaInfoA_Option Lib "libmediainfo.so.0" (ByVal Handle As IntPtr, ByVal [Option]() As Byte, ByVal Value() As Byte) As IntPtr
    Private Declare Sub MediaInfoA_Close Lib "libmediainfo.so.0" (ByVal Handle As IntPtr)
    Private Declare Function MediaInfoA_Get Lib "libmediainfo.so.0" (ByVal Handle As IntPtr, ByVal StreamKind As IntPtr, ByVal StreamNumber As IntPtr, ByVal Parameter() As Byte, ByVal KindOfInfo As IntPtr, ByVal KindOfSearch As IntPtr) As IntPtr

    Private ReadOnly Handle As IntPtr

    Public Sub New()
        Handle = MediaInfoA_New()
        ' The library reads file names in the C library's locale, which is "C" unless the machine
        ' has the one LANG names: UTF-8 lets a name with Turkish letters open.
        MediaInfoA_Option(Handle, Utf8("setlocale_LC_CTYPE"), Utf8("C.UTF-8"))
    End Sub

    Public Function Open(ByVal FileName As String) As Integer
        Return CInt(MediaInfoA_Open(Handle, Utf8(FileName)))
    End Function

    Public Sub Close()
        MediaInfoA_Close(Handle)
    End Sub

    Public Function Get_(ByVal StreamKind As StreamKind, ByVal StreamNumber As Integer, ByVal Parameter As String, ByVal KindOfInfo As InfoKind, ByVal KindOfSearch As InfoKind) As String
        Dim sonuc As IntPtr = MediaInfoA_Get(Handle, CType(StreamKind, IntPtr), CType(StreamNumber, IntPtr), Utf8(Parameter), CType(KindOfInfo, IntPtr), CType(KindOfSearch, IntPtr))
        Dim uzunluk As Integer
        Do While Marshal.ReadByte(sonuc, uzunluk) <> 0
            uzunluk += 1
        Loop
        Dim baytlar(uzunluk - 1) As Byte
        Marshal.Copy(sonuc, baytlar, 0, uzunluk)
        Return Encoding.UTF8.GetString(baytlar)
    End Function

    Private Shared Function Utf8(ByVal metin As String) As Byte()
        Return Encoding.UTF8.GetBytes(metin & ChrW(0))
    End Function
End Class
