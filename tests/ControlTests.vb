Public Class ControlTests
    ''' <summary>Opens the printer's port and sends a job of 50 labels of the sample layout.</summary>
    Private Shared Function PrintingBench(Optional protocol As Integer = 0) As Bench
        Dim bench As New Bench()
        bench.Open("LAN:127.0.0.1", protocol)
        bench.Type("StatusID", "5")
        bench.Type("JobName", "TEST")
        bench.Type("LayoutFile", Bench.Sample)
        ' The sample layout has two fields, so the third column is the row's quantity: one row of
        ' 50 labels.
        bench.Type("PrnData", "A" & vbTab & "1" & vbTab & "50")
        Assert.Equal({"Output成功"}, bench.Click("OutputButton"))
        Return bench
    End Function

    <Fact>
    Public Sub GetStatus_ShowsTheJobBeingPrinted()
        Using printer As New StandIn(), bench = PrintingBench(protocol:=1)
            ' Protocol 1 adds JI05 and JNTEST to the job, and the whole frame comes back: ID 05,
            ' state B while labels remain, a six-digit count and the name padded to 16.
            Assert.Matches("^ステータスは\[05B0000[45]\dTEST {12}\]です。$", bench.Click("GetStatusButton").Single())
            Assert.Equal("0", bench.Result)
            bench.Open("LAN:127.0.0.1", protocol:=0)
            ' Reopening closes the old connection first; with protocol 0 only the seven characters
            ' from the third, state and count, are shown.
            Assert.Matches("^ステータスは\[B0000[45]\d\]です。$", bench.Click("GetStatusButton").Single())
        End Using
    End Sub

    <Fact>
    Public Sub SendCancel_DropsTheLabelsLeft()
        Using printer As New StandIn(), bench = PrintingBench()
            Assert.Equal({"SendCancel成功"}, bench.Click("SendCancelButton"))
            Assert.Equal("0", bench.Result)
            Bench.WaitFor(Function() printer.Log.Contains("labels dropped"))
            Assert.Matches("cancel: [45]\d labels dropped", printer.Log)
            Assert.Equal({"ステータスは[A000000]です。"}, bench.Click("GetStatusButton"))
        End Using
    End Sub

    <Fact>
    Public Sub SendRawData_ReceivesTheStatusFrame()
        Dim hex = "02" & "303041303030303030" & String.Concat(Enumerable.Repeat("20", 16)) & "03"
        Using printer As New StandIn(), bench As New Bench()
            bench.Open("LAN:127.0.0.1")
            bench.Type("txtSendData", "05")
            bench.Type("txtEndChar", "03")
            Assert.Equal({"SendRawData成功", "取得データは[" & ChrW(2) & "00A000000" & Space(16) & ChrW(3) & "]です。"}, bench.Click("SendRawDataButton"))
            bench.Pick("cmbType", 1)
            Assert.Equal({"SendRawData成功", "取得データは[" & hex & "]です。"}, bench.Click("SendRawDataButton"))
            bench.Pick("cmbType", 2)
            Assert.Equal({"SendRawData成功", "取得データは[" & hex & "]です。"}, bench.Click("SendRawDataButton"))

            bench.Type("txtSendData", "HELLO")
            Assert.Equal("SendRawDataでエラー発生", bench.Click("SendRawDataButton")(0))
            bench.Type("txtSendData", "05")
            bench.Type("txtEndChar", "ZZ")
            Assert.Equal("SendRawDataでエラー発生", bench.Click("SendRawDataButton")(0))
        End Using
    End Sub

    <Fact>
    Public Sub SendStringData_SendsTextAndWaitsForTheAnswer()
        Using printer As New StandIn(), bench As New Bench()
            bench.Type("Timeout", "1")
            bench.Open("LAN:127.0.0.1")
            bench.Type("txtSendData", "HELLO")
            Assert.Equal({"SendStringData成功", "取得データは[]です。"}, bench.Click("SendStringDataButton"))
            ' With no length and no end character nothing is read, so the answer is empty and the
            ' sent bytes go to the spool.
            Bench.WaitFor(Function() printer.Spool = "HELLO")

            bench.Type("txtLength", "4")
            Dim messages = bench.Click("SendStringDataButton")
            Assert.Equal("SendStringDataでエラー発生", messages(0))
            Assert.Contains("応答がありません", messages(1))
        End Using
    End Sub

    <Fact>
    Public Sub Control_Errors()
        Dim target = Path.Combine(Path.GetTempPath(), "mlcomponent-control.prn")
        Using bench As New Bench()
            Assert.Equal({"GetStatusでエラー発生"}, bench.Click("GetStatusButton"))
            Assert.Equal({"SendCancelでエラー発生"}, bench.Click("SendCancelButton"))
            Assert.NotEqual("0", bench.Result)
            bench.Open("FILE:" & target & ",0")
            ' A FILE port can't receive, so GetStatus gives ErrFilePort; the trailing 0 makes
            ' OpenPort create the file rather than append.
            Assert.Equal({"GetStatusでエラー発生"}, bench.Click("GetStatusButton"))
        End Using
        File.Delete(target)
    End Sub
End Class
