Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports EasyRayWinApp

''' <summary>
''' Runs every public method of the test modules on the program's main form, each on a fresh
''' database in a folder of its own, and ends with the line "N passed, N failed".
''' </summary>
Public Module Runner

    Public Function Main(args() As String) As Integer
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        Dim passed, failed As Integer
        ' My.Application.Info reads the entry assembly: here the program's, as when it runs.
        GetType(ApplicationServices.ApplicationBase).GetField("m_AssemblyInfo", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(EasyRayWinApp.My.MyProject.Application, New ApplicationServices.AssemblyInfo(GetType(EasyRayMg).Assembly))
        AddHandler Application.ThreadException, Sub(s, e) Throw New Exception("Unhandled in a handler", e.Exception)
        For Each type As Type In GetType(Runner).Assembly.GetTypes().Where(Function(t) t.Name.EndsWith("Tests")).OrderBy(Function(t) t.Name)
            For Each test As MethodInfo In type.GetMethods(BindingFlags.Public Or BindingFlags.Static).Where(Function(m) m.GetParameters().Length = 0).OrderBy(Function(m) m.MetadataToken)
                If args.Length > 0 AndAlso Not test.Name.Contains(args(0)) Then Continue For
                Dim folder As String = Path.Combine(Path.GetTempPath(), "easyray-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(folder)
                File.Copy(Path.Combine(here, "allarme.wav"), Path.Combine(folder, "allarme.wav"))
                Environment.CurrentDirectory = folder
                RunSql(File.ReadAllText(Path.Combine(here, "GrayData.sql")))
                Seen.Clear()
                Try
                    test.Invoke(Nothing, Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & test.Name)
                Catch ex As TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & test.Name & ": " & ex.InnerException.ToString())
                Finally
                    CloseAll()
                End Try
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function

    ''' <summary>
    ''' Runs SQL on the test's database, as the program's own data would be put there.
    ''' </summary>
    Public Sub RunSql(sql As String)
        Using connection As New SqliteConnection("Data Source=GrayData.db")
            connection.Open()
            Using command As New SqliteCommand(sql, connection)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Scalar(sql As String) As Object
        Using connection As New SqliteConnection("Data Source=GrayData.db")
            connection.Open()
            Using command As New SqliteCommand(sql, connection)
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Puts four readings of 15 December 2026 into the archive: zone Cagliari at 10:05 and 10:40,
    ''' zone Roma at 10:20 and 11:10.
    ''' </summary>
    Public Sub SeedArchive()
        RunSql("INSERT INTO ArchivioGen (CPM, DateAck, TimeAck, uSVh, mRh, Becquerel, Latitude, Longitude, Zone) VALUES " &
               "(123, '2026-12-15 10:05:00', '2026-12-15 10:05:00', 1, 0.1139, 2.05, '1', '0.1139', 'Cagliari'), " &
               "(369, '2026-12-15 10:20:00', '2026-12-15 10:20:00', 3, 0.3417, 6.15, '3', '0.3417', 'Roma'), " &
               "(246, '2026-12-15 10:40:00', '2026-12-15 10:40:00', 2, 0.2278, 4.1, '2', '0.2278', 'Cagliari'), " &
               "(492, '2026-12-15 11:10:00', '2026-12-15 11:10:00', 4, 0.4556, 8.2, '4', '0.4556', 'Roma')")
    End Sub

    ''' <summary>
    ''' The program's main form, started as the program starts it (its default instance).
    ''' </summary>
    Public Function StartForm() As EasyRayMg
        Dim form As EasyRayMg = EasyRayWinApp.My.MyProject.Forms.EasyRayMg
        form.Show()
        Pump(300)
        Return form
    End Function

    Public Sub CloseAll()
        Answering.ForEach(Sub(t) t.Stop())
        Answering.Clear()
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Close()
        Next
        EasyRayWinApp.My.MyProject.Forms.EasyRayMg = Nothing
        EasyRayWinApp.My.MyProject.Forms.AboutBox = Nothing
        Pump(100)
    End Sub

    ''' <summary>
    ''' Lets the form handle its messages for a while, or until the condition holds.
    ''' </summary>
    Public Function Pump(milliseconds As Integer, Optional until As Func(Of Boolean) = Nothing) As Boolean
        Dim deadline As Date = Date.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            If until IsNot Nothing AndAlso until() Then Return True
            Threading.Thread.Sleep(10)
        Loop While Date.Now < deadline
        Return until Is Nothing
    End Function

    ''' <summary>
    ''' Has the counter send text on the serial line: the port stand-in reads it from the file that
    ''' EASYRAY_SERIAL names once the button opens the port.
    ''' </summary>
    Public Sub Send(button As Button, text As String)
        File.WriteAllText("serial", text)
        Environment.SetEnvironmentVariable("EASYRAY_SERIAL", Path.GetFullPath("serial"))
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Starts online reading, lets one line from the counter arrive, and stops.
    ''' </summary>
    Public Sub ReadOnline(form As EasyRayMg, line As String)
        Dim rows As Integer = form.GrayDataDataSet.datalogger.Rows.Count
        Send(form.ButtonReadRealtimeData, line & vbCr)
        Pump(1500, Function() form.GrayDataDataSet.datalogger.Rows.Count > rows)
        form.ButtonReadRealtimeData.PerformClick()
    End Sub

    ''' <summary>
    ''' Reads a datalogger dump of these counts, as the counter sends it, to its end.
    ''' </summary>
    Public Sub ReadDatalogger(form As EasyRayMg, ParamArray counts() As Integer)
        Send(form.ButtonReadDatalogger, "MiniGeiger datalogger <" & counts.Length & ">" & vbCrLf &
             String.Concat(counts.Select(Function(c) "CPMLG: " & c & ";" & vbCrLf)) & "EOF" & vbCrLf)
        Check(Pump(3000, Function() form.ButtonReadDatalogger.Text = "Start Datalogger Read"), "the dump did not end")
    End Sub

    ''' <summary>
    ''' Clicks SAVE ALL and waits until the buffer is in the archive.
    ''' </summary>
    Public Sub SaveAll(form As EasyRayMg)
        form.ButtonSaveData.PerformClick()
        Check(Pump(5000, Function() form.ButtonSaveData.Enabled), "saving did not end")
    End Sub

    ''' <summary>
    ''' A user's click or double-click on a control, through its own On... method.
    ''' </summary>
    Public Sub Raise(control As Control, method As String, Optional e As EventArgs = Nothing)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {If(e, EventArgs.Empty)})
        Pump(100)
    End Sub

    Public Function Points(graph As ZedGraph.ZedGraphControl) As Double()
        Dim curve As ZedGraph.CurveItem = graph.GraphPane.CurveList.Last()
        Return Enumerable.Range(0, curve.Points.Count).Select(Function(i) Math.Round(curve.Points(i).Y, 4)).ToArray()
    End Function

    ''' <summary>
    ''' Answers the dialogs that open next, one reply each, in order: a reply names the button to
    ''' click, after "text>" to type text into the dialog's text field, or is "*close". The
    ''' texts of each answered dialog go into Seen.
    ''' </summary>
    Public Sub Answer(ParamArray replies() As String)
        Dim timer As New Timer With {.Interval = 200}
        Answering.Add(timer)
        Dim index As Integer = 0
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                If dialog Is Nothing OrElse index >= replies.Length Then Return
                Dim reply() As String = replies(index).Split(">"c)
                index += 1
                If index = replies.Length Then timer.Stop()
                Dim controls As List(Of Control) = AllControls(dialog)
                Seen.Add(dialog.Text & ": " & String.Join(" ", controls.OfType(Of Label).Select(Function(l) l.Text)))
                If reply.Last() = "*close" Then dialog.Close() : Return
                If reply.Length > 1 Then
                    Dim field As Control = controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                    field = If(field, controls.OfType(Of TextBox).First())
                    field.Text = reply(0)
                End If
                Dim button As Button = controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = reply.Last())
                Check(button IsNot Nothing, "no button " & reply.Last() & " in " & Seen.Last() & ": " & String.Join(", ", controls.OfType(Of Button).Select(Function(b) b.Text)))
                ' Clicked after this tick returns, so that the next tick can answer a box that the click opens.
                dialog.BeginInvoke(New Action(AddressOf button.PerformClick))
            End Sub
        timer.Start()
    End Sub

    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly Answering As New List(Of Timer)

    Private Function AllControls(parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(AllControls(child))
        Next
        Return found
    End Function

    Public Sub Check(condition As Boolean, message As String)
        If Not condition Then Throw New Exception(message)
    End Sub

    Public Sub Equal(expected As Object, actual As Object, what As String)
        If TypeOf expected Is Array Then
            expected = String.Join(" ", CType(expected, IEnumerable).Cast(Of Object))
            actual = String.Join(" ", CType(actual, IEnumerable).Cast(Of Object))
        End If
        If Not Object.Equals(expected, actual) Then Throw New Exception(what & ": expected <" & expected.ToString() & "> but was <" & actual.ToString() & ">")
    End Sub
End Module
