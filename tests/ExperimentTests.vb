Imports System.IO
Imports System.Reflection
Public Module ExperimentTests
    Public Sub Online()
        Dim form = StartForm()
        Dim t = form.GetType()
        If Environment.GetEnvironmentVariable("NOGRID") = "1" Then form.DataGridView1.DataSource = Nothing
        For Each v In {"42", "55", "60"}
            t.GetField("IniTimerRxOnline", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, 0)
            t.GetField("spBuffer", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, "CPM: " & v & ";" & vbCr)
            t.GetField("FlagReadDataOnline", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, 1)
            Handler(form, "DoMyProcess")
            Pump(200)
            Console.WriteLine(v & ": rows " & form.GrayDataDataSet.datalogger.Rows.Count & " bs " & form.GrayBindingSource.Count & " pos " & form.GrayBindingSource.Position)
        Next
        For Each r As DataRow In form.GrayDataDataSet.datalogger.Rows
            Console.WriteLine(String.Join("|", r.ItemArray))
        Next
    End Sub
End Module
