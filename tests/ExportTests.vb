Imports System.IO

''' <summary>
''' The XLS export of the buffer and the print of the graphs.
''' </summary>
Public Module ExportTests

    ''' <summary>
    ''' The cells of a written .xls file, read back record by record, as "row,col" to value.
    ''' </summary>
    Private Function ReadCells(file As String) As Dictionary(Of String, Object)
        ' Each record is a 2-byte type and a 2-byte length, followed by that many data bytes.
        ' Reading stops at the EOF type 0Ah.
        Dim cells As New Dictionary(Of String, Object)
        Using reader As New BinaryReader(New FileStream(file, FileMode.Open))
            Equal(&H809, CInt(reader.ReadUInt16()), "beginning of file")
            ' Skips the 8 data bytes of the BOF record.
            reader.ReadBytes(reader.ReadUInt16())
            Do
                Dim type As Integer = reader.ReadUInt16()
                Dim data As Byte() = reader.ReadBytes(reader.ReadUInt16())
                If type = &HA Then Exit Do
                ' A cell's data starts with row and column, 2 bytes each, then a 2-byte format. A
                ' NUMBER's double starts at byte 6, while a LABEL's text length sits at byte 6 and
                ' its text at byte 8. For example, "Zone" at row 0, column 3 has 8 + 4 = 12 data
                ' bytes.
                Dim cell As String = BitConverter.ToUInt16(data, 0) & "," & BitConverter.ToUInt16(data, 2)
                If type = &H203 Then cells(cell) = BitConverter.ToDouble(data, 6)
                ' ASCII returns the writer's Latin-1 bytes unchanged only below 128, which covers
                ' every text checked here.
                If type = &H204 Then cells(cell) = Text.Encoding.ASCII.GetString(data, 8, BitConverter.ToUInt16(data, 6))
            Loop
            ' The stream must end right after EOF. Leftover bytes from the 10000-byte uSVh.xls
            ' written beforehand would fail this check.
            Equal(reader.BaseStream.Length, reader.BaseStream.Position, "end of file after EOF")
        End Using
        Return cells
    End Function

    Public Sub XlsExportWritesTheHeaderAndTheBufferInTheUnitAndNothingOnCancel()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        form.TextBoxInsOnlineNote.Text = "Cagliari"
        ReadDatalogger(form, 123, 246)
        Dim stamp As Date = CDate(form.GrayDataDataSet.datalogger.Rows(1)("TimeAck"))
        ' This file is longer than the export, so the overwrite must also drop its extra bytes.
        File.WriteAllBytes("uSVh.xls", New Byte(9999) {})
        For Each unit In {("uSVh", {1.0, 2.0}), ("CPM", {123.0, 246.0})}
            form.ComboGraphZg1Unit.SelectedIndex = form.ComboGraphZg1Unit.FindStringExact(unit.Item1)
            ' The dialog asks before it overwrites a file, as it does uSVh.xls, which is longer than the export.
            Dim target As String = Path.GetFullPath(unit.Item1 & ".xls")
            ' The save dialog gets the full path. The OK for the overwrite question is queued only
            ' when the file is already there.
            Answer(If(File.Exists(target), {target & ">Save", "OK"}, {target & ">Save"}))
            form.ButtonExportData1.PerformClick()
            Dim cells As Dictionary(Of String, Object) = ReadCells(unit.Item1 & ".xls")
            Equal({unit.Item1, "Date", "Time", "Zone"}, {cells("0,0"), cells("0,1"), cells("0,2"), cells("0,3")}, "header")
            Equal(unit.Item2, {cells("1,0"), cells("2,0")}, unit.Item1 & " values")
            ' Row 0 holds the header, so row 2 holds the second reading.
            Equal({stamp.ToString().Substring(0, 10), stamp.ToString("HH:mm"), "Cagliari"}, {cells("2,1"), cells("2,2"), cells("2,3")}, "date, time, zone")
        Next
        ' CPM.xls is removed so that a Cancel that still wrote a file would change the count.
        File.Delete("CPM.xls")
        Dim files As Integer = Directory.GetFiles(".").Length
        Answer("Cancel")
        form.ButtonExportData1.PerformClick()
        Equal(files, Directory.GetFiles(".").Length, "files after Cancel")
    End Sub

    Public Sub PrintGraphicsAsksAgainForALongTitleAndPreviewsTheSelectedTabsGraph()
        Dim form As EasyRayWinApp.EasyRayMg = StartForm()
        Answer(">OK")
        form.PrintGraphicsToolStripMenuItem.PerformClick()
        ' With an empty title, no other dialog follows the title prompt.
        Equal(1, Seen.Count, "dialogs for an empty title")
        Answer(New String("x"c, 51) & ">OK", "OK", "Radon>OK", "OK", "*close")
        form.PrintGraphicsToolStripMenuItem.PerformClick()
        ' Index 0 is the first click's prompt, so 1 is the 51-character title, 2 the message after
        ' it, and 3 the prompt asked again.
        Check(Not Seen(2).StartsWith("Print Graphics") AndAlso Seen(3).StartsWith("Print Graphics"), "a long title is asked for again")
        Check(form.zg1.GraphPane.Title.Text.StartsWith("Radon"), "zg1 title: " & form.zg1.GraphPane.Title.Text)
        Check(form.PrintPreviewDialog1.Document Is form.zg1.PrintDocument, "preview of zg1")
        Check(form.zg1.PrintDocument.PrinterSettings Is form.PrintDialog1.PrinterSettings, "the print dialog's settings on zg1")
        ' On TabPage3 the preview must be of zg3 instead.
        form.TabControl2.SelectedTab = form.TabPage3
        Answer("Radon>OK", "OK", "*close")
        form.PrintGraphicsToolStripMenuItem.PerformClick()
        Check(form.PrintPreviewDialog1.Document Is form.zg3.PrintDocument, "preview of zg3")
    End Sub
End Module
