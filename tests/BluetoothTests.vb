Public Class BluetoothTests
    <Fact>
    Public Sub Search_ListsTheDevicesInRange()
        Dim radio = Path.Combine(Path.GetDirectoryName(GetType(Bench).Assembly.Location), "bluetooth-devices.txt")
        Dim devices = File.ReadAllText(radio)
        Using bench As New Bench()
            Assert.Equal({"=====デバイス検索開始=====", " 000b5d3db4c2, 040680, Label Printer BT", " 001122aabbcc, 040680, Label Printer BT 2",
                          "=====デバイス検索終了====="}, bench.Click("btnSearchBTDevice"))
            Assert.Equal({"000b5d3db4c2", "001122aabbcc"}, CType(bench.Find("cmbBTDevice"), ComboBox).Items.Cast(Of String))
            Try
                ' With no lines the device array has zero rows, so only the start and end lines
                ' are listed.
                File.WriteAllText(radio, "")
                Assert.Equal({"=====デバイス検索開始=====", "=====デバイス検索終了====="}, bench.Click("btnSearchBTDevice"))
            Finally
                File.WriteAllText(radio, devices)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Pairing_ChecksTheAddressAndPin()
        Using bench As New Bench()
            Assert.Equal({"AuthenticateBluetoothDeviceでエラー発生"}, bench.Click("btnPairingBTDevice"))
            bench.Click("btnSearchBTDevice")
            bench.Pick("cmbBTDevice", 0)
            bench.Type("PINCode", "1234")
            ' The PIN must equal the fourth value on the device's line, here 0000; 1234 gives
            ' ErrPin.
            Assert.Equal({"AuthenticateBluetoothDeviceでエラー発生"}, bench.Click("btnPairingBTDevice"))
            Assert.NotEqual("0", bench.Result)
            bench.Type("PINCode", "0000")
            Assert.Equal({"AuthenticateBluetoothDevice成功"}, bench.Click("btnPairingBTDevice"))
            Assert.Equal("0", bench.Result)
        End Using
    End Sub
End Class
