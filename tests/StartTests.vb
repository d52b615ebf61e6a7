''' <summary>
''' The start, the graphs' double-click, About and Exit.
''' </summary>
Public Module StartTests

    ''' <summary>
    ''' SeedArchive runs before the form starts so that its tables load the four readings: two
    ''' zones, Cagliari and Roma, and two hours, 10 and 11 o'clock.
    ''' </summary>
    Public Sub StartOpensTheTabsFillsTheTablesAndNamesThePort()
        SeedArchive()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        Equal(3, form.TabControl2.TabPages.Count, "tabs")
        Equal("Minigeiger712/4011/305", form.TextBoxSettings.Text, "saved sensor model")
        Equal(2, form.GrayDataDataSet.modelli.Rows.Count, "models")
        Equal(4, form.GrayDataDataSet.ArchivioGen.Rows.Count, "archive rows")
        Equal(2, form.GrayDataDataSet.QryRaggrupZone.Rows.Count, "zones")
        Equal(2, form.GrayDataDataSet.QryRaggrupHouruSVh.Rows.Count, "hours")
        Dim ports As String() = My.Computer.Ports.SerialPortNames.ToArray()
        ' The expected status depends on the machine's ports and names the last one listed; it is
        ' polled for up to 4 s.
        Dim status As String = If(ports.Length = 0, "ComPort not Detected", "ComPort Detected: " & ports.Last())
        Check(Pump(4000, Function() form.ToolStripStatusLabel1.Text = status), "status bar: " & form.ToolStripStatusLabel1.Text)
    End Sub

    Public Sub DoubleClickEnlargesEachGraphAndDocksItAgain()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        ' Two window positions check that the sizes do not depend on where the form stands; zg1
        ' docks narrower than zg2 and zg3.
        For Each place As Point In {New Point(100, 100), New Point(700, 300)}
            form.Location = place
            For Each graph As ZedGraph.ZedGraphControl In {form.zg1, form.zg2, form.zg3}
                Dim docked As Integer = If(graph Is form.zg1, 439, 874)
                ' A left double-click at 5,5 goes through the control's own OnMouseDoubleClick, as
                ' a user's would.
                Raise(graph, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                Equal(New Size(1001, 450), graph.Size, graph.Name & " enlarged at " & place.ToString())
                Raise(graph, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                Equal(docked, graph.Width, graph.Name & " docked at " & place.ToString())
            Next
        Next
    End Sub

    Public Sub AboutShowsTheAssemblyAndOkBringsBackTheMainWindow()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        form.ToolStripMenuItem2.PerformClick()
        Pump(300)
        ' The default instance is the one the menu item shows; its texts come from the program's
        ' assembly, which Runner puts behind My.Application.Info.
        Dim about As EasyRayWinApp.AboutBox = EasyRayWinApp.My.MyProject.Forms.AboutBox
        Check(about.Visible, "About is shown")
        Equal("Informazioni su EasyRay", about.Text, "title")
        Equal("EasyRay", about.LabelProductName.Text, "product")
        Equal("Versione 1.1.0.0", about.LabelVersion.Text, "version")
        Equal("Copyright © EasyRay developers 2026", about.LabelCopyright.Text, "copyright")
        Equal("EasyRay developers", about.LabelCompanyName.Text, "company")
        Check(about.TextBoxDescription.Text.StartsWith("Reads a MiniGeiger"), "description")
        Check(about.LogoPictureBox.Image IsNot Nothing, "logo")
        about.OKButton.PerformClick()
        Pump(200)
        ' OK must both hide About and leave the main window visible.
        Check(Not about.Visible AndAlso form.Visible, "OK hides About and shows the main window")
    End Sub

    ''' <summary>
    ''' Exit is tried twice: on a fresh form, and after a datalogger read has put a row in the
    ''' buffer.
    ''' </summary>
    Public Sub ExitClosesTheProgram()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        form.MenuToolStripMenuItem.PerformClick()
        Pump(200)
        Check(form.IsDisposed, "the main window is closed")
        ' A datalogger row leaves uSvh and mRh empty, which their numeric columns can't take.
        form = StartForm()
        Send(form.ButtonReadDatalogger, "MiniGeiger datalogger <1>" & vbCrLf & "CPMLG: 15;" & vbCrLf & "EOF" & vbCrLf)
        Check(Pump(3000, Function() form.ButtonReadDatalogger.Text = "Start Datalogger Read"), "the dump did not end")
        ' The second exit closes the form whose buffer holds that row.
        form.MenuToolStripMenuItem.PerformClick()
        Pump(200)
        Check(form.IsDisposed, "the main window is closed after a datalogger read")
    End Sub
End Module
