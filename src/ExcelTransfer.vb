Imports MiniExcelLibs

''' <summary>
''' Excel workbooks (.xlsx) through MiniExcel: no Excel is needed.
''' </summary>
Module ExcelTransfer

    ''' <summary>
    ''' Writes the list to the workbook the user names in Form1's save dialog: a header row of the
    ''' column texts, then a row an item with its text and every sub-item.
    ''' </summary>
    Public Sub aktarxls(ByVal Liste As ListView)
        Form1.SaveFileDialog1.Filter = "Excel Dosyaları (*.xlsx)|*.xlsx"
        Form1.SaveFileDialog1.FileName = "zendetra.xlsx"
        If Form1.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim Satirlar As New List(Of List(Of String))
        Dim Baslik As New List(Of String)
        For Each Sutun As ColumnHeader In Liste.Columns
            Baslik.Add(Sutun.Text)
        Next
        Satirlar.Add(Baslik)
        For Each Kayit As ListViewItem In Liste.Items
            Dim Satir As New List(Of String)
            For Each Hucre As ListViewItem.ListViewSubItem In Kayit.SubItems
                Satir.Add(Hucre.Text)
            Next
            Satirlar.Add(Satir)
        Next

        Dim SutunSayisi As Integer = Satirlar.Max(Function(s) s.Count)
        Dim Sayfa As New List(Of Dictionary(Of String, Object))
        For Each Satir As List(Of String) In Satirlar
            Dim Hucreler As New Dictionary(Of String, Object)
            For i As Integer = 0 To SutunSayisi - 1
                Hucreler.Add(i.ToString, If(i < Satir.Count, Satir(i), ""))
            Next
            Sayfa.Add(Hucreler)
        Next
        MiniExcel.SaveAs(Form1.SaveFileDialog1.FileName, Sayfa, printHeader:=False, overwriteFile:=True)
    End Sub

    ''' <summary>
    ''' Fills Form1.DataGridView1 with the first sheet of the workbook the user picks in Form1's
    ''' open dialog, row for row, header row first; an empty cell gives "". A file that is not a
    ''' workbook throws.
    ''' </summary>
    Public Sub TransferFromExcel()
        Form1.OpenFileDialog2.Filter = "Excel Dosyaları (*.xlsx)|*.xlsx|All files (*.*)|*.*"
        Form1.OpenFileDialog2.FileName = ""
        If Form1.OpenFileDialog2.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim Sayfa = MiniExcel.Query(Form1.OpenFileDialog2.FileName).Cast(Of IDictionary(Of String, Object)).ToList()
        Form1.DataGridView1.Rows.Clear()
        Form1.DataGridView1.ColumnCount = Math.Max(1, Sayfa.Select(Function(s) s.Count).DefaultIfEmpty(0).Max())
        For Each Satir In Sayfa
            Form1.DataGridView1.Rows.Add(Satir.Values.Select(Function(Hucre) If(Hucre, "")).ToArray())
        Next
    End Sub

End Module
