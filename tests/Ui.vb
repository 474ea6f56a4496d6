Imports System.Reflection
Imports System.Threading


''' <summary>
''' Runs every test body on one STA thread, as the program runs on its UI thread, over a fresh
''' copy of the shipped archive in the program's folder (Application.StartupPath, which under the
''' test host is the host's folder), in the Turkish culture the program is written for. Modal dialogs are answered from a queue the test fills; one
''' that nobody answered is cancelled and fails the test, so none is left open.
''' </summary>
Public Module Ui
    Private ReadOnly Work As New Collections.Concurrent.BlockingCollection(Of Action)
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Public ReadOnly Messages As New List(Of String)
    Private Unanswered As String

    Sub New()
        Dim t As New Thread(Sub()
                                For Each a In Work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.CurrentCulture = New Globalization.CultureInfo("tr-TR")
        Environment.SetEnvironmentVariable("PATH", Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/bin")) & ":" & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("ZENDETRA_OPEN_LOG", OpenLog)
        ' The browser engine and web sites stand-ins, as the start command sets them.
        Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "webkit")
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & StartWebServer("1"))
        t.Start()
    End Sub

    Public ReadOnly OpenLog As String = Path.Combine(Path.GetTempPath(), "zendetra-open-" & Guid.NewGuid().ToString("N") & ".log")

    ''' <summary>
    ''' What the opener and Explorer stand-ins were asked to open, in order, once the given count
    ''' of them has finished (they run on their own, so a little longer, for any late one).
    ''' </summary>
    Public Function Opened(ByVal count As Integer) As String()
        For i As Integer = 1 To 100
            If IO.File.Exists(OpenLog) AndAlso IO.File.ReadAllLines(OpenLog).Length >= count Then Exit For
            Thread.Sleep(50)
        Next
        Thread.Sleep(300)
        Return If(IO.File.Exists(OpenLog), IO.File.ReadAllLines(OpenLog), {}).OrderBy(Function(l) l, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>Starts the web stand-in server with the given newest version; returns its port.</summary>
    Public Function StartWebServer(ByVal newest As String) As Integer
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WebServer.exe")
        Dim server As Process = Process.Start(New ProcessStartInfo("mono", String.Format("{0} --port {1} --surum {2}", exe, port, newest)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.StandardOutput.ReadLine()
        ' xunit runs the tests in an application domain of their own, unloaded when the run ends.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() server.Kill()
        Return port
    End Function

    ''' <summary>Lets the forms run until the condition holds, for at most the given seconds.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > until Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    Public ReadOnly Property Program As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    Public Sub Run(ByVal body As Action)
        Dim done As New ManualResetEventSlim
        Dim failure As Exception = Nothing
        Work.Add(Sub()
                     Dim timer As New System.Windows.Forms.Timer With {.Interval = 30}
                     AddHandler timer.Tick, AddressOf AnswerModal
                     Try
                         Prepare()
                         timer.Start()
                         body()
                         If Unanswered IsNot Nothing Then Throw New Exception("unanswered dialog: " & Unanswered)
                     Catch ex As Exception
                         failure = ex
                     Finally
                         timer.Dispose()
                         For Each f In Application.OpenForms.Cast(Of Form).ToList()
                             f.Dispose()
                         Next
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
    End Sub

    Private Sub Prepare()
        Answers.Clear()
        IO.File.Delete(OpenLog)
        Messages.Clear()
        Unanswered = Nothing
        ' Windows always has the sound-scheme key that frm_browsing and frm_fragman open.
        Directory.CreateDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".mono/registry/CurrentUser/appevents/schemes/apps/explorer/navigating/.current"))
        Dim shipped As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data")
        For Each folder In {"Data", "Images", "Temp"}
            Dim p As String = Path.Combine(Program, folder)
            If Directory.Exists(p) Then Directory.Delete(p, True)
            Directory.CreateDirectory(p)
        Next
        For Each f In Directory.GetFiles(shipped)
            File.Copy(f, Path.Combine(Program, "Data", Path.GetFileName(f)))
        Next
    End Sub

    ''' <summary>Answers the next message box with the given button.</summary>
    Public Sub Answer(Optional ByVal result As DialogResult = DialogResult.OK)
        Answers.Enqueue(Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>Types the path into the next file dialog and presses its open/save button.</summary>
    Public Sub AnswerFile(ByVal dialog As FileDialog, ByVal file As String)
        Answers.Enqueue(Sub(f)
                            Field(Of ComboBox)(dialog, "fileNameComboBox").Text = file
                            Field(Of Button)(dialog, "openSaveButton").PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Chooses the folder in the next folder dialog and presses OK.</summary>
    Public Sub AnswerFolder(ByVal dialog As FolderBrowserDialog, ByVal folder As String)
        Answers.Enqueue(Sub(f)
                            dialog.SelectedPath = folder
                            f.DialogResult = DialogResult.OK
                        End Sub)
    End Sub

    ''' <summary>Types the text into the next input box and presses its OK button.</summary>
    Public Sub AnswerInput(ByVal text As String)
        Answers.Enqueue(Sub(f)
                            f.Controls.OfType(Of TextBox).First().Text = text
                            CType(f.AcceptButton, Button).PerformClick()
                        End Sub)
    End Sub

    ''' <summary>An open connection to the archive the program uses.</summary>
    Private Function Archive() As Data.OleDb.OleDbConnection
        Dim c As New Data.OleDb.OleDbConnection("Data Source=" & Path.Combine(Program, "Data", "moviedata.mdb"))
        c.Open()
        Return c
    End Function

    ''' <summary>Runs a statement on the archive the program uses, with the given values.</summary>
    Public Sub Sql(ByVal statement As String, ParamArray values() As Object)
        Dim c As Data.OleDb.OleDbConnection = Archive()
        Dim cmd As New Data.OleDb.OleDbCommand With {.Connection = c, .CommandText = statement}
        For Each v In values
            cmd.Parameters.AddWithValue("?", v)
        Next
        cmd.ExecuteNonQuery()
        c.Close()
    End Sub

    ''' <summary>The named column of each row a query gives, as text.</summary>
    Public Function Column(ByVal statement As String, ByVal name As String) As String()
        Dim c As Data.OleDb.OleDbConnection = Archive()
        Dim cmd As New Data.OleDb.OleDbCommand With {.Connection = c, .CommandText = statement}
        Dim r = cmd.ExecuteReader()
        Dim rows As New List(Of String)
        Do While r.Read()
            rows.Add(r(name).ToString())
        Loop
        r.Close()
        c.Close()
        Return rows.ToArray()
    End Function

    Private Sub AnswerModal(ByVal sender As Object, ByVal e As EventArgs)
        Dim modal As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If modal Is Nothing Then Exit Sub
        Dim text As String = modal.Text
        Dim body As FieldInfo = modal.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If body IsNot Nothing Then text = CStr(body.GetValue(modal))
        Messages.Add(text)
        If Answers.Count > 0 Then
            Answers.Dequeue()(modal)
        Else
            Unanswered = If(Unanswered, text)
            modal.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Function Field(Of T)(ByVal owner As Object, ByVal name As String) As T
        Dim type As Type = owner.GetType()
        Do Until type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing
            type = type.BaseType
        Loop
        Return CType(type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    ''' <summary>Calls a form's own handler or method by name, as its event would.</summary>
    Public Function Handler(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Try
            Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>A copy of a small video shipped under media/ (56 s, with sound; short.mp4: 75 s, no sound), under the given name, in a new folder.</summary>
    Public Function Video(ByVal name As String, Optional ByVal folder As String = Nothing, Optional ByVal source As String = "sample.avi") As String
        folder = If(folder, Path.Combine(Path.GetTempPath(), "zendetra-" & Guid.NewGuid().ToString("N")))
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, name)
        IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "media", source), file)
        Return file
    End Function

    Public ReadOnly Property Main As Zendetra.Form1
        Get
            Return Zendetra.My.MyProject.Forms.Form1
        End Get
    End Property

    ''' <summary>Adds a film row straight to the archive, for tests that start from films.</summary>
    Public Sub AddFilm(ByVal imdbId As String, ByVal original As String, ByVal turkish As String, Optional ByVal genre As String = "", Optional ByVal director As String = "", Optional ByVal file As String = "", Optional ByVal cast As String = "")
        Sql("insert into tblMovies(movie_imdb_id,movie_original_name,movie_turkish_name,movie_type,movie_director,movie_file,movie_image,movie_cast,movie_date,movie_year) values(?,?,?,?,?,?,?,?,'01.02.2003',2003)", imdbId, original, turkish, genre, director, file, imdbId & ".jpg", cast)
    End Sub
End Module
