''' <summary>
''' Checks how Form1 loads layouts from the samples folder and uses them: the tag layouts shown on
''' leaving the field, the input fields, the printer, and the PrnData rows built with the chosen
''' separator. Setting LayoutFile clears the old layout before loading, so a missing file leaves no
''' layout and throws in the setter.
''' </summary>
Public Class LayoutTests
    Private Shared ReadOnly Header As String = Path.Combine(Bench.Samples, "header.mllayx")
    Private Shared ReadOnly Missing As String = Path.Combine(Bench.Samples, "missing.mllayx")

    ''' <summary>Types the layout file and moves the focus on, as a user leaves the field.</summary>
    Private Shared Sub LeaveLayoutField(bench As Bench, layoutFile As String)
        bench.Form.ActiveControl = bench.Find("LayoutFile")
        bench.Type("LayoutFile", layoutFile)
        ' Moving ActiveControl away from the field is what leaves it, as a user's focus change
        ' does.
        bench.Form.ActiveControl = bench.Find("PrnData")
    End Sub

    <Fact>
    Public Sub LeavingTheLayoutField_ShowsTheTagLayouts()
        Using bench As New Bench()
            LeaveLayoutField(bench, Bench.Sample)
            Assert.Equal(Header, bench.Find("HeaderFile").Text)
            ' Tag paths are the layout's Header and Tail attributes resolved against the sample
            ' layout's own folder.
            Assert.Equal(Path.Combine(Bench.Samples, "tail.mllayx"), bench.Find("TailFile").Text)

            LeaveLayoutField(bench, Missing)
            Assert.Equal("", bench.Find("HeaderFile").Text)
            Assert.Equal("", bench.Find("TailFile").Text)
            ' The failed load leaves no layout, so both tag paths read empty, and no message is
            ' expected.
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub GetInputFields_ListsTheLayoutsFields()
        Using bench As New Bench()
            bench.Type("LayoutFile", Bench.Sample)
            Assert.Equal({"項目数は[2]です。", "入力-1", "価格"}, bench.Click("GetInputFieldsButton"))
            Assert.Equal("0", bench.Result)

            bench.Type("LayoutFile", "")
            Assert.Equal({"GetInputFieldsでエラー発生"}, bench.Click("GetInputFieldsButton"))
            Assert.NotEqual("0", bench.Result)

            bench.Type("LayoutFile", Missing)
            ' The click's only message is the property-setting exception from loading the missing
            ' file.
            Assert.StartsWith("プロパティ設定で例外発生 ", bench.Click("GetInputFieldsButton").Single())
        End Using
    End Sub

    <Fact>
    Public Sub GetPrinter_ShowsTheLayoutsPrinter()
        Using bench As New Bench()
            bench.Type("LayoutFile", Bench.Sample)
            Assert.Equal({"プリンタは[Label Printer 305dpi]です。"}, bench.Click("GetPrinter"))
            bench.Type("LayoutFile", "")
            Assert.Equal({"GetPrinterでエラー発生"}, bench.Click("GetPrinter"))
        End Using
    End Sub

    <Fact>
    Public Sub PrnDataArray_HoldsTheRowsWithTheChosenSeparator()
        Using bench As New Bench()
            Assert.Equal({"GetPrnDataArrayでエラー発生"}, bench.Click("GetPrnDataArrayButton"))
            bench.Pick("PrnDataType", 1)
            ' PrnDataType 1 picks the comma; the rows are joined by CR LF and split back without
            ' empty lines.
            Assert.Equal({"SetPrnDataArray成功"}, bench.Click("SetPrnDataArrayButton"))
            Assert.Equal("0", bench.Result)
            Assert.Equal({"データ数は[3]です。", "ABC,1", "EFG,1", "123,2"}, bench.Click("GetPrnDataArrayButton"))
        End Using
    End Sub

    <Fact>
    Public Sub SetPrnDataFields_FillsTheFieldOfEveryHeldRow()
        Using bench As New Bench()
            bench.Type("LayoutFile", Bench.Sample)
            bench.Click("SetPrnDataButton")
            ' With no rows held, one new row is made, padded to the two fields; the empty second
            ' column leaves a trailing tab.
            Assert.Equal({"データ数は[1]です。", "ABC" & vbTab}, bench.Click("GetPrnDataArrayButton"))
            bench.Click("SetPrnDataArrayButton")
            Assert.Equal({"SetPrnDataField成功"}, bench.Click("SetPrnDataButton"))
            Assert.Equal("0", bench.Result)
            ' Rows from the array keep their second column; only the field's column, the first,
            ' becomes ABC.
            Assert.Equal({"データ数は[3]です。", "ABC" & vbTab & "1", "ABC" & vbTab & "1", "ABC" & vbTab & "2"}, bench.Click("GetPrnDataArrayButton"))

            bench.Type("LayoutFile", Header)
            ' A loaded layout fails here only when it has no field of the button's name.
            Assert.Equal({"SetPrnDataFieldでエラー発生"}, bench.Click("SetPrnDataButton"))
            Assert.NotEqual("0", bench.Result)
        End Using
    End Sub
End Class
