' Event handlers for a Windows Forms window with three ZedGraph graph tabs, plus deleting the
' archive, exporting to Excel, printing, serial-port reading and the alarm threshold. Table
' adapters fill the typed dataset, and the bound grids feed CreateGraphByDataGridView or
' LoadDataGraphZg3, which read cell values by column index into curves. Deleting all records opens
' a transaction on the shared myconn/mytransaction and leaves it open. The visible
' ButtonAbortDeleteRecord marks that pending state until a commit, a rollback or entering TabPage1
' or TabPage3 ends it and closes the connection. The two reading modes are made exclusive through
' the Flag fields and by disabling each other's button.
Imports System.IO
Imports ZedGraph

Partial Public Class EasyRayMg
    ''' <summary>
    ''' Starts a delete-all that is only provisional: the transaction stays open when this handler
    ''' returns, and the confirm and abort buttons become the only way (besides switching to
    ''' TabPage1 or TabPage3) to commit or roll it back.
    ''' </summary>
    Private Sub ButtonAllDefRecord_Click(sender As Object, e As EventArgs) Handles ButtonAllDefRecord.Click
        myconn = ArchivioGenTableAdapter.Connection
        mycommand.Connection = myconn

        ' Cancel or closing the box leaves the archive untouched.
        If MsgBox("confirm Delete ?", MsgBoxStyle.OkCancel, "Delete All Record") = MsgBoxResult.Ok Then

            ButtonConfDeleteRecord.Visible = True
            ButtonAbortDeleteRecord.Visible = True
            ButtonDelDefRecord.Enabled = False
            ButtonAllDefRecord.Enabled = False

            ' Pushes any pending grid edit into the dataset before the table is emptied and
            ' refilled, so the edit is not left dangling on a row that disappears.
            ArchivioGenBindingSource.EndEdit()
            myconn.Open()
            mytransaction = myconn.BeginTransaction()
            mycommand.Connection = myconn
            ' Assigning the transaction to the adapter makes DeleteAllQuery run inside it, so the
            ' rows can still be restored by Rollback in the abort handler or the tab-enter
            ' handlers.
            ArchivioGenTableAdapter.Transaction = mytransaction
            ArchivioGenTableAdapter.DeleteAllQuery()

            ' The refill reads through the same open connection, so the grid already shows the
            ' table as it is inside the uncommitted transaction.
            ArchivioGenTableAdapter.Fill(Me.GrayDataDataSet.ArchivioGen)

            zg2.GraphPane.CurveList.Clear()
            zg2.AxisChange()
            zg2.Invalidate()
            zg2.GraphPane.Title.Text = ""
            Dim Unitstring = ComboBoxYUnits.Text
            CreateGraphByDataGridView(zg2, DataGridView2, ArchivioGenBindingSource, Unitstring, "All record deleted")

        End If

    End Sub

    Private Sub zg1_MouseDoubleClick(sender As Object, e As MouseEventArgs)

        ' Width is the only state: below 1001 the graph is enlarged, exactly 1001 restores it, and
        ' any width above 1001 leaves it unchanged.
        If zg1.Width < 1001 Then
            ' Me.Location is the form's outer corner in screen coordinates; adding an offset and
            ' converting with PointToClient places the graph relative to that corner. For example,
            ' a form at (200, 100) gives screen point (210, 140), which is then shifted by the
            ' client-area origin.
            zg1.Location = Me.PointToClient(New Point(Me.Location.X + 10, Me.Location.Y + 40))
            zg1.Width = 1001
            zg1.Height = 450
        Else
            If zg1.Width = 1001 Then
                zg1.Location = Me.PointToClient(New Point(Me.Location.X + 562, Me.Location.Y + 72))
                zg1.Width = 439
                zg1.Height = 227
            End If
        End If

    End Sub

    ''' <summary>
    ''' Entering the tab reloads the whole archive, clearing the curves first so the rebuilt graph
    ''' does not stack on the old ones.
    ''' </summary>
    Private Sub TabPage2_enter(sender As Object, e As EventArgs) Handles TabPage2.Enter

        zg2.GraphPane.CurveList.Clear()
        zg2.AxisChange()
        zg2.Invalidate()
        zg2.GraphPane.Title.Text = ""

        ArchivioGenTableAdapter.Fill(Me.GrayDataDataSet.ArchivioGen)

        Dim Unitstring = ComboBoxYUnits.Text
        CreateGraphByDataGridView(zg2, DataGridView2, ArchivioGenBindingSource, Unitstring, "Graphics of all Data stored")
    End Sub

    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        ' The label mirrors the slider value as plain text on every scroll step.
        LabelSeconds.Text = TrackBar1.Value.ToString
    End Sub


    Private Sub ButtonExportData1_Click(sender As Object, e As EventArgs) Handles ButtonExportData1.Click

        SaveFileDialog1.Title = "Please select path and write filename"
        SaveFileDialog1.InitialDirectory = "\"
        SaveFileDialog1.DefaultExt = ".xls"
        SaveFileDialog1.Filter = "Excel importable files (*.xls)|*.xls"
        ' Cancel ends the export before any file is created.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim nomefile = SaveFileDialog1.FileName
        If nomefile <> "" Then
            ' Exports the datalogger grid of the first tab, using the unit currently chosen for
            ' the zg1 graph.
            ExportToExcelFileForTabPage1_2(nomefile, DataGridView1, DataloggerBindingSource, ComboGraphZg1Unit.Text)
        End If


    End Sub

    Private Sub zg2_MouseDoubleClick1(sender As Object, e As MouseEventArgs) Handles zg2.MouseDoubleClick

        If zg2.Width < 1001 Then
            zg2.Location = Me.PointToClient(New Point(Me.Location.X + 10, Me.Location.Y + 40))
            zg2.Width = 1001
            zg2.Height = 450
        Else
            If zg2.Width = 1001 Then
                zg2.Location = Me.PointToClient(New Point(Me.Location.X + 15, Me.Location.Y + 280)) 'Il Y location è relativo alla Y del Form!
                zg2.Width = 874
                zg2.Height = 228
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the unit changes here; the archive table is not refilled, so any zone filter already
    ''' applied stays in effect.
    ''' </summary>
    Private Sub ComboBoxYUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxYUnits.SelectedIndexChanged
        zg2.GraphPane.CurveList.Clear()
        zg2.AxisChange()
        zg2.Invalidate()
        zg2.GraphPane.Title.Text = ""

        Dim Unitstring = ComboBoxYUnits.Text
        CreateGraphByDataGridView(zg2, DataGridView2, ArchivioGenBindingSource, Unitstring, "Selected Units: " & ComboBoxYUnits.Text)
    End Sub


    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Replaces the archive contents with only the rows of the chosen zone before plotting, so
        ' later unit changes plot that filtered set.
        ArchivioGenTableAdapter.FillByZone(Me.GrayDataDataSet.ArchivioGen, ComboBox2.Text)

        zg2.GraphPane.CurveList.Clear()
        zg2.AxisChange()
        zg2.Invalidate()
        zg2.GraphPane.Title.Text = ""

        Dim Unitstring = ComboBoxYUnits.Text
        CreateGraphByDataGridView(zg2, DataGridView2, ArchivioGenBindingSource, Unitstring, "Selected Zone: " & ComboBox2.Text)
    End Sub


    Private Sub TabPage3_enter(sender As Object, e As EventArgs) Handles TabPage3.Enter
        ' A visible abort button means a delete-all transaction is still open. Rolling back and
        ' refilling restores the rows, and closing the connection ends the pending state before
        ' the hourly data is loaded.
        If ButtonAbortDeleteRecord.Visible = True Then
            ArchivioGenTableAdapter.Transaction.Rollback()
            ArchivioGenTableAdapter.Fill(Me.GrayDataDataSet.ArchivioGen)

            myconn.Close()

            ButtonConfDeleteRecord.Visible = False
            ButtonAbortDeleteRecord.Visible = False
            ButtonAllDefRecord.Enabled = True
            ButtonDelDefRecord.Enabled = True
        End If
        Dim GraphTitle As String
        ' Loads the hourly aggregation for all zones, which resets any zone filter from ComboBox1.
        QryRaggrupHouruSVhTableAdapter.Fill(Me.GrayDataDataSet.QryRaggrupHouruSVh)
        GraphTitle = "All Zone - Interpolate Graphics by Hour"
        LoadDataGraphZg3(GraphTitle)
    End Sub

    ''' <summary>
    ''' Builds the zg3 date-axis curve from DataGridView3, which must already hold filled data.
    ''' Column 0 holds the date, column 1 the time, and columns 2 to 5 hold total, average, min and
    ''' max, chosen by ComboModeTab3.
    ''' </summary>
    Sub LoadDataGraphZg3(ByVal GraphTitle As String)
        zg3.GraphPane.CurveList.Clear()
        zg3.AxisChange()
        zg3.Invalidate()
        zg3.GraphPane.Title.Text = GraphTitle

        ' come modificare asseX, asseY e Titolo grafico devo impostare la proprieta GraphPane. 
        Dim ModeTab3 = ComboModeTab3.Text
        Dim myPane As GraphPane = zg3.GraphPane

        ' intestazione
        Dim tDate As String
        Dim tUnits As Double

        zg3.Refresh()

        myPane.Title.Text = GraphTitle
        myPane.XAxis.Title.Text = "Date"
        myPane.YAxis.Title.Text = "My Y Axis"

        myPane.XAxis.Scale.Format = "dd-MMM-yy HH:mm"

        Dim GraphXvalue As Double
        Dim GraphYvalue As Double
        Dim list As New PointPairList()
        QryRaggrupHouruSVhBindingSource.MoveFirst()
        ' Rows are read from the grid by index i, while MoveFirst and MoveNext only advance the
        ' binding source's position alongside.
        For i As Integer = 0 To QryRaggrupHouruSVhBindingSource.Count - 1
            '-------------------------------------
            Dim kd As Integer
            kd = 0
            tDate = DataGridView3.Item(kd, i).Value.ToString
            ' Keeps the first 10 characters of the date text, which in a dd/MM/yyyy-style culture
            ' is the date without its time part.
            tDate = Mid(tDate, 1, 10)

            kd = 1
            Dim tTime = DataGridView3.Item(kd, i).Value.ToString

            ' Detects the culture's time separator by formatting the current time and searching
            ' from character 7 onward. If both ':' and '.' are found, '.' wins because it is
            ' checked second; if neither is found, stTotT stays empty.
            Dim Hm1 As String = Date.Now.ToString()
            Dim wpt As Integer = 7 ' partenza verifica
            Dim stdel1 As String = ""
            Dim stT As String = ""
            Dim stTotT As String = ""

            If InStr(wpt, Hm1, ":") > 0 Then stdel1 = ":"
            If InStr(wpt, Hm1, ".") > 0 Then stdel1 = "."

            ' Appends a zero seconds field with the detected separator, so the text matches the
            ' current culture's time format for Date.Parse.
            If stdel1 = "." Then stTotT = tDate & " " & tTime & ".00"
            If stdel1 = ":" Then stTotT = tDate & " " & tTime & ":00"

            Dim tDateTime1 As Date
            ' Date.Parse uses the current culture and throws FormatException on text it cannot
            ' read, including the empty string left when no separator was found.
            tDateTime1 = Date.Parse(stTotT)

            ' ZedGraph date axes take OLE Automation date numbers.
            GraphXvalue = tDateTime1.ToOADate
            ' Only the four texts "Total", "Media", "Min" and "Max" pick a column. tUnits is
            ' declared outside the loop, so any other mode text plots 0 on the first row and
            ' repeats the previous value after that.
            Select Case ModeTab3
                Case "Total" 'totale
                    kd = 2
                    tUnits = (DataGridView3.Item(kd, i).Value)
                Case "Media" 'media CPM
                    kd = 3
                    tUnits = (DataGridView3.Item(kd, i).Value)
                Case "Min" 'min cpm
                    kd = 4
                    tUnits = (DataGridView3.Item(kd, i).Value)
                Case "Max" 'max CPM
                    kd = 5
                    tUnits = (DataGridView3.Item(kd, i).Value)
            End Select

            GraphYvalue = tUnits
            list.Add(GraphXvalue, GraphYvalue)
            QryRaggrupHouruSVhBindingSource.MoveNext()
        Next
        ' Generate a red curve with diamond
        ' symbols, and "My Curve" in the legend
        Dim myCurve As LineItem = myPane.AddCurve("My Curve", list, Color.Red, SymbolType.Diamond)
        ' Tell ZedGraph to refigure the
        ' axes since the data have changed
        myPane.XAxis.Type = AxisType.Date
        ' AxisChange recomputes the scale ranges from the new points and must follow the switch to
        ' a date axis; otherwise the X range is not rescaled for the date values.
        zg3.AxisChange()
        zg3.Update()
        zg3.Refresh()
    End Sub

    ''' <summary>
    ''' Double-click toggles between an enlarged layout (1001 x 450) and the docked layout. The
    ''' graph's width tells the two apart.
    ''' </summary>
    Private Sub zg3_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles zg3.MouseDoubleClick
        If zg3.Width < 1001 Then
            zg3.Location = Me.PointToClient(New Point(Me.Location.X + 10, Me.Location.Y + 40))
            zg3.Width = 1001
            zg3.Height = 450
        Else
            If zg3.Width = 1001 Then
                zg3.Location = Me.PointToClient(New Point(Me.Location.X + 5, Me.Location.Y + 274)) 'Il Y location è relativo alla Y del Form!
                zg3.Width = 874
                zg3.Height = 228
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-plots the rows already loaded in the hourly table without refilling, so the zone chosen
    ''' earlier in ComboBox1 stays in effect.
    ''' </summary>
    Private Sub ComboModeTab3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboModeTab3.SelectedIndexChanged
        Dim GraphTitle As String
        GraphTitle = "All Zone - Graphics interpolate  by Hour"
        LoadDataGraphZg3(GraphTitle)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Fill Graphics interpolate with data by Hour
        QryRaggrupHouruSVhTableAdapter.FillBy(Me.GrayDataDataSet.QryRaggrupHouruSVh, ComboBox1.Text)

        Dim GraphTitle As String
        GraphTitle = ComboBox1.Text & " Zone - Graphics interpolate by Hour"
        LoadDataGraphZg3(GraphTitle)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Reloads the unfiltered hourly data, undoing a ComboBox1 zone selection.
        QryRaggrupHouruSVhTableAdapter.Fill(Me.GrayDataDataSet.QryRaggrupHouruSVh)
        Dim GraphTitle As String
        GraphTitle = "All Zone - Graphics interpolate by Hour"
        LoadDataGraphZg3(GraphTitle)
    End Sub

    Private Sub MenuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuToolStripMenuItem.Click
        ' Closing the About box first keeps that window from staying open after the main form
        ' closes.
        AboutBox.Close()
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        AboutBox.Show()
    End Sub

    Private Sub PrintGraphicsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintGraphicsToolStripMenuItem.Click
        ' Here Print Graphics
        Dim TitleGraphToprint As String
        Dim tTitleLen As Integer

        ' Clears zg1 before the title prompt; if the user cancels, the graph stays empty until
        ' another handler redraws it.
        zg1.GraphPane.CurveList.Clear()
        zg1.AxisChange()
        zg1.Invalidate()
        zg1.GraphPane.Title.Text = ""

        ' Cancel or an empty entry ends printing. A title over 50 characters, for example 51,
        ' shows a warning and asks again, so the loop only continues with 1 to 50 characters.
        Do
            TitleGraphToprint = InputBox("Insert Title of Graph to print (Max 50 char)", "Print Graphics")
            If TitleGraphToprint = "" Then Exit Sub
            tTitleLen = Len(TitleGraphToprint)
            If tTitleLen <= 50 Then Exit Do
            MsgBox("Title is too long, please rewrite it", MsgBoxStyle.Exclamation)
        Loop

        ' TitleStrGraphZg1 is a shared field, so the title entered here also appears when the unit
        ' or settings handlers redraw zg1 later.
        TitleStrGraphZg1 = TitleGraphToprint & "  "
        Dim Unitstring = ComboGraphZg1Unit.Text
        CreateGraphByDataGridView(zg1, DataGridView1, DataloggerBindingSource, Unitstring, TitleStrGraphZg1 & " Units: " & Unitstring & "  Zone: " & TextDbaseZone.Text)

        PrintDialog1.Document = PrintDocument1
        ' The dialog result is not checked, so the printer settings are copied and the preview
        ' opens even after Cancel.
        PrintDialog1.ShowDialog()

        ' PrintDocument1 is a WithEvents field, which Handles requires. Assigning the graph's own
        ' PrintDocument moves PrintDocument1_PrintPage onto that document, so the form caption is
        ' drawn on the graph page too. The printer and page chosen in the dialog go with it.
        If TabControl2.SelectedTab Is TabPage1 Then PrintDocument1 = zg1.PrintDocument
        If TabControl2.SelectedTab Is TabPage2 Then PrintDocument1 = zg2.PrintDocument
        If TabControl2.SelectedTab Is TabPage3 Then PrintDocument1 = zg3.PrintDocument
        PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
        PrintDocument1.DefaultPageSettings = PrintDialog1.PrinterSettings.DefaultPageSettings


        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()

    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Page coordinates are in hundredths of an inch, so the form caption is drawn 1 inch from
        ' the left and 7 inches down, in TextBox1's font.
        e.Graphics.DrawString(Me.Text, TextBox1.Font, Brushes.Blue, 100, 700)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ArchivioGenTableAdapter.Fill(Me.GrayDataDataSet.ArchivioGen)
        Dim Unitstring = ComboBoxYUnits.Text
        CreateGraphByDataGridView(zg2, DataGridView2, ArchivioGenBindingSource, Unitstring, "Graphics of all Data stored")
    End Sub

    Private Sub ButtonConfDeleteRecord_Click(sender As Object, e As EventArgs) Handles ButtonConfDeleteRecord.Click
        ' The grid already shows the emptied table from the delete handler, so committing needs no
        ' refill; closing the connection ends the pending state.
        mytransaction.Commit()
        myconn.Close()
        zg2.GraphPane.CurveList.Clear()
        zg2.AxisChange()
        zg2.Invalidate()
        zg2.GraphPane.Title.Text = ""
        Dim Unitstring = ComboBoxYUnits.Text
        CreateGraphByDataGridView(zg2, DataGridView2, ArchivioGenBindingSource, Unitstring, "Delete One Record")
        ButtonConfDeleteRecord.Visible = False
        ButtonAbortDeleteRecord.Visible = False
        ButtonAllDefRecord.Enabled = True
        ButtonDelDefRecord.Enabled = True
    End Sub

    Private Sub ButtonAbortDeleteRecord_Click(sender As Object, e As EventArgs) Handles ButtonAbortDeleteRecord.Click
        ' Rollback restores the deleted rows in the database, and the Fill that follows makes the
        ' grid show them again.
        ArchivioGenTableAdapter.Transaction.Rollback()
        ArchivioGenTableAdapter.Fill(Me.GrayDataDataSet.ArchivioGen)

        myconn.Close()

        ButtonConfDeleteRecord.Visible = False
        ButtonAbortDeleteRecord.Visible = False
        ButtonAllDefRecord.Enabled = True
        ButtonDelDefRecord.Enabled = True

    End Sub

    Private Sub zg1_MouseEnter(sender As Object, e As EventArgs)
        LabelMsgGraphZg1.Visible = True
        TimerShowMsgLabel.Enabled = True


    End Sub

    Private Sub TimerShowMsgLabel_Tick(sender As Object, e As EventArgs) Handles TimerShowMsgLabel.Tick
        ' One timer serves both graph hint labels: whichever MouseEnter started it, the first tick
        ' hides both and stops the timer.
        TimerShowMsgLabel.Enabled = False
        LabelMsgGraphZg1.Visible = False
        LabelMsgGraphZg2.Visible = False
    End Sub

    ''' <summary>
    ''' Writes a header row at row 0, then one row per bound record at row i + 1. Column 0 holds the
    ''' count converted to Yunits, followed by date, time and zone. BeginWrite must come before the
    ''' cells, and EndWrite before the stream is closed.
    ''' </summary>
    Sub ExportToExcelFileForTabPage1_2(ByVal NomeFileToWrite As String, ByVal DataGridViewID As DataGridView, ByVal bindingsource As BindingSource, ByVal Yunits As String)

        ' FileMode.Create overwrites an existing file of the same name.
        Dim Wstream As New FileStream(NomeFileToWrite, FileMode.Create)
        Dim wExcel As New ExcelWriter(Wstream)

        wExcel.BeginWrite()
        wExcel.WriteCell(0, 0, Yunits)
        wExcel.WriteCell(0, 1, "Date")
        wExcel.WriteCell(0, 2, "Time")
        wExcel.WriteCell(0, 3, "Zone")

        Dim toCpm As Integer

        bindingsource.MoveFirst()
        For i As Integer = 0 To bindingsource.Count - 1
            '---- COLUMN 0
            Dim k As Integer
            Dim tCount As Double
            k = 0
            ' Assigning the grid's Object value to an Integer rounds any fraction to the nearest
            ' whole number, with halves going to the even number.
            toCpm = (DataGridViewID.Item(k, i).Value)
            ' CPM is written as is. uSVh and mRh divide by their conversion factors, and Becq
            ' divides by 60 (for example, 100 CPM gives 1.6667); these three are rounded to 4
            ' decimals.
            Select Case Yunits
                Case "CPM"
                    tCount = toCpm
                Case "uSVh"
                    tCount = toCpm / FtConVCpmUSvLND712M4011
                    tCount = Math.Round(tCount, 4)
                Case "mRh"
                    tCount = toCpm / FtConVCpmMRhLND712M4011
                    tCount = Math.Round(tCount, 4)
                Case "Becq"
                    tCount = toCpm / 60
                    tCount = Math.Round(tCount, 4)
            End Select


            wExcel.WriteCell(i + 1, 0, tCount)
            '-----------------------------------------------------------------
            ' COLUMN 1
            Dim tData As String
            Dim tTime As String
            k = 1
            tData = DataGridViewID.Item(k, i).Value.ToString
            tData = Mid(tData, 1, 10)
            wExcel.WriteCell(i + 1, 1, tData)
            '------------------------------------------------------------------------
            ' COLUMN 2
            k = 2
            tTime = DataGridViewID.Item(k, i).Value.ToString
            Dim lTime As Integer = tTime.Length
            ' Takes 5 characters starting 8 from the end, so text ending in HH:mm:ss yields HH:mm.
            ' Text shorter than 8 characters gives a start below 1, and Mid then throws
            ' ArgumentException.
            tTime = Mid(tTime, lTime - 7, 5)
            wExcel.WriteCell(i + 1, 2, tTime)
            Dim tDateTime1 As Date
            tDateTime1 = Date.Parse(tData & " " & tTime)
            '---------------------------------------------------------------------
            ' COLUMN 3
            Dim tZona As String
            k = 3
            tZona = DataGridViewID.Item(k, i).Value.ToString
            wExcel.WriteCell(i + 1, 3, tZona)

            bindingsource.MoveNext()
        Next

        wExcel.EndWrite()

        ' The stream is closed only after EndWrite, so everything written ends up in the file.
        Wstream.Close()

    End Sub

    Private Sub zg2_MouseEnter(sender As Object, e As EventArgs) Handles zg2.MouseEnter
        LabelMsgGraphZg2.Visible = True
        TimerShowMsgLabel.Enabled = True
    End Sub

    Private Sub TabPage1_Enter(sender As Object, e As EventArgs) Handles TabPage1.Enter
        ' Same rollback as when entering TabPage3: leaving for the first tab cancels a delete-all
        ' that is still waiting for confirmation.
        If ButtonAbortDeleteRecord.Visible = True Then
            ArchivioGenTableAdapter.Transaction.Rollback()
            ArchivioGenTableAdapter.Fill(Me.GrayDataDataSet.ArchivioGen)

            myconn.Close()

            ButtonConfDeleteRecord.Visible = False
            ButtonAbortDeleteRecord.Visible = False
            ButtonAllDefRecord.Enabled = True
            ButtonDelDefRecord.Enabled = True
        End If

    End Sub

    Public Function CompareDate(ByVal date1 As DateTime, ByVal date2 As DateTime) As Integer
        ' Returns a negative number, zero or a positive number when date1 is earlier than, equal
        ' to or later than date2.
        Return DateTime.Compare(date1, date2)
    End Function

    Private Sub scalerbox_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub zg1_Load(sender As Object, e As EventArgs)

    End Sub

    Private Sub zg1_Load_1(sender As Object, e As EventArgs) Handles zg1.Load

    End Sub

    Private Sub zg1_MouseDoubleClick1(sender As Object, e As MouseEventArgs) Handles zg1.MouseDoubleClick

        ' The settings label and box are hidden whenever the graph is double-clicked, and reappear
        ' only when the graph is restored from exactly 1001 wide.
        Label16.Visible = False
        TextBoxSettings.Visible = False

        If zg1.Width < 1001 Then
            zg1.Location = Me.PointToClient(New Point(Me.Location.X + 10, Me.Location.Y + 40))
            zg1.Width = 1001
            zg1.Height = 450
        Else
            If zg1.Width = 1001 Then
                zg1.Location = Me.PointToClient(New Point(Me.Location.X + 562, Me.Location.Y + 72))
                zg1.Width = 439
                zg1.Height = 227
                Label16.Visible = True
                TextBoxSettings.Visible = True
            End If
        End If

        ' Shows the hint label on every double-click; the timer hides it again.
        LabelMsgGraphZg1.Visible = True
        TimerShowMsgLabel.Enabled = True


    End Sub


    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged

        ' -------- START CONTROLS E VERIFICHE !!!!!!!!!!!!
        If InClosingForm = True Then GoTo exit_sub

        TextBoxSettings.ReadOnly = False
        TextBoxSettings.Visible = True
        TextBoxSettings.Focus()
        TextBoxSettings.Text = ComboBox3.Text ' mainback_u

        ' Validate commits the text box's bound value to the data source. EndEdit and Update then
        ' write it to the database, and this order is needed for the new value to be saved.
        Call Me.Validate()
        TextBoxSettings.Focus()
        SettingsBindingSource.EndEdit()
        SettingsTableAdapter.Update(Me.GrayDataDataSet.settings)
        ' The combo is hidden until Button5 is pressed, so the selection cannot change again while
        ' the update runs.
        Button5.Visible = True  ' visualizza pulsante pre-edit
        ComboBox3.Visible = False ' diasabilita combo per non variare durante il lavoro sql

        TextBoxSettings.ReadOnly = True

        ' Redraws zg1 after saving, keeping the current title, unit and zone.
        zg1.GraphPane.CurveList.Clear()
        zg1.AxisChange()
        zg1.Invalidate()
        zg1.GraphPane.Title.Text = ""
        Dim Unitstring = ComboGraphZg1Unit.Text
        CreateGraphByDataGridView(zg1, DataGridView1, DataloggerBindingSource, Unitstring, TitleStrGraphZg1 & " Units: " & Unitstring & "  Zone: " & TextDbaseZone.Text)

exit_sub:
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Operazioni pulsante pre editing Background Color
        TextBoxSettings.Visible = False
        ' Shows the combo again so another value can be chosen, which then goes through the save
        ' path of ComboBox3.
        ComboBox3.Visible = True
        Button5.Visible = False
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        TextBoxSettings.Focus()
        ' Saves the combo's current text without hiding the combo or redrawing the graph.
        TextBoxSettings.Text = ComboBox3.Text ' mainback_u

        Call Me.Validate()
        SettingsBindingSource.EndEdit()
        SettingsTableAdapter.Update(Me.GrayDataDataSet.settings)

    End Sub

    Private Sub zg1_MouseEnter1(sender As Object, e As EventArgs) Handles zg1.MouseEnter

        LabelMsgGraphZg1.Visible = True
        TimerShowMsgLabel.Enabled = True

    End Sub

    Private Sub zg1_MouseMove(sender As Object, e As MouseEventArgs) Handles zg1.MouseMove
    End Sub

    Private Sub ComboGraphZg1Unit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboGraphZg1Unit.SelectedIndexChanged
        ' Rebuilds zg1 in the new unit without reloading the datalogger data.
        zg1.GraphPane.CurveList.Clear()
        zg1.AxisChange()
        zg1.Invalidate()
        zg1.GraphPane.Title.Text = ""

        Dim Unitstring = ComboGraphZg1Unit.Text
        CreateGraphByDataGridView(zg1, DataGridView1, DataloggerBindingSource, Unitstring, TitleStrGraphZg1 & " Units: " & Unitstring & "  Zone: " & TextDbaseZone.Text)

    End Sub

    Private Sub TextBoxInsOnlineNote_Click(sender As Object, e As EventArgs) Handles TextBoxInsOnlineNote.Click

        ' Clicking the note box clears it, discarding any text already typed.
        TextBoxInsOnlineNote.Text = ""

    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub TextBoxSettings_TextChanged(sender As Object, e As EventArgs) Handles TextBoxSettings.TextChanged

    End Sub

    Private Sub CheckBoxErrorMediaDisable_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub EasyRay_Activated(sender As Object, e As EventArgs) Handles Me.Activated


    End Sub

    Private Sub GroupBox8_Enter(sender As Object, e As EventArgs) Handles GroupBox8.Enter

    End Sub



    Private Sub SerialPort1_DataReceived(sender As Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' SerialPort raises DataReceived on a secondary thread; the loop drains the input buffer
        ' into a local string until no bytes remain.
        Dim indata As String = ""
        Do While (SerialPort1.BytesToRead > 0)
            indata = indata + SerialPort1.ReadExisting
        Loop
    End Sub

    Private Sub SerialPort1_ErrorReceived(sender As Object, e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort1.ErrorReceived

    End Sub

    Private Sub ButtonReadRealtimeData_Click(sender As Object, e As EventArgs) Handles ButtonReadRealtimeData.Click

        ' FlagButtonReadRealtime toggles between 0 (idle) and 1 (reading). While reading, the
        ' datalogger button is disabled, so only one reading mode runs at a time.
        If FlagButtonReadRealtime = 0 Then
            ToolStripProgressBar1.Value = 0
            FlagButtonReadRealtime = 1
            FlagReadDataOnline = 1
            FlagReadDatalogger = 0
            ButtonReadDatalogger.Enabled = False
            ButtonReadRealtimeData.BackColor = Color.Red
            ButtonReadRealtimeData.Text = "STOP Read Online Data"
            TextBox1.Text = ""
            CommPortOpenForRealtimeRead()
        Else
            If FlagButtonReadRealtime = 1 Then
                ' spClose runs before the flags are cleared and the datalogger button is enabled
                ' again.
                spClose()
                FlagButtonReadRealtime = 0
                FlagReadDataOnline = 0
                FlagReadDatalogger = 0
                ButtonReadDatalogger.Enabled = True
                ButtonReadRealtimeData.BackColor = Color.LightGreen
                ButtonReadRealtimeData.Text = "Start Read Online Data"
            End If
        End If

    End Sub

    Private Sub ButtonReadDatalogger_Click(sender As Object, e As EventArgs) Handles ButtonReadDatalogger.Click
        ' Apertura e lettura PORta
        If FlagButtonDataloggerRead = 0 Then
            FlagButtonDataloggerRead = 1
            ToolStripProgressBar1.Value = 0
            FlagReadDataOnline = 0
            FlagReadDatalogger = 1
            ButtonReadRealtimeData.Enabled = False
            ButtonReadDatalogger.BackColor = Color.Red
            ButtonReadDatalogger.Text = "STOP Datalogger Read"
            ' Resets the end-of-records and record-count fields before the port opens.
            TextBoxEOFRecord.Text = "wait"
            TextBoxNrecord.Text = "0"
            TextBox1.Text = ""
            CommPortOpenForDataLoggerRead()

        Else
            If FlagButtonDataloggerRead = 1 Then
                spClose()
                FlagButtonDataloggerRead = 0 ' 0 vuol dire nessun datalogger-read in esecuzione
                FlagReadDataOnline = 1
                FlagReadDatalogger = 0
                ButtonReadRealtimeData.Enabled = True
                ButtonReadDatalogger.BackColor = Color.LightGreen
                ButtonReadDatalogger.Text = "Start Datalogger Read"
            End If

        End If

    End Sub

    Private Sub LabelSeconds_Click(sender As Object, e As EventArgs) Handles LabelSeconds.Click

    End Sub

    Private Sub TimerResetToolStripProgBar_Tick(sender As Object, e As EventArgs) Handles TimerResetToolStripProgBar.Tick
        ' One-shot timer: it disables itself on the first tick, after resetting the progress bar
        ' to 0.
        TimerResetToolStripProgBar.Enabled = False
        ToolStripProgressBar1.Value = 0
    End Sub

    Private Sub TrackBar2_Scroll(sender As Object, e As EventArgs) Handles TrackBar2.Scroll
        ' The threshold is slider value times ftmultiplier, e.g. 25 × 0.1 gives 2.5. Str adds a
        ' leading space for positive numbers.
        SogliaAllarmeUsv = TrackBar2.Value * ftmultiplier
        LabelUSVTrigger.Text = Str(SogliaAllarmeUsv)
    End Sub

    Private Sub CheckBoxTriggerRange1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTriggerRange1.CheckedChanged
    End Sub

    Private Sub CheckBoxTriggerRange2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTriggerRange2.CheckedChanged

    End Sub

    Private Sub CheckBoxTriggerRange3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTriggerRange3.CheckedChanged

    End Sub

    Private Sub EasyRayMg_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        AboutBox.Close()
    End Sub

    Private Sub EasyRayMg_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub CheckBoxTriggerRange1_Click(sender As Object, e As EventArgs) Handles CheckBoxTriggerRange1.Click
        ' The three range boxes act as one exclusive group: a click clears the other two. Only a
        ' box left checked reconfigures the slider, so unchecking one keeps the previous
        ' threshold.
        CheckBoxTriggerRange2.CheckState = CheckState.Unchecked
        CheckBoxTriggerRange3.CheckState = CheckState.Unchecked
        If CheckBoxTriggerRange1.Checked = True Then
            TrackBar2.Minimum = 2
            TrackBar2.Maximum = 100
            ' Range 1 runs from 2 to 100 with multiplier 0.1, so the threshold spans 0.2 to 10.0;
            ' starting at 2 gives 0.2, shown by Str as " 0.2".
            TrackBar2.Value = 2
            ftmultiplier = 0.1
            SogliaAllarmeUsv = TrackBar2.Value * ftmultiplier
            LabelUSVTrigger.Text = Str(SogliaAllarmeUsv)
        End If
    End Sub

    Private Sub CheckBoxTriggerRange2_Click(sender As Object, e As EventArgs) Handles CheckBoxTriggerRange2.Click
        CheckBoxTriggerRange1.CheckState = CheckState.Unchecked
        CheckBoxTriggerRange3.CheckState = CheckState.Unchecked
        If CheckBoxTriggerRange2.Checked = True Then
            ' Range 2 runs from 10 to 100 with multiplier 1, so the threshold equals the slider
            ' value, starting at 10.
            TrackBar2.Minimum = 10
            TrackBar2.Maximum = 100
            TrackBar2.Value = 10
            ftmultiplier = 1
            SogliaAllarmeUsv = TrackBar2.Value * ftmultiplier
            LabelUSVTrigger.Text = Str(SogliaAllarmeUsv)
        End If
    End Sub

    Private Sub CheckBoxTriggerRange3_Click(sender As Object, e As EventArgs) Handles CheckBoxTriggerRange3.Click
        CheckBoxTriggerRange1.CheckState = CheckState.Unchecked
        CheckBoxTriggerRange2.CheckState = CheckState.Unchecked
        If CheckBoxTriggerRange3.Checked = True Then
            ' Range 3 runs from 100 to 900 with multiplier 1, starting the threshold at 100.
            TrackBar2.Minimum = 100
            TrackBar2.Maximum = 900
            TrackBar2.Value = 100
            ftmultiplier = 1
            SogliaAllarmeUsv = TrackBar2.Value * ftmultiplier
            LabelUSVTrigger.Text = Str(SogliaAllarmeUsv)
        End If
    End Sub

    Private Sub TimerAttuatoreTonoAllarmi_Tick(sender As Object, e As EventArgs) Handles TimerAttuatoreTonoAllarmi.Tick
        ' CurDir is the process's current directory, which is not necessarily the program's
        ' folder.
        Dim path_file As String = CurDir() & "\allarme.wav"
        ' Background mode returns at once, so the tick handler does not wait for the sound to
        ' finish.
        My.Computer.Audio.Play(path_file, AudioPlayMode.Background)

        ' After the first tick the interval becomes 3000 ms, so the sound repeats every 3 seconds
        ' while the timer stays enabled.
        TimerAttuatoreTonoAllarmi.Interval = 3000
    End Sub


End Class
