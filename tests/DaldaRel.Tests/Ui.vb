Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the database stand-in on a free port for the tests, points the program's connection
''' setting at it, and answers the program's message boxes the way a user clicks them.
''' </summary>
Public Module Ui
    Private server As Process
    Private ReadOnly answers As New Queue(Of String)
    Private WithEvents clicker As Timer
    ''' <summary>The texts of the message boxes answered so far.</summary>
    Public ReadOnly Prompts As New List(Of String)

    Public Sub StartDatabase()
        If server IsNot Nothing Then Return
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim here = AppDomain.CurrentDomain.BaseDirectory
        Dim db = Path.Combine(Path.GetTempPath(), "obtetra-test-" & port & ".db")
        Dim schema = Path.Combine(here, "..", "..", "..", "..", "..", "src", "DaldaRel", "obtetra.sql")
        server = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}"" ""{3}""", Path.Combine(here, "SqlServer.exe"), port, db, schema)) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        server.BeginOutputReadLine()
        server.BeginErrorReadLine()
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() server.Kill()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() server.Kill()
        Dim settings = GetType(DaldaRel.Form2).Assembly.GetType("My.MySettings").GetProperty("Default").GetValue(Nothing)
        settings.Item("obtetraConnectionString") = String.Format("Data Source=127.0.0.1,{0};Initial Catalog=obtetra;User ID=sa;Password=test", port)
        For i = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    ''' <summary>Runs SQL against the stand-in with @p0, @p1, ... parameters; returns the first value.</summary>
    Public Function Sql(text As String, ParamArray values As Object()) As Object
        Using c As New SqlConnection(GetType(DaldaRel.Form2).Assembly.GetType("My.MySettings").GetProperty("Default").GetValue(Nothing).obtetraConnectionString)
            c.Open()
            Using cmd As New SqlCommand(text, c)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub EmptyDatabase()
        StartDatabase()
        For Each table In {"con", "con_copy", "cha"}
            Sql("DELETE FROM dbo." & table)
        Next
    End Sub

    ''' <summary>Opens Form2 the way the program's start does (My.Forms creates it with New).</summary>
    Public Function OpenForm2() As DaldaRel.Form2
        StartDatabase()
        If clicker Is Nothing Then clicker = New Timer With {.Interval = 50, .Enabled = True}
        Prompts.Clear()
        Dim f As New DaldaRel.Form2()
        f.Show()
        Pump()
        Return f
    End Function

    ''' <summary>Queues the buttons to click on the next message boxes, in order.</summary>
    Public Sub Answer(ParamArray buttons As String())
        For Each b In buttons
            answers.Enqueue(b)
        Next
    End Sub

    Private Sub clicker_Tick(sender As Object, e As EventArgs) Handles clicker.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Modal).ToList()
            ' Mono's own MessageBox keeps its text in a private field and names no button.
            Dim plain = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Dim prompt = If(plain IsNot Nothing, CStr(plain.GetValue(f)), String.Join(" ", f.Controls.OfType(Of Label)().Select(Function(l) l.Text)))
            If answers.Count = 0 Then
                ' An unexpected plain box (the form's error message) is closed, so the test fails instead of waiting.
                If plain IsNot Nothing Then
                    Prompts.Add(prompt)
                    f.Close()
                End If
                Return
            End If
            Dim found = f.Controls.Find(answers.Peek(), True).OfType(Of Button)().FirstOrDefault()
            If found Is Nothing AndAlso plain IsNot Nothing Then found = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = answers.Peek())
            If found IsNot Nothing Then
                Prompts.Add(prompt)
                answers.Dequeue()
                found.PerformClick()
                Return
            End If
        Next
    End Sub

    ''' <summary>A control or component of the form, by its field name.</summary>
    Public Function Part(form As Object, name As String) As Object
        Dim t = form.GetType()
        While t IsNot Nothing
            Dim fi = t.GetField("_" & name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
            If fi IsNot Nothing Then Return fi.GetValue(form)
            t = t.BaseType
        End While
        Return Nothing
    End Function

    ''' <summary>Clicks the item that shows the caption as text on a toolbar of the form (by its field
    ''' name): the caption item, not its glyph button.</summary>
    Public Sub Click(form As Object, ribbon As String, caption As String)
        Dim strip As ToolStrip = Part(form, ribbon).ToolStrip
        Dim shown = strip.Items.Cast(Of ToolStripItem)().Where(Function(i) i.Text = caption)
        shown.OrderByDescending(Function(i) TypeOf i.Tag Is DevExpress.XtraBars.BarStaticItem).First().PerformClick()
        Pump()
    End Sub

    Public Sub Pump()
        For i = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub
End Module
