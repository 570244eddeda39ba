' The serial jobs, on the stand-in devices that stubs/with-devices.sh starts in the README's order:
' send# at /dev/ttyUSB0, Status# at /dev/ttyUSB1, alpaca# at /dev/ttyUSB2, req# at /dev/ttyUSB3,
' request# at /dev/ttyUSB4 and temp# at /dev/ttyUSB5.
Public Class SerialTests
    Inherits FormTest

    <Fact>
    Public Sub OpeningThePortListClosesThePortAndListsThePorts()
        ' The default baud of 9600 is used; only the open port matters here.
        Connect("/dev/ttyUSB0")
        Assert.True(form.myport.IsOpen)
        ' A mouse click on the box raises Click; a combo box has no PerformClick.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.ComPortComboBox, {EventArgs.Empty})
        ' Clicking the port box closes the open port and puts the buttons back in the disconnected
        ' state before the list is refilled.
        Assert.False(form.myport.IsOpen)
        Assert.False(form.btnSend.Enabled)
        Assert.False(form.btnReset.Enabled)
        Assert.Equal("Connect", form.btnConnect.Text)
        For n = 0 To 5
            Assert.Contains("/dev/ttyUSB" & n, form.ComPortComboBox.Items.Cast(Of String)())
        Next
    End Sub

    <Fact>
    Public Sub ConnectOpensTheChosenPortAtTheChosenRateAndDisconnectClosesIt()
        ' 19200 differs from Connect's default of 9600, so the BaudRate check shows that the
        ' chosen value was used.
        Connect("/dev/ttyUSB0", "19200")
        Assert.True(form.myport.IsOpen)
        Assert.Equal("/dev/ttyUSB0", form.myport.PortName)
        Assert.Equal(19200, form.myport.BaudRate)
        Assert.True(form.btnSend.Enabled)
        Assert.True(form.btnReset.Enabled)
        Assert.Equal("Disconnect", form.btnConnect.Text)

        ' The same button toggles; its Disconnect text marks the open port, and a second click
        ' closes it.
        form.btnConnect.PerformClick()
        Assert.False(form.myport.IsOpen)
        Assert.False(form.btnSend.Enabled)
        Assert.False(form.btnReset.Enabled)
        Assert.Equal("Connect", form.btnConnect.Text)
    End Sub

    <Fact>
    Public Sub ConnectingToAPortThatCannotBeOpenedSaysSo()
        StartForm1()
        form.ComPortComboBox.Text = "/dev/ttyUSB9"
        ' Exactly one message box is expected; MessagesShownBy closes it and returns its text.
        Assert.Equal({"Cannot connect (port is busy or non-existant)"}, MessagesShownBy(Sub() form.btnConnect.PerformClick()))
        Assert.False(form.btnSend.Enabled)
    End Sub

    <Fact>
    Public Sub SendShowsTheReplyAndClearsTheSendFieldOnlyWhenTheOptionIsChecked()
        Connect("/dev/ttyUSB0")
        form.menuClearSend.Checked = True
        form.tboxSend.Text = "hello"
        form.btnSend.PerformClick()
        ' The ttyUSB0 device answers any line that is not a probe command with Echo; the reply
        ' arrives later, so the test pumps for it.
        Assert.True(PumpUntil(Function() form.rBoxRcv.Text.Contains("Echo hello")))
        Assert.Equal("", form.tboxSend.Text)

        form.menuClearSend.Checked = False
        form.tboxSend.Text = "again"
        form.btnSend.PerformClick()
        Assert.True(PumpUntil(Function() form.rBoxRcv.Text.Contains("Echo again")))
        Assert.Equal("again", form.tboxSend.Text)
    End Sub

    <Fact>
    Public Sub ResetShowsTheWaitTextThenTheStartUpLine()
        Connect("/dev/ttyUSB1")
        form.btnReset.PerformClick()
        Assert.StartsWith("Please wait 3 seconds for restart...", form.rBoxRcv.Text)
        ' 8000 ms rather than the default 5000 allows for the three-second restart wait before the
        ' device's start-up line.
        Assert.True(PumpUntil(Function() form.rBoxRcv.Text.Contains("Started Status#"), 8000))
    End Sub

    <Fact>
    Public Sub ChangingTheBaudRateAppliesItToTheOpenPort()
        Connect("/dev/ttyUSB0", "9600")
        form.comboBoxBaud.SelectedItem = "115200"
        Assert.True(form.myport.IsOpen)
        ' The port stays open and takes the new rate without a reconnect.
        Assert.Equal(115200, form.myport.BaudRate)
    End Sub

    <Fact>
    Public Sub AutoFindListsEachDeviceByKindAndPortAndKeepsTheConnection()
        ' Auto Find probes every port, so starting connected to ttyUSB1 checks that this
        ' connection is restored afterwards.
        Connect("/dev/ttyUSB1")
        form.btnAutoFind.PerformClick()
        ' Lines come in port order, one per probe reply turned into a device name, and end with
        ' Done.
        Assert.Equal({"SkyAlert found on /dev/ttyUSB0",
                      "SkyRoof found on /dev/ttyUSB1",
                      "SkyRoof Alpaca found on /dev/ttyUSB2",
                      "SkyAlert-E found on /dev/ttyUSB3",
                      "Ethernet Temp Probe found on /dev/ttyUSB4",
                      "Serial Temp Probe found on /dev/ttyUSB5",
                      "Done"}, form.tboxAuto.Lines)
        Assert.False(form.PictureBox1.Visible)

        Assert.True(form.myport.IsOpen)
        Assert.Equal("/dev/ttyUSB1", form.myport.PortName)
        ' Status# is ttyUSB1's own probe, so the Roof closed reply proves that the port reopened
        ' on the same device.
        form.tboxSend.Text = "Status#"
        form.btnSend.PerformClick()
        Assert.True(PumpUntil(Function() form.rBoxRcv.Text.Contains("Roof closed")))
    End Sub

End Class
