Imports System.Data.OleDb

Module Veritabani

    ''' <summary>
    ''' Both commands share the one connection that ConnectDB opens, so a reader on one and a write
    ''' on the other see the same archive.
    ''' </summary>
    Public Cmd As New OleDbCommand
    Public Cmd2 As New OleDbCommand

    Public Sub ConnectDB()
        Dim Baglanti As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data\moviedata.mdb")
        Baglanti.Open()
        Cmd.Connection = Baglanti
        Cmd2.Connection = Baglanti
    End Sub

End Module
