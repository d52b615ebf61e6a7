''' <summary>
''' The sensor model, the buffer's deletes and the archive: view, deletes in a transaction, and the
''' hourly figures.
''' </summary>
Public Module DataTests

    ''' <summary>
    ''' The model must reach the settings table, not only the data set: Scalar reads it from the
    ''' database, and after CloseAll a new form still shows it.
    ''' </summary>
    Public Sub ChosenModelIsStoredAndStillThereAfterARestart()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        form.Button5.PerformClick()
        form.ComboBox3.SelectedIndex = 1
        Pump(200)
        Equal("MiniGeiger Pancake 7317", form.TextBoxSettings.Text, "model shown")
        Equal("MiniGeiger Pancake 7317", Scalar("SELECT graymodel FROM settings"), "model stored")
        CloseAll()
        Equal("MiniGeiger Pancake 7317", StartForm().TextBoxSettings.Text, "model after a restart")
    End Sub

    Public Sub DeleteSingleRecordRemovesTheSelectedRowAndDeleteAllEmptiesTheBuffer()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        ' Three readings of 10, 20 and 30 CPM. The first Button3 click removes the current row,
        ' which must be the last one read since 20 is left. The second click removes the row at
        ' (0, 0), the 10.
        ReadDatalogger(form, 10, 20, 30)
        form.Button3.PerformClick()
        form.DataGridView1.CurrentCell = form.DataGridView1(0, 0)
        form.Button3.PerformClick()
        Equal({20}, form.GrayDataDataSet.datalogger.Rows.Cast(Of DataRow).Select(Function(r) r("cpm")), "rows left")
        ' Button4 asks first: Cancel leaves the one row, while OK empties both the buffer and the
        ' zg1 graph.
        Answer("Cancel")
        form.Button4.PerformClick()
        Equal(1, form.GrayDataDataSet.datalogger.Rows.Count, "rows after Cancel")
        Answer("OK")
        form.Button4.PerformClick()
        Equal(0, form.GrayDataDataSet.datalogger.Rows.Count, "rows after OK")
        Equal(0, Points(form.zg1).Length, "graph points")
    End Sub

    ''' <summary>
    ''' The main form on tab 2, over the seeded archive.
    ''' </summary>
    Private Function ArchiveTab() As EasyRayWinApp.EasyRayMg
        ' The archive is seeded before the form starts, so the form's first fill already reads
        ' those rows.
        SeedArchive()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        form.TabControl2.SelectedTab = form.TabPage2
        Return form
    End Function

    Public Sub ArchiveTabShowsAllRowsOrOneZoneInTheUnit()
        Dim form As EasyRayWinApp.EasyRayMg = ArchiveTab()
        Equal(4, form.DataGridView2.Rows.Count, "all rows")
        Equal({1, 3, 2, 4}, Points(form.zg2), "uSVh points")
        ' Each combo box takes focus before its selection changes, as it would under a user's
        ' click.
        form.ComboBox2.Focus()
        form.ComboBox2.SelectedIndex = form.ComboBox2.FindStringExact("Roma")
        Equal({369, 492}, form.GrayDataDataSet.ArchivioGen.Rows.Cast(Of DataRow).Select(Function(r) r("CPM")), "zone Roma")
        form.ComboBoxYUnits.Focus()
        form.ComboBoxYUnits.SelectedIndex = 0
        ' The points keep only Roma's two rows after the unit changes, so the zone filter holds
        ' across a change of unit.
        Equal({369, 492}, Points(form.zg2), "CPM points")
        ' Button2 drops the zone filter and shows all four rows again.
        form.Button2.PerformClick()
        Equal(4, form.DataGridView2.Rows.Count, "rows after Reset")
    End Sub

    ''' <summary>
    ''' Row 1 is deleted on both passes. ABORT brings it back, so the second pass again goes from 4
    ''' rows to 3, and CONFIRM keeps the deletion. The database then holds 3 rows and none with CPM
    ''' 369, the row at index 1.
    ''' </summary>
    Public Sub DeleteSingleArchiveRowIsUndoneByAbortAndKeptByConfirm()
        Dim form As EasyRayWinApp.EasyRayMg = ArchiveTab()
        For Each button As Button In {form.ButtonAbortDeleteRecord, form.ButtonConfDeleteRecord}
            ' As a click does: the grid takes focus and the row, then DEL SINGLE takes focus.
            form.DataGridView2.Focus()
            form.DataGridView2.CurrentCell = form.DataGridView2(0, 1)
            form.ButtonDelDefRecord.Focus()
            Pump(100)
            Answer("OK")
            form.ButtonDelDefRecord.PerformClick()
            Equal(3, form.DataGridView2.Rows.Count, "rows before " & button.Text)
            button.PerformClick()
        Next
        Equal(3L, Scalar("SELECT COUNT(*) FROM ArchivioGen"), "rows stored")
        Equal(0L, Scalar("SELECT COUNT(*) FROM ArchivioGen WHERE CPM = 369"), "the selected row stored")
    End Sub

    ''' <summary>
    ''' A pending DEL ALL empties only the grid. The rows come back on ABORT or on leaving the tab
    ''' for TabPage3 or TabPage1, a Cancel at the prompt deletes nothing, and only CONFIRM empties
    ''' the stored table.
    ''' </summary>
    Public Sub DeleteAllArchiveRowsIsUndoneByAbortOrATabSwitchAndKeptByConfirm()
        Dim form As EasyRayWinApp.EasyRayMg = ArchiveTab()
        Answer("OK")
        form.ButtonAllDefRecord.PerformClick()
        Equal(0, form.DataGridView2.Rows.Count, "rows shown before ABORT")
        Check(Not form.ButtonAllDefRecord.Enabled, "DEL ALL again while the delete is pending")
        form.ButtonAbortDeleteRecord.PerformClick()
        Equal(4, form.DataGridView2.Rows.Count, "rows after ABORT")
        For Each page As TabPage In {form.TabPage3, form.TabPage1}
            Answer("OK")
            form.ButtonAllDefRecord.PerformClick()
            form.TabControl2.SelectedTab = page
            Check(Not form.ButtonAbortDeleteRecord.Visible AndAlso form.GrayDataDataSet.ArchivioGen.Rows.Count = 4, "rows after a switch to " & page.Text)
            ' Back on the archive tab, so the next pass starts again from four rows.
            form.TabControl2.SelectedTab = form.TabPage2
        Next
        Answer("Cancel")
        form.ButtonAllDefRecord.PerformClick()
        Equal(4, form.DataGridView2.Rows.Count, "rows after Cancel")
        Answer("OK")
        form.ButtonAllDefRecord.PerformClick()
        form.ButtonConfDeleteRecord.PerformClick()
        Equal(0L, Scalar("SELECT COUNT(*) FROM ArchivioGen"), "rows after CONFIRM")
    End Sub

    ''' <summary>
    ''' The expected figures take each reading's uSVh as its CPM over 123. Hour 10 holds 1, 3 and 2,
    ''' giving total 6, mean 2, min 1, max 3 and count 3. Hour 11 holds only 4, the second point of
    ''' every mode.
    ''' </summary>
    Public Sub HourlyFiguresForAllZonesOrOneInEachMode()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        ' Readings in the buffer, stamped in both fields as online reading stamps them, saved with SAVE ALL.
        For Each reading In {(123, "10:05", "Cagliari"), (369, "10:20", "Roma"), (246, "10:40", "Cagliari"), (492, "11:10", "Roma")}
            Dim stamp As Date = Date.Parse("2026-12-15 " & reading.Item2)
            form.GrayDataDataSet.datalogger.Rows.Add(reading.Item1, stamp, stamp, reading.Item3)
        Next
        Pump(200)
        SaveAll(form)
        form.TabControl2.SelectedTab = form.TabPage3
        Dim hour10 As DataRow = form.GrayDataDataSet.QryRaggrupHouruSVh.Rows(0)
        Equal("10:00", hour10("hour"), "hour")
        ' Rounding to four places lets float sums and means compare equal to the whole numbers
        ' expected.
        Equal({6, 2, 1, 3, 3}, {"TotaluSVh", "MediauSVh", "MinuSVh", "MaxuSVh", "NumberElements"}.Select(Function(c) Math.Round(CDbl(hour10(c)), 4)), "hour 10, all zones")
        For Each mode In {("Media", {2, 4}), ("Min", {1, 4}), ("Max", {3, 4}), ("Total", {6, 4})}
            form.ComboModeTab3.SelectedIndex = form.ComboModeTab3.FindStringExact(mode.Item1)
            Equal(mode.Item2, Points(form.zg3), mode.Item1 & " points")
        Next
        form.ComboBox1.Focus()
        ' In hour 10 Cagliari keeps only 123 and 246 CPM, that is 1 and 2 uSVh: total 3, count 2,
        ' mean 1.5, and no point for hour 11.
        form.ComboBox1.SelectedIndex = form.ComboBox1.FindStringExact("Cagliari")
        Equal({3}, Points(form.zg3), "zone Cagliari totals")
        Equal(2, CInt(form.GrayDataDataSet.QryRaggrupHouruSVh.Rows(0)("NumberElements")), "zone Cagliari count")
        form.ComboModeTab3.Focus()
        form.ComboModeTab3.SelectedIndex = form.ComboModeTab3.FindStringExact("Media")
        Equal({1.5}, Points(form.zg3), "zone Cagliari means")
        ' Button1 drops the zone, leaving hours 10 and 11 of all zones.
        form.Button1.PerformClick()
        Equal(2, form.GrayDataDataSet.QryRaggrupHouruSVh.Rows.Count, "hours after Reset")
    End Sub
End Module
