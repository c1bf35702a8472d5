''' <summary>
''' Stands in for the label printer, a device that is not on these machines. It listens on 127.0.0.1
''' port 1024, takes one connection after another, appends what it receives to the spool file and
''' writes a line per job. It prints one label a second, answers ENQ with a status frame (STX, job ID,
''' state, labels left, job name, ETX) and drops the labels left on CAN. It reads the component's
''' commands: a job is STX to ETX, ESC starts a command named by two letters.
''' </summary>
Public Class Printer
    Const STX = 2, ETX = 3, ENQ = 5, CAN = 24, ESC = 27

    Private ReadOnly _spool As String
    Private ReadOnly _log As TextWriter
    Private ReadOnly _job As New List(Of Byte)
    Private _listener As TcpListener
    Private _client As TcpClient
    Private _timer As Threading.Timer
    Private _left As Integer
    Private _jobId As String = "00"
    Private _jobName As String = ""

    Public Sub New(spool As String, log As TextWriter)
        _spool = spool
        _log = log
    End Sub

    Public Sub Start()
        _listener = New TcpListener(IPAddress.Loopback, 1024)
        _listener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        _listener.Start()
        _timer = New Threading.Timer(AddressOf PrintOne, Nothing, 1000, 1000)
        Call New Threading.Thread(AddressOf Serve) With {.IsBackground = True}.Start()
    End Sub

    Public Sub [Stop]()
        _listener.Stop()
        _client?.Close()
        _timer.Dispose()
    End Sub

    Private Sub PrintOne(state As Object)
        SyncLock Me
            If _left > 0 Then _left -= 1
        End SyncLock
    End Sub

    Private Sub Serve()
        Do
            Try
                _client = _listener.AcceptTcpClient()
            Catch ex As Exception ' stopped
                Return
            End Try
            Try
                Dim stream = _client.GetStream(), buffer(4095) As Byte
                Do
                    Dim count = stream.Read(buffer, 0, buffer.Length)
                    If count = 0 Then Exit Do
                    Take(stream, buffer, count)
                Loop
            Catch ex As Exception ' the connection was dropped
            End Try
            _client.Close()
        Loop
    End Sub

    Private Sub Take(stream As Stream, buffer As Byte(), count As Integer)
        Dim data As New List(Of Byte)
        For i = 0 To count - 1
            Select Case buffer(i)
                Case ENQ
                    Dim frame As String
                    SyncLock Me
                        frame = ChrW(STX) & _jobId & If(_left > 0, "B", "A") & _left.ToString("000000") & _jobName.PadRight(16).Substring(0, 16) & ChrW(ETX)
                    End SyncLock
                    Dim bytes = Encoding.UTF8.GetBytes(frame)
                    stream.Write(bytes, 0, bytes.Length)
                Case CAN
                    SyncLock Me
                        _log.WriteLine("cancel: {0} labels dropped", _left)
                        _left = 0
                    End SyncLock
                Case Else
                    data.Add(buffer(i))
                    _job.Add(buffer(i))
                    If buffer(i) = ETX Then EndJob()
            End Select
        Next
        Using spool As New FileStream(_spool, FileMode.Append)
            spool.Write(data.ToArray(), 0, data.Count)
        End Using
    End Sub

    ''' <summary>Reads the job's ID, name and label count (the sum of its quantities) and queues its labels.</summary>
    Private Sub EndJob()
        Dim text = Encoding.UTF8.GetString(_job.ToArray())
        _job.Clear()
        Dim id = "00", name = "", labels = 0
        For Each part In text.Substring(text.LastIndexOf(ChrW(STX)) + 1).TrimEnd(ChrW(ETX)).Split(ChrW(ESC))
            If part.StartsWith("JI") Then id = part.Substring(2)
            If part.StartsWith("JN") Then name = part.Substring(2)
            If part.StartsWith("QT") Then labels += CInt(part.Substring(2))
        Next
        SyncLock Me
            _jobId = id
            _jobName = name
            _left += labels
        End SyncLock
        _log.WriteLine("job {0} {1}: {2} labels", id, name, labels)
    End Sub
End Class
