Imports System.IO

''' <summary>
''' Writes one worksheet in the binary Excel format (.xls): a beginning-of-file record, a number or
''' a label record for each cell, and an end-of-file record.
''' </summary>
Public Class ExcelWriter
    Private ReadOnly writer As BinaryWriter

    Public Sub New(ByVal stream As Stream)
        writer = New BinaryWriter(stream)
    End Sub

    Public Sub BeginWrite()
        ' BOF: record 0809h, 8 bytes, of a worksheet (10h).
        WriteUInt16s(&H809, 8, 0, &H10, 0, 0)
    End Sub

    Public Sub EndWrite()
        ' EOF: record 000Ah, no data.
        WriteUInt16s(&HA, 0)
        writer.Flush()
    End Sub

    Public Sub WriteCell(ByVal row As Integer, ByVal col As Integer, ByVal value As Double)
        ' NUMBER: record 0203h, row, column, format 0, then the value as an 8-byte float.
        WriteUInt16s(&H203, 14, row, col, 0)
        writer.Write(value)
    End Sub

    Public Sub WriteCell(ByVal row As Integer, ByVal col As Integer, ByVal value As String)
        ' LABEL: record 0204h, row, column, format 0, the text length, then the text.
        Dim text() As Byte = System.Text.Encoding.GetEncoding(28591).GetBytes(value)
        WriteUInt16s(&H204, 8 + text.Length, row, col, 0, text.Length)
        writer.Write(text)
    End Sub

    Private Sub WriteUInt16s(ByVal ParamArray values() As Integer)
        For Each value As Integer In values
            writer.Write(CUShort(value))
        Next
    End Sub
End Class
