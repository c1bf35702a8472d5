''' <summary>
''' Exercises the output buttons of a Bench window loaded with a sample layout, then compares what
''' reached the destination with a frame built by Job. The output goes either to the shared temp
''' file Target or to a StandIn printer. File tests read Target only after the Using block has
''' closed the port, so the whole job has been written by then. The sample data pins down the
''' derived fields: with a 10% tax, 100 becomes 110 and 250 becomes 275. The second row has no
''' quantity, so it prints as QT1.
''' </summary>
Public Class OutputTests
    Private Shared ReadOnly Target As String = Path.Combine(Path.GetTempPath(), "mlcomponent-output.prn")

    ''' <summary>A job as the printer receives it: STX, each command after ESC, ETX.</summary>
    Private Shared Function Job(ParamArray commands As String()) As String
        ' For example, Job("LS", "LE") gives ChrW(2) & ChrW(27) & "LS" & ChrW(27) & "LE" &
        ' ChrW(3). The expected output can then be written as bare command names.
        Return ChrW(2) & String.Concat(commands.Select(Function(c) ChrW(27) & c)) & ChrW(3)
    End Function

    ''' <summary>A window with the sample layout, two rows of print data and a 10% tax rate.</summary>
    Private Shared Function SampleBench() As Bench
        Dim bench As New Bench()
        bench.Type("LayoutFile", Bench.Sample)
        ' The second row stops after its price, so the expected frames give it QT1, against QT2
        ' for the first row.
        bench.Type("PrnData", "りんご" & vbTab & "100" & vbTab & "2" & vbCrLf & "みかん" & vbTab & "250")
        bench.Type("TaxRate", "10")
        bench.Type("LayoutNameCaption", "商品")
        ' This value and LayoutNameCaption fill the header and tail labels, which appear as
        ' FD40,40,商品 and FD40,120,5.
        bench.Type("TotalQtyCaption", "5")
        Return bench
    End Function

    <Fact>
    Public Sub Output_ToAFile_WritesALabelPerRow()
        Using bench = SampleBench()
            bench.Open("FILE:" & Target & ",0")
            Assert.Equal({"Output成功"}, bench.Click("OutputButton"))
            Assert.Equal("0", bench.Result)
            bench.Click("ClosePortButton")
        End Using
        ' Without header/tail, multi-cut or overlay settings, each row becomes one LS…LE label and
        ' the job starts with FO0.
        Assert.Equal(Job("FO0", "LS", "FD40,40,りんご", "FD40,120,110", "QT2", "CT1", "LE",
                         "LS", "FD40,40,みかん", "FD40,120,275", "QT1", "CT1", "LE"), File.ReadAllText(Target))
    End Sub

    <Fact>
    Public Sub Output_ToThePrinter_CarriesEverySetting()
        Using printer As New StandIn(), bench = SampleBench()
            bench.Open("LAN:127.0.0.1", protocol:=1)
            bench.Type("StatusID", "7")
            bench.Type("JobName", "JOB")
            bench.Type("Darkness", "3")
            bench.Type("Speed", "4")
            bench.Type("Offset", "-2")
            ' With MultiCutQty set to 2, choice 3 makes every label carry CT2 in place of the
            ' default CT1.
            bench.Pick("MultiCut", 3)
            bench.Type("MultiCutQty", "2")
            bench.Check("SortMark")
            bench.Check("EjectCut")
            bench.Check("HeaderTailSetting")
            bench.Pick("Formoverlay", 3)
            Assert.Equal({"Output成功"}, bench.Click("OutputButton"))
            ' The StandIn gets the data asynchronously, so the test polls its log. The count 5 is
            ' the sum of the quantities 1+2+1+1.
            Bench.WaitFor(Function() printer.Log.Contains("job 07 JOB: 5 labels"))
            ' The settings come first. With HeaderTailSetting checked, the job is wrapped in a
            ' header label and a tail label, with the tail at y 200/280. EjectCut adds the closing
            ' EC.
            Assert.Equal(Job("JI07", "JNJOB", "DK3", "SP4", "OF-2", "FO1",
                             "LS", "FD40,40,商品", "FD40,120,5", "QT1", "SM", "CT2", "LE",
                             "LS", "FD40,40,りんご", "FD40,120,110", "QT2", "SM", "CT2", "LE",
                             "LS", "FD40,40,みかん", "FD40,120,275", "QT1", "SM", "CT2", "LE",
                             "LS", "FD40,200,商品", "FD40,280,5", "QT1", "SM", "CT2", "LE", "EC"), printer.Spool)
        End Using
    End Sub

    <Fact>
    Public Sub OutputHeaderAndTail_SendOneTagEach()
        Using bench = SampleBench()
            ' Choice 2 gives CT0 in both frames below.
            bench.Pick("MultiCut", 2)
            bench.Open("FILE:" & Target & ",0")
            Assert.Equal({"OutputHeader成功"}, bench.Click("OutputHeaderButton"))
            Assert.Equal({"OutputTail成功"}, bench.Click("OutputTailButton"))
            bench.Click("ClosePortButton")
        End Using
        ' Each button sends its own complete STX…ETX job, so the file holds two frames back to
        ' back.
        Assert.Equal(Job("FO0", "LS", "FD40,40,商品", "FD40,120,5", "QT1", "CT0", "LE") &
                     Job("FO0", "LS", "FD40,200,商品", "FD40,280,5", "QT1", "CT0", "LE"), File.ReadAllText(Target))
    End Sub

    <Fact>
    Public Sub Cut_FeedsABlankLabelAndCuts()
        Using printer As New StandIn(), bench = SampleBench()
            bench.Open("LAN:127.0.0.1")
            Assert.Equal({"Cut成功"}, bench.Click("CutButton"))
            Assert.Equal("0", bench.Result)
            ' No status ID or job name is set, so the log shows 00 and an empty name.
            Bench.WaitFor(Function() printer.Log.Contains("job 00 : 1 labels"))
            Assert.Equal(Job("LS", "QT1", "CT1", "LE"), printer.Spool)
        End Using
    End Sub

    <Fact>
    Public Sub Output_Errors()
        Using bench = SampleBench()
            ' No port is open yet, so Output fails.
            Assert.Equal({"Outputでエラー発生"}, bench.Click("OutputButton"))
            bench.Open("FILE:" & Target & ",0")
            bench.Type("Darkness", "x")
            Assert.Equal({"Outputでエラー発生"}, bench.Click("OutputButton"))
            Assert.NotEqual("0", bench.Result)
            bench.Type("Darkness", "")
            bench.Type("PrnData", "")
            Assert.Equal({"Outputでエラー発生"}, bench.Click("OutputButton"))

            bench.Pick("MultiCut", 3)
            bench.Type("MultiCutQty", "abc")
            ' An unparseable quantity throws while properties are being set, before any output.
            ' The test checks only the start of the message.
            Assert.StartsWith("プロパティ設定で例外発生 ", bench.Click("OutputButton").Single())
            bench.Pick("MultiCut", 0)
            bench.Type("TotalQtyCaption", "")
            Assert.StartsWith("プロパティ設定で例外発生 ", bench.Click("OutputTailButton").Single())

            bench.Type("TotalQtyCaption", "5")
            bench.Type("LayoutFile", Path.Combine(Bench.Samples, "header.mllayx"))
            Assert.Equal({"OutputHeaderでエラー発生"}, bench.Click("OutputHeaderButton"))
            bench.Click("ClosePortButton")
        End Using
        ' None of the failed outputs wrote anything to the file that was opened.
        Assert.Equal("", File.ReadAllText(Target))
    End Sub
End Class
