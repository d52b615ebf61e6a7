Imports System.Data.OleDb

Namespace GrayDataDataSetTableAdapters

    ''' <summary>
    ''' What the table adapters share: each reads its table with its own SELECT on its own
    ''' connection, and runs every command inside Transaction while one is set and pending. A
    ''' connection that a command finds closed is opened for it and closed again afterwards.
    ''' </summary>
    Public MustInherit Class TableAdapterBase
        Inherits System.ComponentModel.Component

        ' The database file lies in the folder the program starts in.
        Friend Const ConnectionString As String = "Data Source=GrayData.db"

        Private ReadOnly SelectText As String

        Public Property ClearBeforeFill As Boolean
        Public Property Connection As New OleDbConnection(ConnectionString)
        Public Property Transaction As OleDbTransaction

        Protected Sub New(selectText As String)
            Me.SelectText = selectText
        End Sub

        ''' <summary>
        ''' Fill always runs the query given at construction; FillBy and FillByZone pass their own
        ''' text to FillWith instead, so this one is only the unfiltered default.
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return FillWith(dataTable, SelectText)
        End Function

        ''' <summary>
        ''' The result is how many rows the load added: rows after minus rows before. With
        ''' ClearBeforeFill off and 4 rows present, a query of 2 rows returns 2 and leaves 6. With
        ''' it on, the clear makes before 0, so the result is again 2 and the table holds only those
        ''' 2.
        ''' </summary>
        Protected Function FillWith(ByVal dataTable As DataTable, ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            Dim before As Integer = dataTable.Rows.Count
            ' The reader is disposed inside the lambda, while Run still holds the connection open,
            ' so it is finished before Run may close a connection it opened.
            Run(sql, values, Sub(command)
                                 Using reader As IDataReader = command.ExecuteReader()
                                     dataTable.Load(reader)
                                 End Using
                             End Sub)
            Return dataTable.Rows.Count - before
        End Function

        Protected Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Dim rows As Integer
            ' rows is set inside the lambda to the count ExecuteNonQuery reports, such as the rows
            ' an UPDATE or DELETE touched.
            Run(sql, values, Sub(command) rows = command.ExecuteNonQuery())
            Return rows
        End Function

        Private Sub Run(ByVal sql As String, ByVal values() As Object, ByVal work As Action(Of OleDbCommand))
            Dim command As New OleDbCommand(sql, Connection)
            ' Transaction must belong to this adapter's own Connection, since both go on every
            ' command; each adapter makes its own connection to the file.
            command.Transaction = Transaction
            ' The values bind by position: the n-th value fills the n-th ? in sql, so their order
            ' must follow the text. AddWithValue stores Nothing as DBNull.
            For Each value As Object In values
                command.Parameters.AddWithValue("?", value)
            Next
            ' Only a connection this call opened is closed again. One already open, as it must be
            ' while a transaction is pending, stays open for the next command.
            Dim wasClosed As Boolean = Connection.State = ConnectionState.Closed
            If wasClosed Then Connection.Open()
            Try
                work(command)
            Finally
                If wasClosed Then Connection.Close()
            End Try
        End Sub
    End Class

    Public Class dataloggerTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("SELECT cpm, DateAck, TimeAck, zone, uSvh, mRh FROM datalogger")
        End Sub

        Public Function DeleteAllQuery() As Integer
            ' Empties the buffer table and returns how many rows went.
            Return Execute("DELETE FROM datalogger")
        End Function
    End Class

    Public Class modelliTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("SELECT modello FROM modelli")
        End Sub
    End Class

    Public Class settingsTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("SELECT id, graymodel FROM settings")
        End Sub

        ''' <summary>
        ''' Writes the edited settings rows back to the database.
        ''' </summary>
        Public Function Update(ByVal dataTable As DataTable) As Integer
            Dim rows As Integer
            ' Only rows in the Modified state are written, each matched by its id. AcceptChanges
            ' then marks every row unchanged, so a second call with no new edits writes nothing
            ' and returns 0.
            For Each row As DataRow In dataTable.Select("", "", DataViewRowState.ModifiedCurrent)
                rows += Execute("UPDATE settings SET graymodel = ? WHERE id = ?", row("graymodel"), row("id"))
            Next
            dataTable.AcceptChanges()
            Return rows
        End Function
    End Class

    Public Class QryRaggrupZoneTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("SELECT Zone FROM QryRaggrupZone")
        End Sub
    End Class

    Public Class QryRaggrupHouruSVhTableAdapter
        Inherits TableAdapterBase

        ' The archive's figures per date and hour; a zone's filter goes between the two parts.
        Private Const SelectFigures As String = "SELECT date(DateAck) AS DateAck, strftime('%H:00', TimeAck) AS hour, SUM(uSVh) AS TotaluSVh, AVG(uSVh) AS MediauSVh, MIN(uSVh) AS MinuSVh, MAX(uSVh) AS MaxuSVh, COUNT(*) AS NumberElements, Latitude, Longitude, Zone FROM ArchivioGen"
        ''' <summary>
        ''' FillBy's WHERE has to come before GROUP BY, so the query is kept in two parts.
        ''' strftime('%H:00') turns a TimeAck of 10:20 into 10:00, so each group is one date and
        ''' clock hour. Latitude, Longitude and Zone are not aggregated, and SQLite takes them from
        ''' one row of the group.
        ''' </summary>
        Private Const GroupByHour As String = " GROUP BY date(DateAck), hour"

        Public Sub New()
            MyBase.New(SelectFigures & GroupByHour)
        End Sub

        ''' <summary>
        ''' The same figures over one zone's archive rows.
        ''' </summary>
        Public Function FillBy(ByVal dataTable As DataTable, ByVal Zone As String) As Integer
            ' For Zone "Roma" the text ends in WHERE Zone = ? GROUP BY date(DateAck), hour, with
            ' Roma bound to the mark.
            Return FillWith(dataTable, SelectFigures & " WHERE Zone = ?" & GroupByHour, Zone)
        End Function
    End Class

    Public Class ArchivioGenTableAdapter
        Inherits TableAdapterBase

        Private Const SelectArchive As String = "SELECT CPM, DateAck, TimeAck, uSVh, mRh, Becquerel, Latitude, Longitude, Zone FROM ArchivioGen"

        Public Sub New()
            MyBase.New(SelectArchive)
        End Sub

        Public Function FillByZone(ByVal dataTable As DataTable, ByVal Zone As String) As Integer
            Return FillWith(dataTable, SelectArchive & " WHERE Zone = ?", Zone)
        End Function

        Public Function InsertQueryArcGen(ByVal DateAck As Nullable(Of DateTime), ByVal TimeAck As Nullable(Of DateTime), ByVal CPM As Nullable(Of Integer), ByVal uSVh As Nullable(Of Decimal), ByVal mRh As Nullable(Of Decimal), ByVal Becquerel As Nullable(Of Decimal), ByVal Zone As String, ByVal Latitude As String, ByVal Longitude As String) As Integer
            ' The values follow the column list's order, not this method's parameter order; Zone
            ' comes before Latitude and Longitude in both. A parameter left Nothing is stored as
            ' NULL.
            Return Execute("INSERT INTO ArchivioGen (DateAck, TimeAck, CPM, uSVh, mRh, Becquerel, Zone, Latitude, Longitude) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)", DateAck, TimeAck, CPM, uSVh, mRh, Becquerel, Zone, Latitude, Longitude)
        End Function

        Public Function DeleteAllQuery() As Integer
            Return Execute("DELETE FROM ArchivioGen")
        End Function

        Public Function DeleteRowQuery(ByVal DateAck As Nullable(Of DateTime), ByVal TimeAck As Nullable(Of DateTime)) As Integer
            ' A row is picked by its date and time stamps together. Every archive row with both
            ' stamps equal is deleted, and the result counts them, 0 when none matches.
            Return Execute("DELETE FROM ArchivioGen WHERE DateAck = ? AND TimeAck = ?", DateAck, TimeAck)
        End Function
    End Class

End Namespace
