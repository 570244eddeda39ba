''' <summary>
''' Tests Form1's main window without a device: start-up values from saved settings, the About box,
''' Clear, the Contents help link, and closing with a connected port. Each test starts Form1 through
''' FormTest, so every test shares the default form instances and My.Settings. The assembly
''' attribute runs the tests one after another, which keeps that shared state and PATH from being
''' changed by two tests at once.
''' </summary>
Public Class MainWindowTests
    Inherits FormTest

    <Fact>
    Public Sub StartShowsTheSavedSettingsAndAboutShowsTheVersion()
        ' Settings are set before StartForm1, because the asserts expect these values in the
        ' controls as soon as the form has shown.
        My.Settings.cportText = "/dev/ttyUSB3"
        My.Settings.baud_ = "19200"
        My.Settings.menu_send_clear = False
        StartForm1()
        Assert.Equal("/dev/ttyUSB3", form.ComPortComboBox.Text)
        Assert.Equal("19200", form.comboBoxBaud.Text)
        Assert.False(form.menuClearSend.Checked)

        ' The About box is the default Form3 instance, so its label and text are read through
        ' My.Forms.
        form.AboutToolStripMenuItem.PerformClick()
        Assert.True(My.Forms.Form3.Visible)
        Assert.Equal("version 8", My.Forms.Form3.lblVers.Text)
        Assert.Equal(ChrW(169) & " Sample Optics, LLC 2019", My.Forms.Form3.TextBox1.Text)

        ' Closed by its button and opened again, the About box still shows the version stamp.
        My.Forms.Form3.btnOK.PerformClick()
        ' btnOK's Close reaches Form3's FormClosing as a user close, so the box is only hidden and
        ' the same instance is shown again below.
        Assert.False(My.Forms.Form3.Visible)
        form.AboutToolStripMenuItem.PerformClick()
        Assert.Equal("version 8", My.Forms.Form3.lblVers.Text)
        My.Forms.Form3.Close()
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheReceiveAndDiscoveryBoxes()
        StartForm1()
        ' Both boxes are filled by hand, so Clear is checked with no port or device.
        form.rBoxRcv.Text = "Echo hello"
        form.tboxAuto.Text = "Done"
        form.btnClear.PerformClick()
        Assert.Equal("", form.rBoxRcv.Text)
        Assert.Equal("", form.tboxAuto.Text)
    End Sub

    <Fact>
    Public Sub ContentsHandsTheGuideAddressToTheSystem()
        ' Mono 6.8 here starts no URL handler such as xdg-open: its shell-execute runs the program
        ' that the address names on PATH, so a program of the test's own records that it was started.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        ' With folder first on PATH, the address that Contents opens resolves to this script,
        ' which touches the opened file when it runs.
        Dim opener = folder & "/http:/support.example/arduino_tester_guide/Introduction.html"
        Dim opened = IO.Path.Combine(folder, "opened")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(opener))
        IO.File.WriteAllText(opener, "#!/bin/sh" & vbLf & "touch " & opened & vbLf)
        ' WaitForExit makes the script executable before the menu click tries to run it.
        Diagnostics.Process.Start("chmod", "+x " & opener).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & path)
        Try
            StartForm1()
            ' The script runs in another process, so the test pumps until its file appears, for up
            ' to PumpUntil's default of 5000 ms.
            Assert.Empty(MessagesShownBy(Sub() form.ContentsToolStripMenuItem.PerformClick()))
            Assert.True(PumpUntil(Function() IO.File.Exists(opened)))
        Finally
            ' PATH is restored even when an assert fails, so later tests see the usual search
            ' path.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingClosesThePortAndSavesPortAndBaudForTheNextStart()
        Connect("/dev/ttyUSB1", "57600")
        Assert.True(form.myport.IsOpen)

        ' Reload throws away the in-memory values and reads the saved ones back, so the asserts
        ' see what the next start would see.
        form.Close()
        Assert.False(form.myport.IsOpen)
        My.Settings.Reload()
        Assert.Equal("/dev/ttyUSB1", My.Settings.cportText)
        Assert.Equal("57600", My.Settings.baud_)
    End Sub

End Class
