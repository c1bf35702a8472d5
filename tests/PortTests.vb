''' <summary>
''' Checks the defaults the Bench window shows on start, and opening a LAN port against a StandIn
''' printer. It also checks OpenPort failures, a file port's open/close cycle, and that disposing a
''' window releases its printer connection.
''' </summary>
Public Class PortTests
    <Fact>
    Public Sub Window_ShowsTheComponentDefaults()
        Using bench As New Bench()
            Assert.Equal(New SATO.MLComponent.MLComponent().Version, bench.Find("Version").Text)
            Assert.Equal("5", bench.Find("Timeout").Text)
            Assert.Equal("0 - Status3", bench.Find("Protocol").Text)
            Assert.Equal("レイアウト", bench.Find("MultiCut").Text)
            Assert.Equal("0", bench.Find("TotalQtyCaption").Text)
        End Using
    End Sub

    <Fact>
    Public Sub OpenPort_ConnectsToThePrinter()
        Using printer As New StandIn(), bench As New Bench()
            bench.Open("LAN:127.0.0.1")
            Assert.Equal("0", bench.Result)
        End Using
    End Sub

    <Fact>
    Public Sub OpenPort_Errors()
        Using bench As New Bench()
            ' No StandIn runs in this test, so even the loopback LAN setting fails, along with the
            ' other settings, the empty one and the unknown prefix.
            For Each setting In {"LAN:127.0.0.1", "USB:", "BT:000b5d3db4c2", "", "XYZ:1"}
                bench.Type("Setting", setting)
                Assert.Equal({"OpenPortでエラー発生"}, bench.Click("OpenPortButton"))
                Assert.NotEqual("0", bench.Result)
            Next
            ' A non-numeric timeout fails while properties are being set, so it reports the
            ' exception message and not the OpenPort error.
            bench.Type("Timeout", "abc")
            Assert.StartsWith("プロパティ設定で例外発生 ", bench.Click("OpenPortButton").Single())
        End Using
    End Sub

    <Fact>
    Public Sub FilePort_OpensAndCloses()
        Dim target = Path.Combine(Path.GetTempPath(), "mlcomponent-open.prn")
        ' The file is deleted first, so the Exists check shows that opening the port created it.
        File.Delete(target)
        Using bench As New Bench()
            bench.Open("FILE:" & target & ",0")
            Assert.True(File.Exists(target))
            Assert.Equal({"ClosePort成功"}, bench.Click("ClosePortButton"))
            Assert.Equal("0", bench.Result)
            ' The port is already closed, so a second ClosePort reports an error and a non-zero
            ' result.
            Assert.Equal({"ClosePortでエラー発生"}, bench.Click("ClosePortButton"))
            Assert.NotEqual("0", bench.Result)
        End Using
        File.Delete(target)
    End Sub

    <Fact>
    Public Sub ClosingTheWindow_ClosesThePort()
        ' The printer serves one connection after another, so the second window's text reaches it
        ' only once the first window's connection is closed.
        Using printer As New StandIn()
            Using first As New Bench()
                first.Open("LAN:127.0.0.1")
            End Using
            Using second As New Bench()
                second.Open("LAN:127.0.0.1")
                second.Type("txtSendData", "AFTER")
                Assert.Equal("SendStringData成功", second.Click("SendStringDataButton")(0))
                ' The StandIn receives the data asynchronously. Waiting for "AFTER" shows the
                ' second connection was served, which needs the first one to have closed.
                Bench.WaitFor(Function() printer.Spool = "AFTER")
            End Using
        End Using
    End Sub
End Class
