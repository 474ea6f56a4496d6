''' <summary>
''' Orders list rows by the text of one column; numbers, and durations in minutes, are compared by value.
''' </summary>
Public Class clsListviewSorter
    Implements IComparer

    Private ReadOnly Sutun As Integer
    Private ReadOnly Sira As SortOrder

    Public Sub New(ByVal Sutun As Integer, ByVal Sira As SortOrder)
        Me.Sutun = Sutun
        Me.Sira = Sira
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim a As String = Text.RegularExpressions.Regex.Replace(CType(x, ListViewItem).SubItems(Sutun).Text, " dak$", "")
        Dim b As String = Text.RegularExpressions.Regex.Replace(CType(y, ListViewItem).SubItems(Sutun).Text, " dak$", "")
        Dim Sonuc As Integer
        If IsNumeric(a) AndAlso IsNumeric(b) Then
            Sonuc = CDbl(a).CompareTo(CDbl(b))
        Else
            Sonuc = String.Compare(a, b)
        End If
        If Sira = SortOrder.Descending Then Sonuc = -Sonuc
        Return Sonuc
    End Function
End Class
