''' <summary>
''' Stands in for the label-printer component that Form1 drives, which is outside code that can't be
''' had here. It holds Form1's settings, reads layouts in its own plain XML format (samples\), turns
''' them into jobs for a LAN, FILE or COM port, and asks the Bluetooth stand-in radio, the file
''' bluetooth-devices.txt beside it, for devices in range.
''' </summary>
Public Class MLComponent
    ' Printer commands. STX and ETX frame a job, ENQ asks for a status frame, CAN drops the labels
    ' left. ESC starts a command named by the two letters below; its text runs to the next ESC or ETX.
    Public Const STX As Char = ChrW(2), ETX As Char = ChrW(3), ENQ As Char = ChrW(5), CAN As Char = ChrW(24), ESC As Char = ChrW(27)
    Public Const CmdJobId = "JI", CmdJobName = "JN", CmdDarkness = "DK", CmdSpeed = "SP", CmdOffset = "OF", CmdOverlay = "FO"
    Public Const CmdLabelStart = "LS", CmdField = "FD", CmdQuantity = "QT", CmdSortMark = "SM", CmdCut = "CT", CmdLabelEnd = "LE", CmdEjectCut = "EC"

    ' Return codes: 0 is success, each failure has its own.
    Public Const OK = 0, ErrNotOpen = 1, ErrNoDevice = 2, ErrSetting = 3, ErrOpen = 4, ErrNoLayout = 5, ErrNoData = 6,
        ErrValue = 7, ErrNoField = 8, ErrNoTag = 9, ErrFilePort = 10, ErrNoAnswer = 11, ErrSend = 12, ErrNotInRange = 13, ErrPin = 14

    Public Property Setting As String = ""
    Public Property Protocol As Integer
    Public Property Timeout As Integer = 5
    Public Property JobName As String = ""
    Public Property PrnData As String = ""
    Public Property PrnDataType As Integer
    Public Property Darkness As String = ""
    Public Property Speed As String = ""
    Public Property Offset As String = ""
    Public Property MultiCut As Integer = -2
    Public Property SortMark As Boolean
    Public Property EjectCut As Boolean
    Public Property HeaderTailSetting As Boolean
    Public Property Formoverlay As Integer
    Public Property LayoutNameCaption As String = ""
    Public Property TotalQtyCaption As Integer
    Public Property TaxRate As Integer

    Private _statusID As Integer
    Private _layoutFile As String = ""
    Private _layout As XElement
    Private _stream As Stream
    Private _owner As IDisposable
    Private _isFile As Boolean

    Public Property StatusID As Integer
        Get
            Return _statusID
        End Get
        Set(value As Integer)
            If value < 0 OrElse value > 99 Then Throw New ArgumentOutOfRangeException("StatusID", "StatusIDは0から99です。")
            _statusID = value
        End Set
    End Property

    ''' <summary>Loads the layout; empty text clears it. A missing or malformed file throws and leaves none.</summary>
    Public Property LayoutFile As String
        Get
            Return _layoutFile
        End Get
        Set(value As String)
            _layoutFile = ""
            _layout = Nothing
            If String.IsNullOrEmpty(value) Then Return
            _layout = XElement.Load(value)
            _layoutFile = value
        End Set
    End Property

    Public ReadOnly Property HeaderFile As String
        Get
            Return TagPath("Header")
        End Get
    End Property

    Public ReadOnly Property TailFile As String
        Get
            Return TagPath("Tail")
        End Get
    End Property

    Public ReadOnly Property Version As String
        Get
            Return GetType(MLComponent).Assembly.GetName().Version.ToString()
        End Get
    End Property

    ''' <summary>The full path of the tag layout that the layout names, relative to its folder.</summary>
    Private Function TagPath(attribute As String) As String
        Dim name = _layout?.Attribute(attribute)?.Value
        If String.IsNullOrEmpty(name) Then Return ""
        Return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(_layoutFile)), name))
    End Function

    Private Function Fields() As XElement()
        Return _layout.Elements("Field").ToArray()
    End Function

    Private Function FieldNames() As String()
        Return Fields().Select(Function(f) f.@Name).ToArray()
    End Function

    Private Function Separator() As String
        Return {vbTab, ",", " "}(PrnDataType)
    End Function

    ''' <summary>PrnData's non-empty rows.</summary>
    Private Function Rows() As String()
        Return If(PrnData, "").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Public Function OpenPort(mode As Integer) As Integer
        ClosePort()
        Dim colon = If(Setting, "").IndexOf(":"c)
        If colon < 0 Then Return ErrSetting
        Dim kind = Setting.Substring(0, colon).ToUpperInvariant(), arg = Setting.Substring(colon + 1)
        Try
            If kind = "LAN" Then
                Dim client As New TcpClient()
                _owner = client
                If Not client.ConnectAsync(arg, 1024).Wait(Timeout * 1000) Then Throw New TimeoutException()
                _stream = client.GetStream()
            ElseIf kind = "FILE" Then
                Dim comma = arg.LastIndexOf(","c)
                Dim append = comma >= 0 AndAlso arg.Substring(comma + 1).Trim() = "1"
                _stream = New FileStream(If(comma < 0, arg, arg.Substring(0, comma)), If(append, FileMode.Append, FileMode.Create), FileAccess.Write)
                _isFile = True
            ElseIf kind.StartsWith("COM") Then
                ' COMn:baud,parity,bits,stop with parity n, o, e, m or s.
                Dim p = arg.Split(","c)
                Dim parity = Array.IndexOf({"n", "o", "e", "m", "s"}, p(1).Trim().ToLowerInvariant())
                Dim serial As New IO.Ports.SerialPort(kind, CInt(p(0)), parity, CInt(p(2)), CInt(p(3)))
                _owner = serial
                serial.Open()
                _stream = serial.BaseStream
            ElseIf kind = "USB" OrElse kind = "BT" OrElse kind = "DRV" Then
                Return ErrNoDevice
            Else
                Return ErrSetting
            End If
        Catch ex As Exception
            ClosePort()
            Return ErrOpen
        End Try
        Return OK
    End Function

    Public Function ClosePort() As Integer
        Dim wasOpen = _stream IsNot Nothing
        _stream?.Close()
        _owner?.Dispose()
        _stream = Nothing
        _owner = Nothing
        _isFile = False
        Return If(wasOpen, OK, ErrNotOpen)
    End Function

    Public Function GetInputFields(ByRef count As Integer, ByRef names As Object) As Integer
        If _layout Is Nothing Then Return ErrNoLayout
        names = FieldNames()
        count = names.Length
        Return OK
    End Function

    Public Function GetPrinter() As String
        Return If(_layout?.@Printer, "")
    End Function

    Public Function SetPrnDataArray(rows As String()) As Integer
        PrnData = String.Join(vbCrLf, rows)
        Return OK
    End Function

    Public Function GetPrnDataArray() As String()
        Return Rows()
    End Function

    ''' <summary>Puts value into the named field's column of every held row, or of one new row.</summary>
    Public Function SetPrnDataField(name As String, value As String) As Integer
        If _layout Is Nothing Then Return ErrNoLayout
        Dim names = FieldNames(), separator = Me.Separator()
        Dim column = Array.IndexOf(names, name)
        If column < 0 Then Return ErrNoField
        Dim held = Rows()
        If held.Length = 0 Then held = {""}
        For r = 0 To held.Length - 1
            Dim cols = Split(held(r), separator)
            If cols.Length < names.Length Then ReDim Preserve cols(names.Length - 1)
            cols(column) = value
            held(r) = Join(cols, separator)
        Next
        PrnData = Join(held, vbCrLf)
        Return OK
    End Function

    ''' <summary>One label: a command per field, the quantity, the sort mark and the cut that MultiCut selects.</summary>
    Private Function Label(fields As XElement(), cols As String(), qty As Integer) As String
        Dim text As New StringBuilder(ESC & CmdLabelStart)
        For i = 0 To fields.Length - 1
            Dim value = If(i < cols.Length, cols(i), "")
            Dim price As Decimal
            If fields(i).@Tax = "true" AndAlso Decimal.TryParse(value, price) Then
                value = Math.Round(price * (100 + TaxRate) / 100, MidpointRounding.AwayFromZero).ToString()
            End If
            text.Append(ESC & CmdField & fields(i).@X & "," & fields(i).@Y & "," & value)
        Next
        text.Append(ESC & CmdQuantity & qty)
        If SortMark Then text.Append(ESC & CmdSortMark)
        Dim cutEvery = If(MultiCut = -2, CInt(_layout.@Cut), MultiCut)
        If cutEvery >= 0 Then text.Append(ESC & CmdCut & cutEvery)
        Return text.Append(ESC & CmdLabelEnd).ToString()
    End Function

    ''' <summary>The tag label of the tag layout at path, or Nothing when there is none that can be read.</summary>
    Private Function Tag(tagFile As String) As String
        Try
            Return Label(XElement.Load(tagFile).Elements("Field").ToArray(), {LayoutNameCaption, CStr(TotalQtyCaption)}, 1)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>Sends labels as one job, opened by the job and print settings and closed by the eject cut.</summary>
    Private Function SendJob(labels As String) As Integer
        Dim job As New StringBuilder(STX)
        If Protocol = 1 Then job.Append(ESC & CmdJobId & StatusID.ToString("00") & ESC & CmdJobName & JobName)
        Dim values = {Darkness, Speed, Offset}, commands = {CmdDarkness, CmdSpeed, CmdOffset}
        For i = 0 To values.Length - 1
            Dim number As Integer
            If values(i) = "" Then Continue For
            If Not Integer.TryParse(values(i), number) Then Return ErrValue
            job.Append(ESC & commands(i) & number)
        Next
        job.Append(ESC & CmdOverlay & If(Formoverlay = 3, CInt(_layout.@Overlay), Formoverlay))
        job.Append(labels)
        If EjectCut Then job.Append(ESC & CmdEjectCut)
        Return SendText(job.Append(ETX).ToString())
    End Function

    Private Function SendText(text As String) As Integer
        Try
            Send(Encoding.UTF8.GetBytes(text))
        Catch ex As IOException
            Return ErrSend
        End Try
        Return OK
    End Function

    Private Sub Send(data As Byte())
        _stream.Write(data, 0, data.Length)
        _stream.Flush()
    End Sub

    Public Function Output() As Integer
        If _stream Is Nothing Then Return ErrNotOpen
        If _layout Is Nothing Then Return ErrNoLayout
        Dim held = Rows()
        If held.Length = 0 Then Return ErrNoData
        Dim fields = Me.Fields(), labels As New StringBuilder()
        ' A tag that the layout does not name, or that can't be read, is left out.
        If HeaderTailSetting Then labels.Append(Tag(HeaderFile))
        For Each row In held
            ' One column more than there are fields is the row's label quantity.
            Dim cols = Split(row, Separator()), qty = 1
            If cols.Length > fields.Length AndAlso Not Integer.TryParse(cols(fields.Length), qty) Then Return ErrValue
            labels.Append(Label(fields, cols, qty))
        Next
        If HeaderTailSetting Then labels.Append(Tag(TailFile))
        Return SendJob(labels.ToString())
    End Function

    Public Function OutputHeader() As Integer
        Return OutputTag(HeaderFile)
    End Function

    Public Function OutputTail() As Integer
        Return OutputTag(TailFile)
    End Function

    Private Function OutputTag(tagFile As String) As Integer
        If _stream Is Nothing Then Return ErrNotOpen
        Dim text = Tag(tagFile)
        If text Is Nothing Then Return ErrNoTag
        Return SendJob(text)
    End Function

    ''' <summary>Feeds one blank label and cuts.</summary>
    Public Function Cut() As Integer
        If _stream Is Nothing Then Return ErrNotOpen
        If _layout Is Nothing Then Return ErrNoLayout
        Return SendText(STX & ESC & CmdLabelStart & ESC & CmdQuantity & 1 & ESC & CmdCut & 1 & ESC & CmdLabelEnd & ETX)
    End Function

    ''' <summary>Asks for a status frame: the whole content with Protocol 1, the state and the labels left with 0.</summary>
    Public Function GetStatus(ByRef stat As String) As Integer
        If _stream Is Nothing Then Return ErrNotOpen
        If _isFile Then Return ErrFilePort
        Dim frame As String
        Try
            Send({AscW(ENQ)})
            frame = Encoding.UTF8.GetString(Receive(0, {AscW(ETX)}))
        Catch ex As IOException
            Return ErrNoAnswer
        End Try
        frame = frame.Substring(frame.IndexOf(STX) + 1).TrimEnd(ETX)
        stat = If(Protocol = 1, frame, Mid(frame, 3, 7))
        Return OK
    End Function

    Public Function SendCancel() As Integer
        If _stream Is Nothing Then Return ErrNotOpen
        Return SendText(CAN)
    End Function

    Public Function SendStringData(type As Integer, text As String, length As Integer, endchar As String) As Object
        Return SendRawData(type, Encoding.UTF8.GetBytes(text), length, endchar)
    End Function

    ''' <summary>
    ''' Sends data, then receives length bytes, or up to and including endchar, or nothing. The result
    ''' is text for type 0, a Byte() for type 1 and two-digit hex codes for type 2.
    ''' </summary>
    Public Function SendRawData(type As Integer, data As Byte(), length As Integer, endchar As String) As Object
        If _stream Is Nothing Then Throw New InvalidOperationException("ポートが開いていません。")
        Dim endBytes = Encoding.UTF8.GetBytes(If(endchar, ""))
        Dim receiving = length > 0 OrElse endBytes.Length > 0
        If receiving AndAlso _isFile Then Throw New InvalidOperationException("FILEポートからは受信できません。")
        Send(data)
        Dim got As Byte() = {}
        If receiving Then
            Try
                got = Receive(length, endBytes)
            Catch ex As IOException
                Throw New IOException("プリンタから" & Timeout & "秒以内に応答がありません。", ex)
            End Try
        End If
        If type = 1 Then Return got
        If type = 2 Then Return BitConverter.ToString(got).Replace("-", "")
        Return Encoding.UTF8.GetString(got)
    End Function

    ''' <summary>Reads exactly length bytes when length > 0, else up to and including endBytes.</summary>
    Private Function Receive(length As Integer, endBytes As Byte()) As Byte()
        Dim got As New List(Of Byte)
        If _stream.CanTimeout Then _stream.ReadTimeout = Timeout * 1000
        Do Until If(length > 0, got.Count >= length, got.Count >= endBytes.Length AndAlso got.Skip(got.Count - endBytes.Length).SequenceEqual(endBytes))
            Dim b = _stream.ReadByte()
            If b < 0 Then Throw New IOException("接続が切れました。")
            got.Add(CByte(b))
        Loop
        Return got.ToArray()
    End Function

    ''' <summary>The devices in range: the stand-in radio's lines of address, class of device, name and PIN.</summary>
    Private Function Devices() As String()()
        Dim radio = Path.Combine(Path.GetDirectoryName(GetType(MLComponent).Assembly.Location), "bluetooth-devices.txt")
        Return File.ReadAllLines(radio).Where(Function(line) line.Trim() <> "" AndAlso Not line.StartsWith("#")).
            Select(Function(line) line.Split(","c).Select(Function(c) c.Trim()).ToArray()).ToArray()
    End Function

    Public Function EnumerateBluetoothDevices(timeout As Integer) As Object
        Dim found = Devices()
        Dim result(found.Length - 1, 2) As Object
        For i = 0 To found.Length - 1
            For j = 0 To 2
                result(i, j) = found(i)(j)
            Next
        Next
        Return result
    End Function

    Public Function AuthenticateBluetoothDevice(address As String, pin As String, timeout As Integer) As Integer
        Dim device = Devices().FirstOrDefault(Function(d) String.Equals(d(0), address, StringComparison.OrdinalIgnoreCase))
        If device Is Nothing Then Return ErrNotInRange
        Return If(device(3) = pin, OK, ErrPin)
    End Function
End Class
