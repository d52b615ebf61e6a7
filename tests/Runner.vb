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
        AddHandler Application.ThreadException, Sub(s, e) Throw New Exception("Unhandled in a handler", e.Exception)
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        For Each type As Type In GetType(Runner).Assembly.GetTypes().Where(Function(t) t.Name.EndsWith("Tests")).OrderBy(Function(t) t.Name)
            For Each test As MethodInfo In type.GetMethods(BindingFlags.Public Or BindingFlags.Static).OrderBy(Function(m) m.MetadataToken)
                If args.Length > 0 AndAlso Not test.Name.Contains(args(0)) Then Continue For
                Dim folder As String = Path.Combine(Path.GetTempPath(), "easyray-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(folder)
                File.Copy(Path.Combine(here, "allarme.wav"), Path.Combine(folder, "allarme.wav"))
                Environment.CurrentDirectory = folder
                RunSql(File.ReadAllText(Path.Combine(here, "GrayData.sql")))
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
    ''' Runs a private event handler of the form.
    ''' </summary>
    Public Sub Handler(form As Form, name As String)
        form.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
    End Sub

    Public Sub Check(condition As Boolean, message As String)
        If Not condition Then Throw New Exception(message)
    End Sub

    Public Sub Equal(expected As Object, actual As Object, what As String)
        If Not Object.Equals(expected, actual) Then Throw New Exception(what & ": expected <" & CStr(expected) & "> but was <" & CStr(actual) & ">")
    End Sub
End Module
