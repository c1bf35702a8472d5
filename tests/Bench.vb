''' <summary>Drives Form1 as a user does: shows it, types into and clicks its controls by name, reads the method panel.</summary>
Public Class Bench
    Implements IDisposable

    Public Shared ReadOnly Samples As String = Path.Combine(Path.GetDirectoryName(GetType(Bench).Assembly.Location), "samples")
    Public Shared ReadOnly Sample As String = Path.Combine(Samples, "sample.mllayx")
    Public ReadOnly Form As New Form1()

    Public Sub New()
        Form.Show()
        Application.DoEvents()
    End Sub

    Public Function Find(name As String) As Control
        Return Form.Controls.Find(name, True).Single()
    End Function

    Public Sub Type(name As String, text As String)
        Find(name).Text = text
    End Sub

    Public Sub Pick(name As String, index As Integer)
        CType(Find(name), ComboBox).SelectedIndex = index
    End Sub

    Public Sub Check(name As String)
        CType(Find(name), CheckBox).Checked = True
    End Sub

    ''' <summary>Clicks the button and returns the message list.</summary>
    Public Function Click(name As String) As String()
        CType(Find(name), Button).PerformClick()
        Application.DoEvents()
        Return Messages
    End Function

    Public ReadOnly Property Messages As String()
        Get
            Return CType(Find("MessageList"), ListBox).Items.Cast(Of Object).Select(Function(item) item.ToString()).ToArray()
        End Get
    End Property

    Public ReadOnly Property Result As String
        Get
            Return Find("MethodResult").Text
        End Get
    End Property

    ''' <summary>Opens the port that setting names, with the protocol index given, and checks it opened.</summary>
    Public Sub Open(setting As String, Optional protocol As Integer = 0)
        Type("Setting", setting)
        Pick("Protocol", protocol)
        Assert.Equal({"OpenPort成功"}, Click("OpenPortButton"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Form.Dispose()
    End Sub

    ''' <summary>Waits up to five seconds for condition.</summary>
    Public Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim until = Date.Now.AddSeconds(5)
        Do Until condition() OrElse Date.Now > until
            Threading.Thread.Sleep(50)
        Loop
        Assert.True(condition())
    End Sub
End Class

''' <summary>The stand-in printer on loopback, spooling to a temporary file; stopped on Dispose.</summary>
Public Class StandIn
    Implements IDisposable

    Public ReadOnly SpoolFile As String = Path.GetTempFileName()
    Private ReadOnly _text As New StringWriter()
    Private ReadOnly _log As TextWriter = TextWriter.Synchronized(_text)
    Private ReadOnly _printer As New PrinterStandIn.Printer(SpoolFile, _log)

    Public Sub New()
        _printer.Start()
    End Sub

    Public ReadOnly Property Spool As String
        Get
            Return File.ReadAllText(SpoolFile)
        End Get
    End Property

    Public ReadOnly Property Log As String
        Get
            SyncLock _log
                Return _text.ToString()
            End SyncLock
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        _printer.Stop()
        File.Delete(SpoolFile)
    End Sub
End Class
