' Stand-in for System.IO.Ports.SerialPort: Mono's cannot open a pseudo-terminal and raises no
' DataReceived on Linux, and the MiniGeiger counter is not here. Open reads the device file named by
' the environment variable EASYRAY_SERIAL (the FIFO of stubs/minigeiger.sh), else PortName; a
' background reader buffers what arrives and then raises DataReceived, as the real port does.
Imports System.ComponentModel
Imports System.IO
Imports System.Threading

Namespace Global.System.IO.Ports

    Public Class SerialPort
        Inherits Component

        Public Property PortName As String = "COM1"
        Public Property BaudRate As Integer = 9600
        Public Property Parity As Parity
        Public Property DataBits As Integer = 8
        Public Property StopBits As StopBits = StopBits.One
        Public Property Handshake As Handshake
        Public Property DtrEnable As Boolean
        Public Property RtsEnable As Boolean
        Public Property NewLine As String = vbLf
        Public Property ReadTimeout As Integer
        Public Property WriteTimeout As Integer
        Public ReadOnly Property IsOpen As Boolean

        ' The arguments are left empty: the program's handlers don't read them, and the real ones
        ' can't be made outside System.
        Public Event DataReceived As SerialDataReceivedEventHandler
        Public Event ErrorReceived As SerialErrorReceivedEventHandler

        Private ReadOnly received As New Text.StringBuilder
        Private reader As Thread

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub Open()
            If IsOpen Then Throw New InvalidOperationException("The port is already open.")
            Dim path As String = If(Environment.GetEnvironmentVariable("EASYRAY_SERIAL"), PortName)
            If Not File.Exists(path) Then Throw New IOException("The port '" & path & "' does not exist.")
            _IsOpen = True
            ' Opening a FIFO waits for its writer, so the reader thread opens it.
            reader = New Thread(Sub() Receive(path)) With {.IsBackground = True}
            reader.Start()
        End Sub

        Private Sub Receive(path As String)
            Dim chunk(255) As Byte
            Try
                Using stream As New FileStream(path, FileMode.Open, FileAccess.Read)
                    Do
                        Dim count As Integer = stream.Read(chunk, 0, chunk.Length)
                        ' A reader of a port closed since, or opened again, stops here.
                        If count = 0 OrElse Not IsOpen OrElse reader IsNot Thread.CurrentThread Then Exit Do
                        SyncLock received
                            received.Append(Text.Encoding.ASCII.GetString(chunk, 0, count))
                        End SyncLock
                        RaiseEvent DataReceived(Me, Nothing)
                    Loop
                End Using
            Catch ex As IOException
                RaiseEvent ErrorReceived(Me, Nothing)
            End Try
        End Sub

        Public Sub Close()
            _IsOpen = False
        End Sub

        Public ReadOnly Property BytesToRead As Integer
            Get
                SyncLock received
                    Return received.Length
                End SyncLock
            End Get
        End Property

        Public Function ReadExisting() As String
            SyncLock received
                ReadExisting = received.ToString()
                received.Clear()
            End SyncLock
        End Function
    End Class

End Namespace
