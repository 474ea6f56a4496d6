' Stand-in for System.Data.OleDb and the Microsoft Jet provider, which Mono does not have.
' It carries only the members the program calls and hands the program's Jet SQL, as written,
' on to SQLite through Mono.Data.Sqlite: the .mdb file it opens is a SQLite database.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetInt))
            SqliteFunction.RegisterFunction(GetType(JetSira))
            SqliteFunction.RegisterFunction(GetType(JetLike))
        End Sub

        ''' <summary>Only the Data Source part of a Jet connection string is read.</summary>
        Public Sub New(ByVal connectionString As String)
            Dim m As Match = Regex.Match(connectionString, "Data Source=([^;]+)", RegexOptions.IgnoreCase)
            Dim file As String = m.Groups(1).Value.Trim().Replace("\"c, Path.DirectorySeparatorChar)
            Sqlite = New SqliteConnection("Data Source=" & file & ";Version=3")
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ''' <summary>Jet binds by position: the name is not used.</summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub

        Public Sub Clear()
            Values.Clear()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Function ExecuteReader() As OleDbDataReader
            Dim komut As SqliteCommand = Hazirla()
            Return New OleDbDataReader(komut, komut.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using komut As SqliteCommand = Hazirla()
                Return komut.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' Each "?" outside a quoted literal becomes @p1, @p2 ... bound to the values in the order
        ''' they were added.
        ''' </summary>
        Private Function Hazirla() As SqliteCommand
            Dim sql As New StringBuilder
            Dim literal As Boolean
            Dim n As Integer
            For Each c As Char In CommandText
                If c = "'"c Then literal = Not literal
                If c = "?"c AndAlso Not literal Then
                    n += 1
                    sql.Append("@p" & n)
                Else
                    sql.Append(c)
                End If
            Next
            Dim komut As New SqliteCommand(sql.ToString(), Connection.Sqlite)
            For i As Integer = 0 To Math.Min(n, Parameters.Values.Count) - 1
                komut.Parameters.AddWithValue("@p" & (i + 1), Parameters.Values(i))
            Next
            Return komut
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly komut As SqliteCommand
        Private ReadOnly okuyucu As SqliteDataReader

        Friend Sub New(ByVal komut As SqliteCommand, ByVal okuyucu As SqliteDataReader)
            Me.komut = komut
            Me.okuyucu = okuyucu
        End Sub

        Public Function Read() As Boolean
            Return okuyucu.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return okuyucu(name)
            End Get
        End Property

        Public Sub Close()
            okuyucu.Close()
            komut.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Jet's Int(): the whole part of a number or of a numeric text, so '0133093' gives 133093.
    ''' Jet then compares it with a text such as '133093' by value; SQLite compares a number and a
    ''' text as unequal, so the result is handed back as the text of that whole number.
    ''' </summary>
    <SqliteFunction(Name:="int", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetInt
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim sayi As Double
            If Double.TryParse(Convert.ToString(args(0), Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, sayi) Then
                Return Math.Floor(sayi).ToString(Globalization.CultureInfo.InvariantCulture)
            End If
            Return Nothing
        End Function
    End Class

    ''' <summary>
    ''' Jet's text order: without regard to case, in the alphabet of the current culture (in Turkish,
    ''' Ç after C, İ after I, Ş after S). The archive's text columns are declared COLLATE NOCASE,
    ''' which this replaces on every connection the stand-in opens.
    ''' </summary>
    <SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
    Friend Class JetSira
        Inherits SqliteFunction

        Public Overrides Function Compare(ByVal param1 As String, ByVal param2 As String) As Integer
            Return String.Compare(param1, param2, Globalization.CultureInfo.CurrentCulture, Globalization.CompareOptions.IgnoreCase)
        End Function
    End Class

    ''' <summary>
    ''' Jet's LIKE (with the % and _ wildcards that OLE DB uses), without regard to case in the
    ''' current culture. The dotted and dotless i are taken as one letter, so that "çiçek" finds
    ''' "Çiçek" and "AMÉLIE" finds "Amélie" in Turkish and in other cultures alike.
    ''' </summary>
    <SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetLike
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If TypeOf args(0) Is DBNull OrElse TypeOf args(1) Is DBNull Then Return Nothing
            Dim desen As String = "^" & Regex.Escape(Katla(args(0))).Replace("%", ".*").Replace("_", ".") & "$"
            Return If(Regex.IsMatch(Katla(args(1)), desen, RegexOptions.Singleline), 1, 0)
        End Function

        Private Shared Function Katla(ByVal deger As Object) As String
            Return Convert.ToString(deger, Globalization.CultureInfo.InvariantCulture).ToUpper(Globalization.CultureInfo.CurrentCulture).Replace("İ"c, "I"c)
        End Function
    End Class

End Namespace
