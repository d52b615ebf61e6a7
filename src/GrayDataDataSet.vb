''' <summary>
''' The program's data: the local buffer (datalogger), the archive (ArchivioGen), the sensor models
''' and the saved settings, and the two grouping queries of the archive. Each table has its columns
''' from construction, because the form binds to them before anything is filled.
''' </summary>
Partial Public Class GrayDataDataSet
    Inherits DataSet

    Public ReadOnly Property datalogger As DataTable = AddTable("datalogger", "cpm", GetType(Integer), "DateAck", GetType(DateTime), "TimeAck", GetType(DateTime), "zone", GetType(String), "uSvh", GetType(Double), "mRh", GetType(Double))
    Public ReadOnly Property modelli As DataTable = AddTable("modelli", "modello", GetType(String))
    Public ReadOnly Property settings As DataTable = AddTable("settings", "id", GetType(Integer), "graymodel", GetType(String))
    Public ReadOnly Property QryRaggrupZone As DataTable = AddTable("QryRaggrupZone", "Zone", GetType(String))
    Public ReadOnly Property QryRaggrupHouruSVh As DataTable = AddTable("QryRaggrupHouruSVh", "DateAck", GetType(DateTime), "hour", GetType(String), "TotaluSVh", GetType(Double), "MediauSVh", GetType(Double), "MinuSVh", GetType(Double), "MaxuSVh", GetType(Double), "NumberElements", GetType(Integer), "Latitude", GetType(String), "Longitude", GetType(String), "Zone", GetType(String))
    Public ReadOnly Property ArchivioGen As DataTable = AddTable("ArchivioGen", "CPM", GetType(Integer), "DateAck", GetType(DateTime), "TimeAck", GetType(DateTime), "uSVh", GetType(Double), "mRh", GetType(Double), "Becquerel", GetType(Double), "Latitude", GetType(String), "Longitude", GetType(String), "Zone", GetType(String))

    ''' <summary>
    ''' Adds a table whose columns are given as pairs of name and type.
    ''' </summary>
    Private Function AddTable(name As String, ParamArray columns() As Object) As DataTable
        Dim table As DataTable = Tables.Add(name)
        For i As Integer = 0 To columns.Length - 1 Step 2
            table.Columns.Add(CStr(columns(i)), CType(columns(i + 1), Type))
        Next
        Return table
    End Function
End Class
