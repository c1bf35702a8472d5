' Works as a test panel for a printer component: a single MLComponent instance, created on load,
' holds the settings that every button reads and writes. Load fills the combo boxes and copies the
' component's default property values into the controls. Each button handler then clears the
' result area and pushes only the control values its call needs back into component properties. It
' calls one component method and shows the return code, where zero means success, plus messages in
' MessageList. OpenPort applies Setting, Protocol and Timeout before opening, and closing the form
' calls ClosePort. The raw send path takes hex text, which FromHexString turns into bytes.
Imports SATO

Public Class Form1
    ''' <summary>
    ''' Created once in Form1_Load and shared by every handler and by FormClosed. Handlers assign
    ''' only the properties their call needs, so every other property keeps whatever was last
    ''' assigned to it.
    ''' </summary>
    Dim MLComponent As SATO.MLComponent.MLComponent 'プリンタクラス

    ''' <summary>
    ''' フォームロード
    ''' (制御情報表示処理用ロジックは、起動時に実行する)
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must be created before the controls are seeded, because its default property values are
        ' copied into them further down.
        MLComponent = New SATO.MLComponent.MLComponent
        'Settingコンボ設定
        Setting.Items.Add("LAN:127.0.0.1")
        ' Sample connection strings in "kind:parameters" form. Setting.Text, not the selected
        ' item, is what OpenPort sends, so typed text works too.
        Setting.Items.Add("USB:")
        Setting.Items.Add("COM1:57600,n,8,1")
        Setting.Items.Add("BT:000b5d3db4c2")
        Setting.Items.Add("DRV:SATO CL4NX-J 305dpi")
        Setting.Items.Add("FILE:C:\sato\print.prn,0")

        'Protocolコンボ設定
        Protocol.Items.Add("0 - Status3")
        ' Item order is the value: Protocol.SelectedIndex is assigned straight to
        ' MLComponent.Protocol, so index 0 and 1 are the values sent.
        Protocol.Items.Add("1 - Status4")

        'PrnDataTypeコンボ設定
        PrnDataType.Items.Add("0 - Tsv")
        ' Index order also drives SetPrnDataArray's row separator: 0 uses a tab, 1 a comma and 2 a
        ' space.
        PrnDataType.Items.Add("1 - Csv")
        PrnDataType.Items.Add("2 - Prn")

        'MultiCutコンボ設定
        MultiCut.Items.Add("レイアウト")
        ' Indices 0 to 2 map to MultiCut values -2 to 0 by subtracting 2. Index 3 means the count
        ' is taken from MultiCutQty.
        MultiCut.Items.Add("プリンタ")
        MultiCut.Items.Add("なし")
        MultiCut.Items.Add("枚数指定")

        'Formoverlayコンボ設定
        Formoverlay.Items.Add("0 - None")
        ' As with Protocol, the selected index is the Formoverlay value itself.
        Formoverlay.Items.Add("1 - Save")
        Formoverlay.Items.Add("2 - Load")
        Formoverlay.Items.Add("3 - Layout")

        '初期値設定
        Setting.Text = MLComponent.Setting
        ' Integer properties are used directly as SelectedIndex, so each default has to fall
        ' within the item count seeded above for that combo.
        Protocol.SelectedIndex = MLComponent.Protocol
        Timeout.Text = MLComponent.Timeout
        StatusID.Text = MLComponent.StatusID
        JobName.Text = MLComponent.JobName
        LayoutFile.Text = MLComponent.LayoutFile
        PrnData.Text = MLComponent.PrnData
        PrnDataType.SelectedIndex = MLComponent.PrnDataType
        Darkness.Text = MLComponent.Darkness
        Speed.Text = MLComponent.Speed
        Offset.Text = MLComponent.Offset
        ' A positive MultiCut is a count: 5 selects index 3 and fills MultiCutQty with "5". Values
        ' -2, -1 and 0 select index 0, 1 or 2, for example -1 + 2 = 1.
        If MLComponent.MultiCut > 0 Then
            MultiCut.SelectedIndex = 3
            MultiCutQty.Text = MLComponent.MultiCut.ToString()
        Else
            MultiCut.SelectedIndex = MLComponent.MultiCut + 2
            MultiCutQty.Text = ""
        End If
        SortMark.Checked = MLComponent.SortMark
        EjectCut.Checked = MLComponent.EjectCut
        HeaderTailSetting.Checked = MLComponent.HeaderTailSetting
        HeaderFile.Text = MLComponent.HeaderFile
        TailFile.Text = MLComponent.TailFile
        Formoverlay.SelectedIndex = MLComponent.Formoverlay
        LayoutNameCaption.Text = MLComponent.LayoutNameCaption
        TotalQtyCaption.Text = MLComponent.TotalQtyCaption.ToString()
        TaxRate.Text = MLComponent.TaxRate
        Version.Text = MLComponent.Version

        ' The bitmap matches the picture box size. The exclamation icon is drawn 5 px from the
        ' left and 4 px from the top, shrunk by 10 px each way so it sits inside a margin.
        Dim ImgBmp As New Bitmap(Me.DataInfo.Width, Me.DataInfo.Height)
        Dim ImgGrp As Graphics = Graphics.FromImage(ImgBmp)
        Dim ImgIco As Image = Drawing.SystemIcons.Exclamation.ToBitmap
        ImgGrp.DrawImage(ImgIco, 5, 4, DataInfo.Width - 10, DataInfo.Height - 10)
        ' Only the Graphics object is disposed. The bitmap stays alive because the picture box
        ' keeps showing it.
        ImgGrp.Dispose()
        Me.DataInfo.Image = ImgBmp

        ' cmbType's index is passed as the type argument of both SendStringData and SendRawData.
        cmbType.Items.Add("0 - 文字列")
        cmbType.Items.Add("1 - バイト")
        cmbType.Items.Add("2 - 16進文字コード")
        cmbType.SelectedIndex = 0
        ' The length starts at 0 and is checked by both send handlers as a non-negative integer
        ' before any call.
        txtLength.Text = "0"
    End Sub

    ''' <summary>
    ''' フォームクローズ時に前回開かれた通信ポートを明示的に閉じる
    ''' </summary>
    Private Sub Form1_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs whether or not OpenPort ever succeeded, and its return code is not shown.
        MLComponent.ClosePort()
    End Sub

    ''' <summary>
    ''' LayoutFile欄からフォーカスが外れたときのイベント処理
    ''' </summary>
    Private Sub LayoutFile_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LayoutFile.Leave
        ' Reassigning only on a real change keeps a simple tab through the field from reloading
        ' the header and tail file names.
        If LayoutFile.Text <> MLComponent.LayoutFile Then
            ' If assigning the layout raises, execution continues, so the header and tail boxes
            ' show whatever the component currently holds.
            On Error Resume Next
            MLComponent.LayoutFile = LayoutFile.Text 'レイアウトを設定
            HeaderFile.Text = MLComponent.HeaderFile 'ヘッダ札の設定をする
            TailFile.Text = MLComponent.TailFile 'テール札の設定をする
        End If
    End Sub

    ''' <summary>
    ''' LayoutFile参照ボタンクリック時の処理
    ''' </summary>
    Private Sub LayoutFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LayoutFileButton.Click
        OpenFileDialog1.Filter = "MLV5レイアウトファイル (*.mllayx)|*.mllayx|すべてのファイル (*.*)|*.*"
        ' Clearing FileName opens the dialog without the previous pick preset.
        OpenFileDialog1.FileName = ""
        'ダイアログを表示する
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The text box is updated first, so it shows the chosen path even if the component
            ' rejects it.
            On Error Resume Next
            LayoutFile.Text = OpenFileDialog1.FileName
            MLComponent.LayoutFile = OpenFileDialog1.FileName 'レイアウトを設定
            HeaderFile.Text = MLComponent.HeaderFile 'ヘッダ札の設定をする
            TailFile.Text = MLComponent.TailFile 'テール札の設定をする
        End If
    End Sub

    ''' <summary>
    ''' OpenPortクリック時の処理
    ''' </summary>        
    Private Sub OpenPortButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenPortButton.Click
        MethodName.Text = "OpenPort"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim ret As Integer

        Try
            ' Only the connection properties are pushed. Any failing assignment, such as
            ' non-numeric Timeout text, is listed with its line breaks flattened, and OpenPort is
            ' skipped.
            MLComponent.Setting = Setting.Text
            MLComponent.Protocol = Protocol.SelectedIndex
            MLComponent.Timeout = Timeout.Text
        Catch ex As Exception
            MessageList.Items.Add("プロパティ設定で例外発生 " & ex.Message.Replace(vbCrLf, " "))
            Exit Sub
        End Try
        'ポートを開く
        ret = MLComponent.OpenPort(1)
        ' The Integer return code is shown as text through implicit conversion.
        MethodResult.Text = ret
        If ret <> 0 Then
            MessageList.Items.Add("OpenPortでエラー発生")
        Else
            MessageList.Items.Add("OpenPort成功")
        End If
    End Sub

    ''' <summary>
    ''' ClosePortボタンクリック時の処理
    ''' </summary>        
    Private Sub ClosePortButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClosePortButton.Click
        MethodName.Text = "ClosePort"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim ret As Integer
        'ポートを閉じる
        ret = MLComponent.ClosePort()
        MethodResult.Text = ret
        If ret <> 0 Then
            MessageList.Items.Add("ClosePortでエラー発生")
        Else
            MessageList.Items.Add("ClosePort成功")
        End If
    End Sub

    ''' <summary>
    ''' Output
    ''' </summary>
    Private Sub OutputButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputButton.Click
        MethodName.Text = "Output"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim ret As Integer

        Try
            ' The full print property set is pushed from the controls on every call. The same
            ' block appears in OutputHeader and OutputTail, so a new property must be added to all
            ' three.
            MLComponent.StatusID = StatusID.Text
            MLComponent.JobName = JobName.Text
            MLComponent.Darkness = Darkness.Text
            MLComponent.Speed = Speed.Text
            MLComponent.Offset = Offset.Text
            ' This reverses the load mapping: index 3 sends MultiCutQty's text, for example "3"
            ' becomes 3, while index 0 sends 0 - 2 = -2. A conversion failure falls into the catch
            ' below.
            If MultiCut.SelectedIndex = 3 Then
                MLComponent.MultiCut = MultiCutQty.Text
            Else
                MLComponent.MultiCut = MultiCut.SelectedIndex - 2
            End If
            MLComponent.SortMark = SortMark.Checked
            MLComponent.EjectCut = EjectCut.Checked
            MLComponent.HeaderTailSetting = HeaderTailSetting.Checked
            MLComponent.Formoverlay = Formoverlay.SelectedIndex
            MLComponent.LayoutNameCaption = LayoutNameCaption.Text
            MLComponent.TotalQtyCaption = TotalQtyCaption.Text
            MLComponent.TaxRate = TaxRate.Text
            MLComponent.LayoutFile = LayoutFile.Text
            MLComponent.PrnDataType = PrnDataType.SelectedIndex
            MLComponent.PrnData = PrnData.Text
        Catch ex As Exception
            MessageList.Items.Add("プロパティ設定で例外発生 " & ex.Message.Replace(vbCrLf, " "))
            Exit Sub
        End Try

        'Output
        ret = MLComponent.Output()

        MethodResult.Text = ret
        If ret <> 0 Then
            MessageList.Items.Add("Outputでエラー発生")
        Else
            MessageList.Items.Add("Output成功")
        End If
    End Sub

    ''' <summary>
    ''' OutputHeaderボタンクリック時の処理
    ''' </summary>
    Private Sub OutputHeaderButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputHeaderButton.Click
        MethodName.Text = "OutputHeader"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim ret As Integer

        Try
            ' Same property push as in Output, so all three output calls see identical settings.
            MLComponent.StatusID = StatusID.Text
            MLComponent.JobName = JobName.Text
            MLComponent.Darkness = Darkness.Text
            MLComponent.Speed = Speed.Text
            MLComponent.Offset = Offset.Text
            If MultiCut.SelectedIndex = 3 Then
                MLComponent.MultiCut = MultiCutQty.Text
            Else
                MLComponent.MultiCut = MultiCut.SelectedIndex - 2
            End If
            MLComponent.SortMark = SortMark.Checked
            MLComponent.EjectCut = EjectCut.Checked
            MLComponent.HeaderTailSetting = HeaderTailSetting.Checked
            MLComponent.Formoverlay = Formoverlay.SelectedIndex
            MLComponent.LayoutNameCaption = LayoutNameCaption.Text
            MLComponent.TotalQtyCaption = TotalQtyCaption.Text
            MLComponent.TaxRate = TaxRate.Text
            MLComponent.LayoutFile = LayoutFile.Text
            MLComponent.PrnDataType = PrnDataType.SelectedIndex
            MLComponent.PrnData = PrnData.Text
        Catch ex As Exception
            MessageList.Items.Add("プロパティ設定で例外発生 " & ex.Message.Replace(vbCrLf, " "))
            Exit Sub
        End Try

        'OutputHeader
        ret = MLComponent.OutputHeader()
        MethodResult.Text = ret
        If ret <> 0 Then
            MessageList.Items.Add("OutputHeaderでエラー発生")
        Else
            MessageList.Items.Add("OutputHeader成功")
        End If
    End Sub

    ''' <summary>
    ''' OutputTailボタンクリック時の処理
    ''' </summary>
    Private Sub OutputTailButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputTailButton.Click
        MethodName.Text = "OutputTail"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim ret As Integer

        Try
            ' Same property push as in Output and OutputHeader.
            MLComponent.StatusID = StatusID.Text
            MLComponent.JobName = JobName.Text
            MLComponent.Darkness = Darkness.Text
            MLComponent.Speed = Speed.Text
            MLComponent.Offset = Offset.Text
            If MultiCut.SelectedIndex = 3 Then
                MLComponent.MultiCut = MultiCutQty.Text
            Else
                MLComponent.MultiCut = MultiCut.SelectedIndex - 2
            End If
            MLComponent.SortMark = SortMark.Checked
            MLComponent.EjectCut = EjectCut.Checked
            MLComponent.HeaderTailSetting = HeaderTailSetting.Checked
            MLComponent.Formoverlay = Formoverlay.SelectedIndex
            MLComponent.LayoutNameCaption = LayoutNameCaption.Text
            MLComponent.TotalQtyCaption = TotalQtyCaption.Text
            MLComponent.TaxRate = TaxRate.Text
            MLComponent.LayoutFile = LayoutFile.Text
            MLComponent.PrnDataType = PrnDataType.SelectedIndex
            MLComponent.PrnData = PrnData.Text
        Catch ex As Exception
            MessageList.Items.Add("プロパティ設定で例外発生 " & ex.Message.Replace(vbCrLf, " "))
            Exit Sub
        End Try

        'OutputTail
        ret = MLComponent.OutputTail()
        MethodResult.Text = ret
        If ret <> 0 Then
            MessageList.Items.Add("OutputTailでエラー発生")
        Else
            MessageList.Items.Add("OutputTail成功")
        End If
    End Sub

    ''' <summary>
    ''' SendStringDataボタンクリック時の処理
    ''' </summary>
    Private Sub SendStringDataButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendStringDataButton.Click
        Dim ret As String
        Dim type As Integer = cmbType.SelectedIndex
        Dim length As Integer = 0
        Dim endchar As String = txtEndChar.Text

        Try
            ' Non-numeric text makes the conversion throw, and a negative number is turned into a
            ' throw too. Both show a dialog before the result area is cleared, so the previous
            ' result stays on screen.
            length = CType(txtLength.Text, Integer)
            If length < 0 Then Throw New ArgumentException()
        Catch ex As Exception
            MessageBox.Show("バイト数の指定に誤りがあります。", "パラメータエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        MethodName.Text = "SendStringData"
        MethodResult.Text = ""
        MessageList.Items.Clear()

        '指定されたキャラクタでデータ受信
        Dim sendString As String = txtSendData.Text
        ' Left untyped because the result is checked as either String or Byte(). Any other type
        ' only produces the success line.
        Dim result
        Try
            ' Failures surface here as exceptions rather than a return code, so the exception
            ' message is listed instead.
            result = MLComponent.SendStringData(type, sendString, length, endchar)
        Catch ex As Exception
            MessageList.Items.Add("SendStringDataでエラー発生")
            MessageList.Items.Add(ex.Message.Replace(vbCrLf, " "))
            Exit Sub
        End Try

        MessageList.Items.Add("SendStringData成功")
        If TypeOf result Is String Then
            ret = CStr(result)
            MessageList.Items.Add("取得データは[" & ret & "]です。")
        ElseIf TypeOf result Is Byte() Then
            Dim vals() As Byte = CType(result, Byte())
            Dim valsStr = ""
            For Each val As Byte In vals
                ' Pads single-digit hex so every byte shows as two characters: 10 gives "A",
                ' padded to "0A", while 48 gives "30".
                If val.ToString("X").Length = 1 Then
                    valsStr = valsStr & "0"
                End If
                valsStr = valsStr & val.ToString("X")
            Next
            MessageList.Items.Add("取得データは[" & valsStr & "]です。")
        End If
    End Sub

    ''' <summary>
    ''' SendRawDataボタンクリック時の処理
    ''' </summary>
    Private Sub SendRawDataButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendRawDataButton.Click
        Dim ret As String
        Dim type As Integer = cmbType.SelectedIndex
        Dim length As Integer = 0
        ' Assigned inside the Try block, so malformed hex end-character text is reported like a
        ' send failure.
        Dim endchar As String
        Try
            length = CType(txtLength.Text, Integer)
            If length < 0 Then Throw New ArgumentException()
        Catch ex As Exception
            MessageBox.Show("バイト数の指定に誤りがあります。", "パラメータエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        MethodName.Text = "SendRawData"
        MethodResult.Text = ""
        MessageList.Items.Clear()

        '指定されたキャラクタでデータ受信
        Dim sendbyteArray As Byte()
        Dim result
        Try
            ' The end character is typed as hex and decoded to a string: "0D" becomes byte 13, a
            ' carriage return. ASCII decoding turns bytes above 7F into "?".
            endchar = System.Text.Encoding.ASCII.GetString(FromHexString(txtEndChar.Text))
            ' Example: "30333130" becomes the bytes 30 33 31 30, which is the text "0310".
            sendbyteArray = FromHexString(txtSendData.Text)
            result = MLComponent.SendRawData(type, sendbyteArray, length, endchar)
        Catch ex As Exception
            MessageList.Items.Add("SendRawDataでエラー発生")
            MessageList.Items.Add(ex.Message.Replace(vbCrLf, " "))
            Exit Sub
        End Try

        MessageList.Items.Add("SendRawData成功")
        If TypeOf result Is String Then
            ret = CStr(result)
            MessageList.Items.Add("取得データは[" + ret + "]です。")
        ElseIf TypeOf result Is Byte() Then
            Dim vals() As Byte = CType(result, Byte())
            Dim valsStr = ""
            For Each val As Byte In vals
                ' Same two-digit hex padding as in SendStringData.
                If val.ToString("X").Length = 1 Then
                    valsStr = valsStr & "0"
                End If
                valsStr = valsStr & val.ToString("X")
            Next
            MessageList.Items.Add("取得データは[" + valsStr + "]です。")
        End If
    End Sub

    ''' <summary>
    ''' Reads the text two characters at a time as base-16 bytes. Length \ 2 drops an odd trailing
    ''' character, so "ABC" yields the single byte AB. An empty string gives vals(-1), a zero-length
    ''' array. A non-hex pair makes Convert.ToByte throw FormatException, which the callers catch.
    ''' </summary>
    Public Shared Function FromHexString(ByVal str As String) As Byte()
        Dim count As Integer = str.Length \ 2
        Dim vals(count - 1) As Byte
        Dim pos As Integer = 0
        For i As Integer = 0 To count - 1
            vals(i) = System.Convert.ToByte(str.Substring(pos, 2), 16)
            pos += 2
        Next
        Return vals
    End Function

    ''' <summary>
    ''' GetStatusボタンクリック時の処理
    ''' </summary>
    Private Sub GetStatusButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetStatusButton.Click
        MethodName.Text = "GetStatus"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim ret As Integer
        ' Starts empty and is shown only when the return code is 0.
        Dim stat As String = ""

        'ステータス
        ret = MLComponent.GetStatus(stat)
        MethodResult.Text = ret
        If ret <> 0 Then
            MessageList.Items.Add("GetStatusでエラー発生")
        Else
            MessageList.Items.Add("ステータスは[" & stat & "]です。")
        End If
    End Sub

    ''' <summary>
    ''' Cutボタンクリック時の処理
    ''' </summary>
    Private Sub CutButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutButton.Click
        MethodName.Text = "Cut"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim ret As Integer

        Try
            ' Only LayoutFile is pushed, so any other property the cut uses keeps its last
            ' assigned value.
            MLComponent.LayoutFile = LayoutFile.Text
        Catch ex As Exception
            MessageList.Items.Add("プロパティ設定で例外発生 " & ex.Message.Replace(vbCrLf, " "))
            Exit Sub
        End Try

        'レイアウトファイルのカット機能を明示的に実行する （透過印字込み）
        ret = MLComponent.Cut()

        MethodResult.Text = ret
        If ret <> 0 Then
            MessageList.Items.Add("Cutでエラー発生")
        Else
            MessageList.Items.Add("Cut成功")
        End If
    End Sub

    ''' <summary>
    ''' SendCancelボタンクリック時の処理
    ''' </summary>
    Private Sub SendCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendCancelButton.Click
        MethodName.Text = "SendCancel"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim ret As Integer

        ' Pushes no properties and acts on the component's current state.
        ret = MLComponent.SendCancel()

        MethodResult.Text = ret
        If ret <> 0 Then
            MessageList.Items.Add("SendCancelでエラー発生")
        Else
            MessageList.Items.Add("SendCancel成功")
        End If
    End Sub

    ''' <summary>
    ''' GetInputFieldsボタンクリック時の処理
    ''' </summary>       
    Private Sub GetInputFieldsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetInputFieldsButton.Click
        MethodName.Text = "GetInputFields"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim ret As Integer
        Dim cnt As Integer
        ' Starts as Nothing. Field names are listed only if it comes back as a String array.
        Dim names As Object = Nothing

        Try
            MLComponent.LayoutFile = LayoutFile.Text
        Catch ex As Exception
            MessageList.Items.Add("プロパティ設定で例外発生 " & ex.Message.Replace(vbCrLf, " "))
            Exit Sub
        End Try

        ret = MLComponent.GetInputFields(cnt, names)
        MethodResult.Text = ret
        If ret <> 0 Then
            MessageList.Items.Add("GetInputFieldsでエラー発生")
        Else
            ' The count is listed even when no name array is returned.
            MessageList.Items.Add("項目数は[" & cnt & "]です。")
            If TypeOf names Is String() Then
                Dim nms As String() = CType(names, String())
                For Each nm As String In nms
                    MessageList.Items.Add(nm)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' SetPrnDataボタンクリック時の処理
    ''' </summary>       
    Private Sub SetPrnDataButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPrnDataButton.Click
        MethodName.Text = "SetPrnDataField"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim ret As Integer

        Try
            MLComponent.LayoutFile = LayoutFile.Text
        Catch ex As Exception
            MessageList.Items.Add("プロパティ設定で例外発生 " & ex.Message.Replace(vbCrLf, " "))
            Exit Sub
        End Try

        ' Fixed sample field name and value. Edit them here to test a different field.
        ret = MLComponent.SetPrnDataField("入力-1", "ABC")
        MethodResult.Text = ret
        If ret <> 0 Then
            MessageList.Items.Add("SetPrnDataFieldでエラー発生")
        Else
            MessageList.Items.Add("SetPrnDataField成功")
        End If
    End Sub

    ''' <summary>
    ''' SetPrnDataArrayボタンクリック時の処理
    ''' </summary>       
    Private Sub SetPrnDataArrayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPrnDataArrayButton.Click
        MethodName.Text = "SetPrnDataArray"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim ret As Integer
        Dim vals As String() = Nothing
        Dim sep As String

        Try
            MLComponent.LayoutFile = LayoutFile.Text
        Catch ex As Exception
            MessageList.Items.Add("プロパティ設定で例外発生 " & ex.Message.Replace(vbCrLf, " "))
            Exit Sub
        End Try

        ' The separator follows the PrnDataType combo, but this handler doesn't assign the
        ' component's PrnDataType. The component keeps the value last set by load or an output
        ' handler. With index 1, the rows become "ABC,1", "EFG,1" and "123,2".
        sep = vbTab
        If Me.PrnDataType.SelectedIndex = 1 Then
            sep = ","
        ElseIf Me.PrnDataType.SelectedIndex = 2 Then
            sep = " "
        End If
        ' ReDim with upper bound 2 gives three rows, indices 0 to 2.
        ReDim vals(2)
        vals(0) = "ABC" & sep & "1"
        vals(1) = "EFG" & sep & "1"
        vals(2) = "123" & sep & "2"

        ret = MLComponent.SetPrnDataArray(vals)

        MethodResult.Text = ret
        If ret <> 0 Then
            MessageList.Items.Add("SetPrnDataArrayでエラー発生")
        Else
            MessageList.Items.Add("SetPrnDataArray成功")
        End If
    End Sub

    ''' <summary>
    ''' GetPrnDataArrayボタンクリック時の処理
    ''' </summary>       
    Private Sub GetPrnDataArrayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetPrnDataArrayButton.Click
        MethodName.Text = "GetPrnDataArray"
        MethodResult.Text = ""
        MessageList.Items.Clear()

        ' There is no return code here, so MethodResult stays blank. Both Nothing and an empty
        ' array are reported as failure.
        Dim vals As String() = MLComponent.GetPrnDataArray()
        If IsNothing(vals) Then
            MessageList.Items.Add("GetPrnDataArrayでエラー発生")
            Exit Sub
        End If

        If vals.Length = 0 Then
            MessageList.Items.Add("GetPrnDataArrayでエラー発生")
            Exit Sub
        End If

        MessageList.Items.Add("データ数は[" & vals.Length & "]です。")
        For Each val As String In vals
            MessageList.Items.Add(val)
        Next

    End Sub

    ''' <summary>
    ''' GetPrinterボタンクリック時の処理
    ''' </summary>
    Private Sub GetPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetPrinter.Click
        MethodName.Text = "GetPrinter"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim prn As String

        Try
            MLComponent.LayoutFile = LayoutFile.Text
        Catch ex As Exception
            MessageList.Items.Add("プロパティ設定で例外発生 " & ex.Message.Replace(vbCrLf, " "))
            Exit Sub
        End Try

        prn = MLComponent.GetPrinter()
        ' A null or empty name is treated as failure.
        If String.IsNullOrEmpty(prn) Then
            MessageList.Items.Add("GetPrinterでエラー発生")
        Else
            MessageList.Items.Add("プリンタは[" & prn & "]です。")
        End If
    End Sub

    ''' <summary>
    ''' ボタンクリック時の処理
    ''' </summary>
    Private Sub DataInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataInfo.Click
        Dim msg As String = ""
        ' The example matches FromHexString: each character of "0310" is one hex pair.
        msg = msg & "送信データ・受信終了キャラクタは以下の形式で指定してください。" & vbCrLf
        msg = msg & "SendStringData：文字列" & vbCrLf
        msg = msg & "SendRawData：16進文字列" & vbCrLf & vbCrLf
        msg = msg & "例：文字列[0310]は、16進文字列[30333130]です。"
        MessageBox.Show(msg, "[SendStringData/SendRawData]", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' BT検索ボタンクリック時の処理
    ''' </summary>
    Private Sub btnSearchBTDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchBTDevice.Click
        MethodName.Text = "EnumerateBluetoothDevices"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        ' Both lists are cleared so that only the latest search results are offered for pairing.
        cmbBTDevice.Items.Clear()

        '検索
        Dim result
        Dim devices(,) As Object
        Dim searchTimeout As Integer = 3 'タイムアウト：3秒
        MessageList.Items.Add("=====デバイス検索開始=====")
        ' Lets the start banner paint before the search call blocks the UI thread.
        Application.DoEvents()
        result = MLComponent.EnumerateBluetoothDevices(searchTimeout)
        ' Each row is one device, with column 0 the address, 1 the class of device and 2 the
        ' friendly name.
        devices = CType(result, Object(,))
        ' Bounds are read from the array rather than assuming zero-based rows.
        For index1 As Integer = devices.GetLowerBound(0) To devices.GetUpperBound(0)
            Dim BDAddress As String = devices(index1, 0)
            Dim ClassOfDevice As String = devices(index1, 1)
            Dim FriendlyName As String = devices(index1, 2)
            MessageList.Items.Add(" " + BDAddress + ", " + ClassOfDevice + ", " + FriendlyName)
            ' Only the address goes into the pairing combo, because that is what
            ' AuthenticateBluetoothDevice is given.
            cmbBTDevice.Items.Add(BDAddress)
        Next
        MessageList.Items.Add("=====デバイス検索終了=====")
    End Sub

    ''' <summary>
    ''' BTペアリングボタンクリック時の処理
    ''' </summary>
    Private Sub btnPairingBTDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPairingBTDevice.Click
        MethodName.Text = "AuthenticateBluetoothDevice"
        MethodResult.Text = ""
        MessageList.Items.Clear()
        Dim ret As Integer

        '認証
        Dim BTADRS As String = cmbBTDevice.Text
        Dim pin As String = PINCode.Text
        ' Fixed at 3 seconds, the same as the search timeout.
        Dim authenticateTimeout As Integer = 3 '認証タイムアウト：3秒
        ret = MLComponent.AuthenticateBluetoothDevice(BTADRS, pin, authenticateTimeout)
        MethodResult.Text = ret
        If ret <> 0 Then
            MessageList.Items.Add("AuthenticateBluetoothDeviceでエラー発生")
        Else
            MessageList.Items.Add("AuthenticateBluetoothDevice成功")
        End If
    End Sub

End Class
