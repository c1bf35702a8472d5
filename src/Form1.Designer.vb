<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label17 = New System.Windows.Forms.Label
        Me.Version = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.ClosePortButton = New System.Windows.Forms.Button
        Me.OpenPortButton = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.MessageList = New System.Windows.Forms.ListBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TailFile = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.SendRawDataButton = New System.Windows.Forms.Button
        Me.SendStringDataButton = New System.Windows.Forms.Button
        Me.OutputTailButton = New System.Windows.Forms.Button
        Me.OutputHeaderButton = New System.Windows.Forms.Button
        Me.OutputButton = New System.Windows.Forms.Button
        Me.HeaderFile = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.MethodName = New System.Windows.Forms.Label
        Me.GetPrinter = New System.Windows.Forms.Button
        Me.GetPrnDataArrayButton = New System.Windows.Forms.Button
        Me.SetPrnDataArrayButton = New System.Windows.Forms.Button
        Me.SetPrnDataButton = New System.Windows.Forms.Button
        Me.GetInputFieldsButton = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.HeaderTailSetting = New System.Windows.Forms.CheckBox
        Me.EjectCut = New System.Windows.Forms.CheckBox
        Me.SortMark = New System.Windows.Forms.CheckBox
        Me.MultiCut = New System.Windows.Forms.ComboBox
        Me.MultiCutQty = New System.Windows.Forms.TextBox
        Me.Speed = New System.Windows.Forms.TextBox
        Me.Offset = New System.Windows.Forms.TextBox
        Me.Darkness = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.SendCancelButton = New System.Windows.Forms.Button
        Me.CutButton = New System.Windows.Forms.Button
        Me.GetStatusButton = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Setting = New System.Windows.Forms.ComboBox
        Me.Protocol = New System.Windows.Forms.ComboBox
        Me.JobName = New System.Windows.Forms.TextBox
        Me.StatusID = New System.Windows.Forms.TextBox
        Me.Timeout = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LayoutFileButton = New System.Windows.Forms.Button
        Me.PrnDataType = New System.Windows.Forms.ComboBox
        Me.PrnData = New System.Windows.Forms.TextBox
        Me.LayoutFile = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.MethodResult = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Formoverlay = New System.Windows.Forms.ComboBox
        Me.TaxRate = New System.Windows.Forms.TextBox
        Me.TotalQtyCaption = New System.Windows.Forms.TextBox
        Me.LayoutNameCaption = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.DataInfo = New System.Windows.Forms.Button
        Me.txtEndChar = New System.Windows.Forms.TextBox
        Me.txtSendData = New System.Windows.Forms.TextBox
        Me.txtLength = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmbBTDevice = New System.Windows.Forms.ComboBox
        Me.btnSearchBTDevice = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.PINCode = New System.Windows.Forms.TextBox
        Me.btnPairingBTDevice = New System.Windows.Forms.Button
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(13, 34)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(124, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "フォームオーバーレイ:"
        '
        'Version
        '
        Me.Version.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Version.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Version.Location = New System.Drawing.Point(16, 20)
        Me.Version.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(354, 26)
        Me.Version.TabIndex = 0
        Me.Version.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ClosePortButton)
        Me.GroupBox6.Controls.Add(Me.OpenPortButton)
        Me.GroupBox6.Location = New System.Drawing.Point(813, 19)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(176, 112)
        Me.GroupBox6.TabIndex = 42
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "通信メソッド"
        '
        'ClosePortButton
        '
        Me.ClosePortButton.Location = New System.Drawing.Point(16, 66)
        Me.ClosePortButton.Margin = New System.Windows.Forms.Padding(4)
        Me.ClosePortButton.Name = "ClosePortButton"
        Me.ClosePortButton.Size = New System.Drawing.Size(140, 29)
        Me.ClosePortButton.TabIndex = 23
        Me.ClosePortButton.Text = "ClosePort"
        Me.ClosePortButton.UseVisualStyleBackColor = True
        '
        'OpenPortButton
        '
        Me.OpenPortButton.Location = New System.Drawing.Point(16, 30)
        Me.OpenPortButton.Margin = New System.Windows.Forms.Padding(4)
        Me.OpenPortButton.Name = "OpenPortButton"
        Me.OpenPortButton.Size = New System.Drawing.Size(140, 29)
        Me.OpenPortButton.TabIndex = 22
        Me.OpenPortButton.Text = "OpenPort"
        Me.OpenPortButton.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(841, 525)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(65, 15)
        Me.Label23.TabIndex = 39
        Me.Label23.Text = "メッセージ:"
        '
        'MessageList
        '
        Me.MessageList.FormattingEnabled = True
        Me.MessageList.HorizontalScrollbar = True
        Me.MessageList.ItemHeight = 15
        Me.MessageList.Location = New System.Drawing.Point(843, 543)
        Me.MessageList.Margin = New System.Windows.Forms.Padding(4)
        Me.MessageList.Name = "MessageList"
        Me.MessageList.Size = New System.Drawing.Size(477, 184)
        Me.MessageList.TabIndex = 40
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(841, 487)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 15)
        Me.Label22.TabIndex = 37
        Me.Label22.Text = "戻り値(数値):"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(841, 452)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 15)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "メソッド名:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Version)
        Me.GroupBox5.Location = New System.Drawing.Point(415, 668)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(391, 59)
        Me.GroupBox5.TabIndex = 41
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "バージョン"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(285, 160)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 15)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "[枚]"
        '
        'TailFile
        '
        Me.TailFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TailFile.Location = New System.Drawing.Point(16, 376)
        Me.TailFile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TailFile.Name = "TailFile"
        Me.TailFile.Size = New System.Drawing.Size(347, 26)
        Me.TailFile.TabIndex = 17
        Me.TailFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.SendRawDataButton)
        Me.GroupBox7.Controls.Add(Me.SendStringDataButton)
        Me.GroupBox7.Controls.Add(Me.OutputTailButton)
        Me.GroupBox7.Controls.Add(Me.OutputHeaderButton)
        Me.GroupBox7.Controls.Add(Me.OutputButton)
        Me.GroupBox7.Location = New System.Drawing.Point(997, 19)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(344, 150)
        Me.GroupBox7.TabIndex = 43
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "出力メソッド"
        '
        'SendRawDataButton
        '
        Me.SendRawDataButton.Location = New System.Drawing.Point(183, 66)
        Me.SendRawDataButton.Margin = New System.Windows.Forms.Padding(4)
        Me.SendRawDataButton.Name = "SendRawDataButton"
        Me.SendRawDataButton.Size = New System.Drawing.Size(140, 29)
        Me.SendRawDataButton.TabIndex = 28
        Me.SendRawDataButton.Text = "SendRawData"
        Me.SendRawDataButton.UseVisualStyleBackColor = True
        '
        'SendStringDataButton
        '
        Me.SendStringDataButton.Location = New System.Drawing.Point(183, 30)
        Me.SendStringDataButton.Margin = New System.Windows.Forms.Padding(4)
        Me.SendStringDataButton.Name = "SendStringDataButton"
        Me.SendStringDataButton.Size = New System.Drawing.Size(140, 29)
        Me.SendStringDataButton.TabIndex = 27
        Me.SendStringDataButton.Text = "SendStringData"
        Me.SendStringDataButton.UseVisualStyleBackColor = True
        '
        'OutputTailButton
        '
        Me.OutputTailButton.Location = New System.Drawing.Point(23, 102)
        Me.OutputTailButton.Margin = New System.Windows.Forms.Padding(4)
        Me.OutputTailButton.Name = "OutputTailButton"
        Me.OutputTailButton.Size = New System.Drawing.Size(140, 29)
        Me.OutputTailButton.TabIndex = 26
        Me.OutputTailButton.Text = "OutputTail"
        Me.OutputTailButton.UseVisualStyleBackColor = True
        '
        'OutputHeaderButton
        '
        Me.OutputHeaderButton.Location = New System.Drawing.Point(23, 66)
        Me.OutputHeaderButton.Margin = New System.Windows.Forms.Padding(4)
        Me.OutputHeaderButton.Name = "OutputHeaderButton"
        Me.OutputHeaderButton.Size = New System.Drawing.Size(140, 29)
        Me.OutputHeaderButton.TabIndex = 25
        Me.OutputHeaderButton.Text = "OutputHeader"
        Me.OutputHeaderButton.UseVisualStyleBackColor = True
        '
        'OutputButton
        '
        Me.OutputButton.Location = New System.Drawing.Point(23, 30)
        Me.OutputButton.Margin = New System.Windows.Forms.Padding(4)
        Me.OutputButton.Name = "OutputButton"
        Me.OutputButton.Size = New System.Drawing.Size(140, 29)
        Me.OutputButton.TabIndex = 24
        Me.OutputButton.Text = "Output"
        Me.OutputButton.UseVisualStyleBackColor = True
        '
        'HeaderFile
        '
        Me.HeaderFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeaderFile.Location = New System.Drawing.Point(16, 314)
        Me.HeaderFile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.HeaderFile.Name = "HeaderFile"
        Me.HeaderFile.Size = New System.Drawing.Size(347, 26)
        Me.HeaderFile.TabIndex = 16
        Me.HeaderFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MethodName
        '
        Me.MethodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MethodName.Location = New System.Drawing.Point(947, 447)
        Me.MethodName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MethodName.Name = "MethodName"
        Me.MethodName.Size = New System.Drawing.Size(283, 26)
        Me.MethodName.TabIndex = 44
        Me.MethodName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GetPrinter
        '
        Me.GetPrinter.Location = New System.Drawing.Point(336, 31)
        Me.GetPrinter.Margin = New System.Windows.Forms.Padding(4)
        Me.GetPrinter.Name = "GetPrinter"
        Me.GetPrinter.Size = New System.Drawing.Size(140, 29)
        Me.GetPrinter.TabIndex = 36
        Me.GetPrinter.Text = "GetPrinter"
        Me.GetPrinter.UseVisualStyleBackColor = True
        '
        'GetPrnDataArrayButton
        '
        Me.GetPrnDataArrayButton.Location = New System.Drawing.Point(177, 66)
        Me.GetPrnDataArrayButton.Margin = New System.Windows.Forms.Padding(4)
        Me.GetPrnDataArrayButton.Name = "GetPrnDataArrayButton"
        Me.GetPrnDataArrayButton.Size = New System.Drawing.Size(140, 29)
        Me.GetPrnDataArrayButton.TabIndex = 35
        Me.GetPrnDataArrayButton.Text = "GetPrnDataArray"
        Me.GetPrnDataArrayButton.UseVisualStyleBackColor = True
        '
        'SetPrnDataArrayButton
        '
        Me.SetPrnDataArrayButton.Location = New System.Drawing.Point(177, 31)
        Me.SetPrnDataArrayButton.Margin = New System.Windows.Forms.Padding(4)
        Me.SetPrnDataArrayButton.Name = "SetPrnDataArrayButton"
        Me.SetPrnDataArrayButton.Size = New System.Drawing.Size(140, 29)
        Me.SetPrnDataArrayButton.TabIndex = 34
        Me.SetPrnDataArrayButton.Text = "SetPrnDataArray"
        Me.SetPrnDataArrayButton.UseVisualStyleBackColor = True
        '
        'SetPrnDataButton
        '
        Me.SetPrnDataButton.Location = New System.Drawing.Point(19, 66)
        Me.SetPrnDataButton.Margin = New System.Windows.Forms.Padding(4)
        Me.SetPrnDataButton.Name = "SetPrnDataButton"
        Me.SetPrnDataButton.Size = New System.Drawing.Size(140, 29)
        Me.SetPrnDataButton.TabIndex = 33
        Me.SetPrnDataButton.Text = "SetPrnDataFields"
        Me.SetPrnDataButton.UseVisualStyleBackColor = True
        '
        'GetInputFieldsButton
        '
        Me.GetInputFieldsButton.Location = New System.Drawing.Point(19, 30)
        Me.GetInputFieldsButton.Margin = New System.Windows.Forms.Padding(4)
        Me.GetInputFieldsButton.Name = "GetInputFieldsButton"
        Me.GetInputFieldsButton.Size = New System.Drawing.Size(140, 29)
        Me.GetInputFieldsButton.TabIndex = 32
        Me.GetInputFieldsButton.Text = "GetInputFields"
        Me.GetInputFieldsButton.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 356)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 15)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "テール札:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 290)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 15)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "ヘッダ札:"
        '
        'HeaderTailSetting
        '
        Me.HeaderTailSetting.AutoSize = True
        Me.HeaderTailSetting.Location = New System.Drawing.Point(37, 249)
        Me.HeaderTailSetting.Margin = New System.Windows.Forms.Padding(4)
        Me.HeaderTailSetting.Name = "HeaderTailSetting"
        Me.HeaderTailSetting.Size = New System.Drawing.Size(184, 19)
        Me.HeaderTailSetting.TabIndex = 16
        Me.HeaderTailSetting.Text = "ヘッダ・テール札を出力する"
        Me.HeaderTailSetting.UseVisualStyleBackColor = True
        '
        'EjectCut
        '
        Me.EjectCut.AutoSize = True
        Me.EjectCut.Location = New System.Drawing.Point(37, 221)
        Me.EjectCut.Margin = New System.Windows.Forms.Padding(4)
        Me.EjectCut.Name = "EjectCut"
        Me.EjectCut.Size = New System.Drawing.Size(155, 19)
        Me.EjectCut.TabIndex = 15
        Me.EjectCut.Text = "排出カットを使用する"
        Me.EjectCut.UseVisualStyleBackColor = True
        '
        'SortMark
        '
        Me.SortMark.AutoSize = True
        Me.SortMark.Location = New System.Drawing.Point(37, 192)
        Me.SortMark.Margin = New System.Windows.Forms.Padding(4)
        Me.SortMark.Name = "SortMark"
        Me.SortMark.Size = New System.Drawing.Size(169, 19)
        Me.SortMark.TabIndex = 14
        Me.SortMark.Text = "仕分けマークを印字する"
        Me.SortMark.UseVisualStyleBackColor = True
        '
        'MultiCut
        '
        Me.MultiCut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MultiCut.FormattingEnabled = True
        Me.MultiCut.Location = New System.Drawing.Point(163, 125)
        Me.MultiCut.Margin = New System.Windows.Forms.Padding(4)
        Me.MultiCut.Name = "MultiCut"
        Me.MultiCut.Size = New System.Drawing.Size(185, 23)
        Me.MultiCut.TabIndex = 12
        '
        'MultiCutQty
        '
        Me.MultiCutQty.Location = New System.Drawing.Point(163, 156)
        Me.MultiCutQty.Margin = New System.Windows.Forms.Padding(4)
        Me.MultiCutQty.Name = "MultiCutQty"
        Me.MultiCutQty.Size = New System.Drawing.Size(115, 22)
        Me.MultiCutQty.TabIndex = 13
        '
        'Speed
        '
        Me.Speed.Location = New System.Drawing.Point(163, 62)
        Me.Speed.Margin = New System.Windows.Forms.Padding(4)
        Me.Speed.Name = "Speed"
        Me.Speed.Size = New System.Drawing.Size(185, 22)
        Me.Speed.TabIndex = 10
        '
        'Offset
        '
        Me.Offset.Location = New System.Drawing.Point(163, 94)
        Me.Offset.Margin = New System.Windows.Forms.Padding(4)
        Me.Offset.Name = "Offset"
        Me.Offset.Size = New System.Drawing.Size(185, 22)
        Me.Offset.TabIndex = 11
        '
        'Darkness
        '
        Me.Darkness.Location = New System.Drawing.Point(163, 30)
        Me.Darkness.Margin = New System.Windows.Forms.Padding(4)
        Me.Darkness.Name = "Darkness"
        Me.Darkness.Size = New System.Drawing.Size(185, 22)
        Me.Darkness.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 160)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 15)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "指定枚数:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 129)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 15)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "カット方法:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 98)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 15)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "印字補正:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 66)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 15)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "印字速度:"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GetPrinter)
        Me.GroupBox9.Controls.Add(Me.GetPrnDataArrayButton)
        Me.GroupBox9.Controls.Add(Me.SetPrnDataArrayButton)
        Me.GroupBox9.Controls.Add(Me.SetPrnDataButton)
        Me.GroupBox9.Controls.Add(Me.GetInputFieldsButton)
        Me.GroupBox9.Location = New System.Drawing.Point(815, 278)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Size = New System.Drawing.Size(505, 112)
        Me.GroupBox9.TabIndex = 47
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "情報取得・設定メソッド"
        '
        'SendCancelButton
        '
        Me.SendCancelButton.Location = New System.Drawing.Point(335, 30)
        Me.SendCancelButton.Margin = New System.Windows.Forms.Padding(4)
        Me.SendCancelButton.Name = "SendCancelButton"
        Me.SendCancelButton.Size = New System.Drawing.Size(140, 29)
        Me.SendCancelButton.TabIndex = 31
        Me.SendCancelButton.Text = "SendCancel"
        Me.SendCancelButton.UseVisualStyleBackColor = True
        '
        'CutButton
        '
        Me.CutButton.Location = New System.Drawing.Point(176, 30)
        Me.CutButton.Margin = New System.Windows.Forms.Padding(4)
        Me.CutButton.Name = "CutButton"
        Me.CutButton.Size = New System.Drawing.Size(140, 29)
        Me.CutButton.TabIndex = 30
        Me.CutButton.Text = "Cut"
        Me.CutButton.UseVisualStyleBackColor = True
        '
        'GetStatusButton
        '
        Me.GetStatusButton.Location = New System.Drawing.Point(17, 30)
        Me.GetStatusButton.Margin = New System.Windows.Forms.Padding(4)
        Me.GetStatusButton.Name = "GetStatusButton"
        Me.GetStatusButton.Size = New System.Drawing.Size(140, 29)
        Me.GetStatusButton.TabIndex = 29
        Me.GetStatusButton.Text = "GetStatus"
        Me.GetStatusButton.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.SendCancelButton)
        Me.GroupBox8.Controls.Add(Me.CutButton)
        Me.GroupBox8.Controls.Add(Me.GetStatusButton)
        Me.GroupBox8.Location = New System.Drawing.Point(815, 176)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(505, 82)
        Me.GroupBox8.TabIndex = 46
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "制御メソッド"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 34)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "印字濃度:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Setting)
        Me.GroupBox1.Controls.Add(Me.Protocol)
        Me.GroupBox1.Controls.Add(Me.JobName)
        Me.GroupBox1.Controls.Add(Me.StatusID)
        Me.GroupBox1.Controls.Add(Me.Timeout)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 19)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(391, 222)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "通信設定"
        '
        'Setting
        '
        Me.Setting.FormattingEnabled = True
        Me.Setting.Location = New System.Drawing.Point(16, 52)
        Me.Setting.Margin = New System.Windows.Forms.Padding(4)
        Me.Setting.Name = "Setting"
        Me.Setting.Size = New System.Drawing.Size(353, 23)
        Me.Setting.TabIndex = 19
        '
        'Protocol
        '
        Me.Protocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Protocol.FormattingEnabled = True
        Me.Protocol.Location = New System.Drawing.Point(155, 85)
        Me.Protocol.Margin = New System.Windows.Forms.Padding(4)
        Me.Protocol.Name = "Protocol"
        Me.Protocol.Size = New System.Drawing.Size(208, 23)
        Me.Protocol.TabIndex = 1
        '
        'JobName
        '
        Me.JobName.Location = New System.Drawing.Point(155, 180)
        Me.JobName.Margin = New System.Windows.Forms.Padding(4)
        Me.JobName.Name = "JobName"
        Me.JobName.Size = New System.Drawing.Size(208, 22)
        Me.JobName.TabIndex = 4
        '
        'StatusID
        '
        Me.StatusID.Location = New System.Drawing.Point(155, 149)
        Me.StatusID.Margin = New System.Windows.Forms.Padding(4)
        Me.StatusID.Name = "StatusID"
        Me.StatusID.Size = New System.Drawing.Size(208, 22)
        Me.StatusID.TabIndex = 3
        '
        'Timeout
        '
        Me.Timeout.Location = New System.Drawing.Point(155, 118)
        Me.Timeout.Margin = New System.Windows.Forms.Padding(4)
        Me.Timeout.Name = "Timeout"
        Me.Timeout.Size = New System.Drawing.Size(208, 22)
        Me.Timeout.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 182)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "ジョブ名:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 151)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "ステータスID:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 120)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "タイムアウト:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 89)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "プロトコル:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 34)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "通信設定:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LayoutFileButton)
        Me.GroupBox2.Controls.Add(Me.PrnDataType)
        Me.GroupBox2.Controls.Add(Me.PrnData)
        Me.GroupBox2.Controls.Add(Me.LayoutFile)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 250)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(391, 189)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "基本設定"
        '
        'LayoutFileButton
        '
        Me.LayoutFileButton.Location = New System.Drawing.Point(312, 50)
        Me.LayoutFileButton.Margin = New System.Windows.Forms.Padding(4)
        Me.LayoutFileButton.Name = "LayoutFileButton"
        Me.LayoutFileButton.Size = New System.Drawing.Size(59, 29)
        Me.LayoutFileButton.TabIndex = 6
        Me.LayoutFileButton.Text = "参照"
        Me.LayoutFileButton.UseVisualStyleBackColor = True
        '
        'PrnDataType
        '
        Me.PrnDataType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PrnDataType.FormattingEnabled = True
        Me.PrnDataType.Location = New System.Drawing.Point(155, 142)
        Me.PrnDataType.Margin = New System.Windows.Forms.Padding(4)
        Me.PrnDataType.Name = "PrnDataType"
        Me.PrnDataType.Size = New System.Drawing.Size(215, 23)
        Me.PrnDataType.TabIndex = 8
        '
        'PrnData
        '
        Me.PrnData.AcceptsReturn = True
        Me.PrnData.AcceptsTab = True
        Me.PrnData.Location = New System.Drawing.Point(16, 105)
        Me.PrnData.Margin = New System.Windows.Forms.Padding(4)
        Me.PrnData.Multiline = True
        Me.PrnData.Name = "PrnData"
        Me.PrnData.Size = New System.Drawing.Size(347, 23)
        Me.PrnData.TabIndex = 7
        '
        'LayoutFile
        '
        Me.LayoutFile.Location = New System.Drawing.Point(16, 52)
        Me.LayoutFile.Margin = New System.Windows.Forms.Padding(4)
        Me.LayoutFile.Name = "LayoutFile"
        Me.LayoutFile.Size = New System.Drawing.Size(287, 22)
        Me.LayoutFile.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 146)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 15)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "データタイプ:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 86)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 15)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "印字データ:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 34)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "レイアウトファイル"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 66)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 15)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "レイアウト名:"
        '
        'MethodResult
        '
        Me.MethodResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MethodResult.Location = New System.Drawing.Point(947, 482)
        Me.MethodResult.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MethodResult.Name = "MethodResult"
        Me.MethodResult.Size = New System.Drawing.Size(107, 26)
        Me.MethodResult.TabIndex = 45
        Me.MethodResult.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Formoverlay)
        Me.GroupBox4.Controls.Add(Me.TaxRate)
        Me.GroupBox4.Controls.Add(Me.TotalQtyCaption)
        Me.GroupBox4.Controls.Add(Me.LayoutNameCaption)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 448)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(391, 166)
        Me.GroupBox4.TabIndex = 38
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "特殊設定"
        '
        'Formoverlay
        '
        Me.Formoverlay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Formoverlay.FormattingEnabled = True
        Me.Formoverlay.Location = New System.Drawing.Point(155, 30)
        Me.Formoverlay.Margin = New System.Windows.Forms.Padding(4)
        Me.Formoverlay.Name = "Formoverlay"
        Me.Formoverlay.Size = New System.Drawing.Size(215, 23)
        Me.Formoverlay.TabIndex = 17
        '
        'TaxRate
        '
        Me.TaxRate.Location = New System.Drawing.Point(155, 125)
        Me.TaxRate.Margin = New System.Windows.Forms.Padding(4)
        Me.TaxRate.Name = "TaxRate"
        Me.TaxRate.Size = New System.Drawing.Size(215, 22)
        Me.TaxRate.TabIndex = 20
        '
        'TotalQtyCaption
        '
        Me.TotalQtyCaption.Location = New System.Drawing.Point(155, 94)
        Me.TotalQtyCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.TotalQtyCaption.Name = "TotalQtyCaption"
        Me.TotalQtyCaption.Size = New System.Drawing.Size(215, 22)
        Me.TotalQtyCaption.TabIndex = 19
        '
        'LayoutNameCaption
        '
        Me.LayoutNameCaption.Location = New System.Drawing.Point(155, 62)
        Me.LayoutNameCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.LayoutNameCaption.Name = "LayoutNameCaption"
        Me.LayoutNameCaption.Size = New System.Drawing.Size(215, 22)
        Me.LayoutNameCaption.TabIndex = 18
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 129)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 15)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "消費税:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(13, 98)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 15)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "総発行枚数:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.TailFile)
        Me.GroupBox3.Controls.Add(Me.HeaderFile)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.HeaderTailSetting)
        Me.GroupBox3.Controls.Add(Me.EjectCut)
        Me.GroupBox3.Controls.Add(Me.SortMark)
        Me.GroupBox3.Controls.Add(Me.MultiCut)
        Me.GroupBox3.Controls.Add(Me.MultiCutQty)
        Me.GroupBox3.Controls.Add(Me.Speed)
        Me.GroupBox3.Controls.Add(Me.Offset)
        Me.GroupBox3.Controls.Add(Me.Darkness)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Location = New System.Drawing.Point(415, 19)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(391, 428)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "通信設定"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.DataInfo)
        Me.GroupBox10.Controls.Add(Me.txtEndChar)
        Me.GroupBox10.Controls.Add(Me.txtSendData)
        Me.GroupBox10.Controls.Add(Me.txtLength)
        Me.GroupBox10.Controls.Add(Me.Label27)
        Me.GroupBox10.Controls.Add(Me.cmbType)
        Me.GroupBox10.Controls.Add(Me.Label26)
        Me.GroupBox10.Controls.Add(Me.Label25)
        Me.GroupBox10.Controls.Add(Me.Label24)
        Me.GroupBox10.Location = New System.Drawing.Point(415, 454)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Size = New System.Drawing.Size(391, 206)
        Me.GroupBox10.TabIndex = 48
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "SendStringData/SendRawData"
        '
        'DataInfo
        '
        Me.DataInfo.Location = New System.Drawing.Point(324, 18)
        Me.DataInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.DataInfo.Name = "DataInfo"
        Me.DataInfo.Size = New System.Drawing.Size(40, 40)
        Me.DataInfo.TabIndex = 37
        Me.DataInfo.UseVisualStyleBackColor = True
        '
        'txtEndChar
        '
        Me.txtEndChar.Location = New System.Drawing.Point(163, 164)
        Me.txtEndChar.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEndChar.Name = "txtEndChar"
        Me.txtEndChar.Size = New System.Drawing.Size(115, 22)
        Me.txtEndChar.TabIndex = 22
        '
        'txtSendData
        '
        Me.txtSendData.AcceptsReturn = True
        Me.txtSendData.AcceptsTab = True
        Me.txtSendData.Location = New System.Drawing.Point(16, 62)
        Me.txtSendData.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSendData.Multiline = True
        Me.txtSendData.Name = "txtSendData"
        Me.txtSendData.Size = New System.Drawing.Size(347, 23)
        Me.txtSendData.TabIndex = 9
        '
        'txtLength
        '
        Me.txtLength.Location = New System.Drawing.Point(163, 132)
        Me.txtLength.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLength.Name = "txtLength"
        Me.txtLength.Size = New System.Drawing.Size(115, 22)
        Me.txtLength.TabIndex = 21
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(15, 168)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(122, 15)
        Me.Label27.TabIndex = 22
        Me.Label27.Text = "受信終了キャラクタ:"
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Location = New System.Drawing.Point(163, 100)
        Me.cmbType.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(185, 23)
        Me.cmbType.TabIndex = 20
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(15, 136)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(90, 15)
        Me.Label26.TabIndex = 21
        Me.Label26.Text = "受信バイト数:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(15, 104)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(106, 15)
        Me.Label25.TabIndex = 20
        Me.Label25.Text = "受信データタイプ:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 44)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(74, 15)
        Me.Label24.TabIndex = 19
        Me.Label24.Text = "送信データ:"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.btnPairingBTDevice)
        Me.GroupBox11.Controls.Add(Me.PINCode)
        Me.GroupBox11.Controls.Add(Me.Label29)
        Me.GroupBox11.Controls.Add(Me.btnSearchBTDevice)
        Me.GroupBox11.Controls.Add(Me.cmbBTDevice)
        Me.GroupBox11.Controls.Add(Me.Label28)
        Me.GroupBox11.Location = New System.Drawing.Point(16, 621)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(391, 106)
        Me.GroupBox11.TabIndex = 49
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Bluetooth"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(15, 29)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(57, 15)
        Me.Label28.TabIndex = 38
        Me.Label28.Text = "デバイス:"
        '
        'cmbBTDevice
        '
        Me.cmbBTDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBTDevice.FormattingEnabled = True
        Me.cmbBTDevice.Location = New System.Drawing.Point(87, 26)
        Me.cmbBTDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBTDevice.Name = "cmbBTDevice"
        Me.cmbBTDevice.Size = New System.Drawing.Size(217, 23)
        Me.cmbBTDevice.TabIndex = 38
        '
        'btnSearchBTDevice
        '
        Me.btnSearchBTDevice.Location = New System.Drawing.Point(312, 22)
        Me.btnSearchBTDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSearchBTDevice.Name = "btnSearchBTDevice"
        Me.btnSearchBTDevice.Size = New System.Drawing.Size(59, 29)
        Me.btnSearchBTDevice.TabIndex = 9
        Me.btnSearchBTDevice.Text = "検索"
        Me.btnSearchBTDevice.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(13, 66)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(66, 15)
        Me.Label29.TabIndex = 39
        Me.Label29.Text = "PINコード:"
        '
        'PINCode
        '
        Me.PINCode.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.PINCode.Location = New System.Drawing.Point(87, 63)
        Me.PINCode.Margin = New System.Windows.Forms.Padding(4)
        Me.PINCode.MaxLength = 16
        Me.PINCode.Name = "PINCode"
        Me.PINCode.Size = New System.Drawing.Size(137, 22)
        Me.PINCode.TabIndex = 21
        '
        'btnPairingBTDevice
        '
        Me.btnPairingBTDevice.Location = New System.Drawing.Point(232, 59)
        Me.btnPairingBTDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPairingBTDevice.Name = "btnPairingBTDevice"
        Me.btnPairingBTDevice.Size = New System.Drawing.Size(139, 29)
        Me.btnPairingBTDevice.TabIndex = 40
        Me.btnPairingBTDevice.Text = "ペアリング"
        Me.btnPairingBTDevice.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1347, 753)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.MessageList)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.MethodName)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.MethodResult)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ClosePortButton As System.Windows.Forms.Button
    Friend WithEvents OpenPortButton As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents MessageList As System.Windows.Forms.ListBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TailFile As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents SendRawDataButton As System.Windows.Forms.Button
    Friend WithEvents SendStringDataButton As System.Windows.Forms.Button
    Friend WithEvents OutputTailButton As System.Windows.Forms.Button
    Friend WithEvents OutputHeaderButton As System.Windows.Forms.Button
    Friend WithEvents OutputButton As System.Windows.Forms.Button
    Friend WithEvents HeaderFile As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MethodName As System.Windows.Forms.Label
    Friend WithEvents GetPrinter As System.Windows.Forms.Button
    Friend WithEvents GetPrnDataArrayButton As System.Windows.Forms.Button
    Friend WithEvents SetPrnDataArrayButton As System.Windows.Forms.Button
    Friend WithEvents SetPrnDataButton As System.Windows.Forms.Button
    Friend WithEvents GetInputFieldsButton As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents HeaderTailSetting As System.Windows.Forms.CheckBox
    Friend WithEvents EjectCut As System.Windows.Forms.CheckBox
    Friend WithEvents SortMark As System.Windows.Forms.CheckBox
    Friend WithEvents MultiCut As System.Windows.Forms.ComboBox
    Friend WithEvents MultiCutQty As System.Windows.Forms.TextBox
    Friend WithEvents Speed As System.Windows.Forms.TextBox
    Friend WithEvents Offset As System.Windows.Forms.TextBox
    Friend WithEvents Darkness As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents SendCancelButton As System.Windows.Forms.Button
    Friend WithEvents CutButton As System.Windows.Forms.Button
    Friend WithEvents GetStatusButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Protocol As System.Windows.Forms.ComboBox
    Friend WithEvents JobName As System.Windows.Forms.TextBox
    Friend WithEvents StatusID As System.Windows.Forms.TextBox
    Friend WithEvents Timeout As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LayoutFileButton As System.Windows.Forms.Button
    Friend WithEvents PrnDataType As System.Windows.Forms.ComboBox
    Friend WithEvents PrnData As System.Windows.Forms.TextBox
    Friend WithEvents LayoutFile As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents MethodResult As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Formoverlay As System.Windows.Forms.ComboBox
    Friend WithEvents TaxRate As System.Windows.Forms.TextBox
    Friend WithEvents TotalQtyCaption As System.Windows.Forms.TextBox
    Friend WithEvents LayoutNameCaption As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Setting As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSendData As System.Windows.Forms.TextBox
    Friend WithEvents txtEndChar As System.Windows.Forms.TextBox
    Friend WithEvents txtLength As System.Windows.Forms.TextBox
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents DataInfo As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPairingBTDevice As System.Windows.Forms.Button
    Friend WithEvents PINCode As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnSearchBTDevice As System.Windows.Forms.Button
    Friend WithEvents cmbBTDevice As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label

End Class
