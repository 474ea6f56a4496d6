' Prepares the main form at startup: opens the database connection, reads settings, fills the type
' combo box and the video list, and checks for updates if AutoUpdate is on. TypeList runs after
' ConnectDB and reads rows through the shared Cmd object.
Imports System.Data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        NotifyIcon1.Dispose()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Application.ProductName & " " & Application.ProductVersion
        SplitContainer1.SplitterDistance = 280
        TabControl1.Height = 295
        ConnectDB()
        Gorunum = "Detay"
        ReadConfig()
        lst_movie.CheckBoxes = False
        If lst_movie.Items.Count > 0 Then
            lst_movie.Items(0).Selected = True
        End If
        ' Both toggle buttons take the same position at the tab control's right edge, computed
        ' from the hide button's width.
        btn_panel2_hide.Left = TabControl1.Width - btn_panel2_hide.Width
        btn_panel2_visible.Left = TabControl1.Width - btn_panel2_hide.Width
        TypeList()
        VideoListesi()
        If lst_movie.Items.Count > 0 Then
            lst_movie.Items(0).Selected = True
        End If
        If AutoUpdate = True Then
            GuncellemeKontrol(True)
        End If
    End Sub

    Sub TypeList()
        cmb_type.Items.Clear()
        Cmd.CommandText = "select * from tblTypes"
        Dim m As OleDbDataReader = Cmd.ExecuteReader
        While m.Read
            cmb_type.Items.Add(m.Item("type_name"))
        End While
        m.Close()
        ' If tblTypes returns no rows, the combo box stays empty and setting index 0 throws.
        cmb_type.SelectedIndex = 0
    End Sub

End Class
