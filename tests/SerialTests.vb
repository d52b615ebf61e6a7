''' <summary>
''' What the counter sends: online readings, the alarm, the datalogger dump, the graph's unit and
''' SAVE ALL.
''' </summary>
Public Module SerialTests

    ''' <summary>
    ''' Checks the live path from one serial line to a buffer row, the line monitor and the graph,
    ''' and which readings the gap between kept readings lets through.
    ''' </summary>
    Public Sub OnlineReadingAddsARowPerModelAndSkipsReadingsInsideTheGap()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        form.TextBoxInsOnlineNote.Text = "Cagliari"
        ReadOnline(form, "CPM: 246;")
        Dim row As DataRow = form.GrayDataDataSet.datalogger.Rows(0)
        ' For model 712, 246 CPM over 123 CPM per uSv/h gives 2.0 uSv/h, and 2.0 × 0.1139 gives
        ' 0.2278 mR/h; the zone comes from the note box set above.
        Equal({246, 2.0, 0.2278, "Cagliari"}, {row("cpm"), row("uSvh"), row("mRh"), row("zone")}, "reading, model 712")
        Check(form.TextBox1.Text.Contains("CPM: 246;"), "line monitor")
        Equal({246}, Points(form.zg1), "graph")
        ' Sent right after the first, this reading falls inside the gap, so no second row appears
        ' and ReadOnline waits out its full 1.5 s.
        ReadOnline(form, "CPM: 300;")
        Equal(1, form.GrayDataDataSet.datalogger.Rows.Count, "rows after a reading inside the gap")
        form.Button5.PerformClick()
        ' Index 1 picks the Pancake 7317 model; with TrackBar1 at 0, the 2.1 s pause below is what
        ' these tests wait so that the next reading is kept.
        form.ComboBox3.SelectedIndex = 1
        form.TrackBar1.Value = 0
        Pump(2100)
        ReadOnline(form, "CPM: 696;")
        row = form.GrayDataDataSet.datalogger.Rows(1)
        ' Pancake 7317 reads 696 CPM as 2.0 uSv/h, which is 348 CPM per uSv/h, and as 0.2175 mR/h.
        Equal({696, 2.0, 0.2175}, {row("cpm"), row("uSvh"), row("mRh")}, "reading, model Pancake 7317")
        ' Past midnight the clock's seconds restart, below those of the last reading kept.
        Dim lastKept As Reflection.FieldInfo = GetType(EasyRayWinApp.EasyRayMg).GetField("IniTimerRxOnline", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Convert.ChangeType fits the value to the field's declared numeric type; a stamp 60 s
        ' ahead of Timer makes the new reading look earlier than the last kept one.
        lastKept.SetValue(form, Convert.ChangeType(DateAndTime.Timer + 60, lastKept.FieldType))
        ReadOnline(form, "CPM: 696;")
        Equal(3, form.GrayDataDataSet.datalogger.Rows.Count, "rows after a reading past midnight")
    End Sub

    Public Sub AlarmTimerRunsAboveTheThresholdAndStopsBelowItOrWhenOff()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        form.TrackBar1.Value = 0
        ' CheckBox has no PerformClick, so its protected OnClick is called to toggle it as a
        ' user's click would.
        Raise(form.CheckBox1, "OnClick")
        Equal("Alarm ON", form.CheckBox1.Text, "alarm switch")
        ReadOnline(form, "CPM: 123;")
        Check(form.TimerAttuatoreTonoAllarmi.Enabled, "1 uSv/h is above 0.2")
        Pump(200)
        Equal(3000, form.TimerAttuatoreTonoAllarmi.Interval, "the tone repeats every 3 s")
        Raise(form.CheckBoxTriggerRange2, "OnClick")
        Equal(" 10", form.LabelUSVTrigger.Text, "threshold of range 2")
        Pump(2100)
        ReadOnline(form, "CPM: 123;")
        Check(Not form.TimerAttuatoreTonoAllarmi.Enabled, "1 uSv/h is below 10")
        Raise(form.CheckBoxTriggerRange1, "OnClick")
        Pump(2100)
        ReadOnline(form, "CPM: 123;")
        Check(form.TimerAttuatoreTonoAllarmi.Enabled, "1 uSv/h is above 0.2 again")
        form.TrackBar2.Value = 20
        ' Setting Value raises no Scroll event, hence OnScroll; the slider counts tenths, so 20
        ' gives a threshold of 2 and 5 gives 0.5 uSv/h.
        Raise(form.TrackBar2, "OnScroll")
        Equal(" 2", form.LabelUSVTrigger.Text, "threshold on the slider")
        Pump(2100)
        ReadOnline(form, "CPM: 123;")
        Check(Not form.TimerAttuatoreTonoAllarmi.Enabled, "1 uSv/h is below the slider's 2")
        form.TrackBar2.Value = 5
        Raise(form.TrackBar2, "OnScroll")
        Pump(2100)
        ReadOnline(form, "CPM: 123;")
        Check(form.TimerAttuatoreTonoAllarmi.Enabled, "1 uSv/h is above the slider's 0.5")
        Raise(form.CheckBox1, "OnClick")
        Check(Not form.TimerAttuatoreTonoAllarmi.Enabled, "OFF stops the alarm")
    End Sub

    Public Sub DataloggerDumpFillsTheBufferSixtySecondsApartAndResetsTheButtons()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        Send(form.ButtonReadDatalogger, "CPM: 40;" & vbCr & "MiniGeiger datalogger <3>" & vbCrLf & "CPMLG: 15;" & vbCrLf & "CPMLG: 20;" & vbCrLf & "CPMLG: 30;" & vbCrLf & "EOF" & vbCrLf)
        Check(Pump(3000, Function() form.ButtonReadDatalogger.Text = "Start Datalogger Read"), "the dump did not end")
        Dim rows As DataRow() = form.GrayDataDataSet.datalogger.Rows.Cast(Of DataRow).ToArray()
        ' Equal joins both sides into text, so the integer array can be compared with the cells
        ' the query yields.
        Equal({15, 20, 30}, rows.Select(Function(r) r("cpm")), "records")
        ' Each record is stamped from the clock as it is parsed, so a second may tick between two.
        Dim gaps As Double() = {1, 2}.Select(Function(i) (CDate(rows(i)("TimeAck")) - CDate(rows(i - 1)("TimeAck"))).TotalSeconds).ToArray()
        Check(gaps.All(Function(g) g = 60 OrElse g = 61), "seconds between records: " & String.Join(" ", gaps))
        ' Both text boxes and the progress bar end at the dump's declared count of 3.
        Equal({"3", "3", 3}, {form.TextBoxEOFRecord.Text, form.TextBoxNrecord.Text, form.ToolStripProgressBar1.Value}, "counters")
        Check(form.ButtonReadRealtimeData.Enabled AndAlso Not form.TextBox1.Text.Contains("CPM: 40;"), "buttons reset, live reading stripped")
    End Sub

    Public Sub GraphUnitRedrawsTheBufferInThatUnit()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        ReadDatalogger(form, 123, 246)
        ' Points rounds to four places; the Becq values match CPM / 60, so 123 / 60 = 2.05 and 246
        ' / 60 = 4.1.
        For Each unit In {("uSVh", {1.0, 2.0}), ("mRh", {0.1139, 0.2278}), ("Becq", {2.05, 4.1}), ("CPM", {123.0, 246.0})}
            form.ComboGraphZg1Unit.SelectedIndex = form.ComboGraphZg1Unit.FindStringExact(unit.Item1)
            Equal(unit.Item2, Points(form.zg1), unit.Item1)
        Next
    End Sub

    Public Sub SaveAllPutsEveryBufferRowIntoTheArchive()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        form.ButtonSaveData.PerformClick()
        Check(Pump(500, Function() form.ButtonSaveData.Enabled AndAlso form.ButtonReadRealtimeData.Enabled), "buttons after SAVE ALL of an empty buffer")
        form.TextBoxInsOnlineNote.Text = "Roma"
        ReadDatalogger(form, 123, 246, 369)
        SaveAll(form)
        ' SQLite's COUNT comes back as a Long, and Equal uses Object.Equals, so 3L is needed to
        ' match.
        Equal(3L, Scalar("SELECT COUNT(*) FROM ArchivioGen WHERE Zone = 'Roma'"), "archive rows")
        Equal({2.0, 0.2278, 4.1}, {"uSVh", "mRh", "Becquerel"}.Select(Function(c) Math.Round(CDbl(Scalar("SELECT " & c & " FROM ArchivioGen WHERE CPM = 246")), 4)), "converted values")
        Check(form.TabControl2.SelectedTab Is form.TabPage2 AndAlso form.zg2.GraphPane.Title.Text = "All Local Buffer is Saved", "tab 2 with its graph")
    End Sub
End Module
