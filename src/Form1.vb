' A serial-port console form. The user picks a COM port and baud rate, connects, sends lines of
' text and reads the replies. It can also pulse DTR to restart the attached device and probe every
' port for known devices. One SerialPort, myport, is shared by all handlers, and the device probe
' repoints it at each port in turn. Sending arms TimerRcv, whose tick reads whole lines into the
' receive box; reset arms TimerReset, which writes an empty line and then arms TimerRcv with a
' longer delay.
Imports System.Threading.Thread
Imports System.IO.Ports.SerialPort
Imports System.ComponentModel
Imports System.Deployment.Application

Public Class Form1
    ''' <summary>
    ''' The single port used by connect, send, receive, reset and the auto-find passes; any of them
    ''' may close it, reopen it or change its name.
    ''' </summary>
    Public myport As New IO.Ports.SerialPort
    ''' <summary>
    ''' Holds 1 while the Connect button reads "Disconnect" and 0 otherwise; buttonConnect flips it,
    ''' and the auto-find scan reads it to decide whether to reconnect afterwards.
    ''' </summary>
    Public btnToggle As Integer
    Public baud As Integer
    ''' <summary>
    ''' Holds the first reply line read from a port during the auto-find scan.
    ''' </summary>
    Public ack As String
    Public portNumber As String
    Public OKbtnClicked As Boolean

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Restores the saved port name only when one was stored; otherwise the combo box keeps its
        ' initial text.
        If My.Settings.cportText <> "" Then
            ComPortComboBox.Text = My.Settings.cportText
        End If
        ' This setting decides whether the send box is cleared after each successful receive pass.
        If My.Settings.menu_send_clear = True Then
            menuClearSend.Checked = True
        Else
            menuClearSend.Checked = False
        End If
        ' version stamp
        Form3.lblVers.Text = "version 8"

    End Sub

   
    ''' <summary>
    ''' Opening the port list counts as starting over. Sending and reset are disabled, the toggle
    ''' drops to 0 and the port is closed, all before the list is refilled. Any exception is
    ''' swallowed, leaving the list as far as it was filled.
    ''' </summary>
    Private Sub ComPortComboBox_Click(sender As Object, e As EventArgs) Handles ComPortComboBox.Click
        Try
            btnSend.Enabled = False
            btnReset.Enabled = False
            btnToggle = 0
            btnConnect.Text = "Connect"
            If myport.IsOpen = True Then
                myport.Close()
            End If

            ComPortComboBox.Items.Clear()

            Dim portName As String

            For Each portName In IO.Ports.SerialPort.GetPortNames()
                ComPortComboBox.Items.Add(portName)
            Next

        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click

        buttonConnect()
    End Sub

    ''' <summary>
    ''' Works as a two-state toggle. For example, with btnToggle at 0 a click raises it to 1 and
    ''' connects; the next click raises it to 2, which fails the test, so the else branch sets it
    ''' back to 0 and closes the port.
    ''' </summary>
    Sub buttonConnect()

        Try
            btnToggle = btnToggle + 1
            If btnToggle = 1 Then
                btnConnect.Text = "Disconnect"

                ' Connect catches its own errors and puts btnToggle back to 0 on failure, so the
                ' next click tries to connect again instead of disconnecting.
                Call Connect()
            Else
                btnToggle = 0
                btnConnect.Text = "Connect"
                If myport.IsOpen = True Then
                    myport.Close()
                End If

                btnSend.Enabled = False
                btnReset.Enabled = False

            End If
        Catch ex As Exception
            MessageBox.Show("Com port not connected." & vbCrLf & "Select desired Com port and click 'Connect' button")

        End Try

    End Sub

    Sub Connect()
        Try

            ' Closes any open port and waits 400 ms before the name and line settings are changed
            ' and the port is reopened.
            If myport.IsOpen Then myport.Close()
            Call Sleep(400)
            myport.PortName = ComPortComboBox.Text
            ' Int truncates the numeric text of the combo box; text that is not a number throws,
            ' and the catch below reports it as a connection failure.
            myport.BaudRate = Int(comboBoxBaud.Text)
            myport.Parity = IO.Ports.Parity.None
            myport.DataBits = 8
            myport.StopBits = IO.Ports.StopBits.One
            ' The 700 ms timeouts bound how long a WriteLine or ReadLine can block the UI thread.
            myport.WriteTimeout = 700
            myport.ReadTimeout = 700

            If myport.IsOpen = False Then
                myport.Open()
            End If
            btnSend.Enabled = True
            btnReset.Enabled = True
            tboxSend.Focus()
            ' Arming the receive timer on connect shows anything already waiting on the port about
            ' half a second later.
            TimerRcv.Interval = 500
            TimerRcv.Enabled = True


        Catch ex As Exception
            MessageBox.Show("Cannot connect (port is busy or non-existant)", "Arduino Serial Tester", MessageBoxButtons.OK, MessageBoxIcon.Information)
            btnToggle = 0
            btnConnect.Text = "Connect"

        Finally


        End Try
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Call send()
    End Sub
    ''' <summary>
    ''' Reopens the port with whatever name and settings myport already holds. WriteLine adds the
    ''' port's NewLine string after the text, and the receive timer then reads the reply 500 ms
    ''' later on the UI thread.
    ''' </summary>
    Sub send()
        Try
            If myport.IsOpen = False Then
                myport.Open()
            End If

            myport.WriteLine(tboxSend.Text)

            TimerRcv.Interval = 500
            TimerRcv.Enabled = True

            tboxSend.Focus()

        Catch ex As Exception
            MessageBox.Show("Com port not connected." & vbCrLf & "Select desired Com port and click 'Connect' button")
        End Try
    End Sub

    Private Sub TimerRcv_Tick(sender As Object, e As EventArgs) Handles TimerRcv.Tick

        ' The timer is switched off first so each arming gives a single tick; send and the reset
        ' timer arm it again.
        TimerRcv.Enabled = False

        Try

            If myport.IsOpen = False Then
                myport.Open()
            End If

            TimerRcv.Enabled = False

            ' Reads whole lines while bytes are waiting. A partial line with no terminator makes
            ' ReadLine wait up to ReadTimeout and then throw, which leads to the retry dialog
            ' below.
            While myport.BytesToRead > 0

                ' An empty box is assigned directly; otherwise the line is appended so earlier
                ' output stays.
                If rBoxRcv.Text = "" Then
                    rBoxRcv.Text = myport.ReadLine() + vbCrLf
                Else
                    rBoxRcv.AppendText(myport.ReadLine() + vbCrLf)
                End If

            End While

            ' The send box is cleared only after a read pass that raised no exception.
            If menuClearSend.Checked Then
                tboxSend.Clear()
            End If

        Catch ex As Exception

            ' Retry resends the current text of the send box, which arms the timer again; Cancel
            ' leaves the timer off.
            Dim dlgRes As DialogResult
            dlgRes = MessageBox.Show("Port timed out on receiving data." & vbCrLf & "Try Again?", "Arduino Serial Tester", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation)
            If dlgRes = Windows.Forms.DialogResult.Retry Then
                Call send()
            Else
                TimerRcv.Enabled = False
            End If

        End Try
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click


        Try
            rBoxRcv.Text = "Please wait 3 seconds for restart..." & vbCrLf & vbCrLf
            ' Raising and then dropping DTR gives a short pulse on that line, which devices wired
            ' to reset on DTR use to restart. The two timers then add 1.5 s plus 2 s before the
            ' receive pass reads any output.
            myport.DtrEnable = True
            myport.DtrEnable = False
            TimerReset.Interval = 1500
            TimerReset.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Fires once, 1.5 s after the DTR pulse. It writes just a line terminator, then waits a
    ''' further 2 s before reading so the restarted device has time to answer.
    ''' </summary>
    Private Sub TimerReset_Tick(sender As Object, e As EventArgs) Handles TimerReset.Tick
        Try
            TimerReset.Enabled = False
            myport.WriteLine("")
            TimerRcv.Interval = 2000
            TimerRcv.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

  
    ''' <summary>
    ''' The port is released before My.Settings is saved on every close.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If myport.IsOpen Then
            myport.Close()
        End If

        My.Settings.Save()

    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        rBoxRcv.Clear()
        tboxAuto.Clear()
    End Sub

    ''' <summary>
    ''' Opens the help page through the shell's default handler. A Win32Exception with this one
    ''' error code shows its message; other Win32Exceptions are dropped silently, and any other
    ''' exception is shown.
    ''' </summary>
    Private Sub ContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContentsToolStripMenuItem.Click

        Try
            System.Diagnostics.Process.Start("http://support.example/arduino_tester_guide/Introduction.html")
        Catch win As Win32Exception
            If win.ErrorCode = -2147467259 Then
                MessageBox.Show(win.Message)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        If myport.IsOpen Then
            myport.Close()
        End If
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Runs six passes over all port names. Each pass sends a different query ending in '#' and
    ''' checks the first reply line for a marker substring; a match appends the device and port to
    ''' tboxAuto. Every open, write and read sits in its own Try, so a busy port, a missing port or
    ''' a timeout just skips that port. The scan runs on the UI thread, so PictureBox1.Refresh
    ''' repaints the busy picture between ports.
    ''' </summary>
    Private Sub btnAutoFind_Click(sender As Object, e As EventArgs) Handles btnAutoFind.Click

        tboxAuto.Clear()

        lblLooking.Visible = True
        PictureBox1.Visible = True

        For Each portName As String In IO.Ports.SerialPort.GetPortNames()
            Try
                PictureBox1.Refresh()
                If myport.IsOpen Then myport.Close()
                myport.PortName = portName
                myport.WriteTimeout = 700
                myport.ReadTimeout = 700
                myport.Open()
                myport.WriteLine("send#")
                ack = myport.ReadLine()    'found something

                ' This pass clears the box on every match, so if several ports match, only the
                ' last one stays listed.
                If ack.Contains("Data") Then                'id as SkyAlert
                    tboxAuto.Clear()
                    tboxAuto.AppendText("SkyAlert found on " + portName + vbCrLf)
                    myport.Close()
                End If

            Catch ex As Exception
            End Try
        Next

        ' A 200 ms pause follows only the first two passes.
        If myport.IsOpen Then myport.Close()
        Call Sleep(200)

        For Each portName As String In IO.Ports.SerialPort.GetPortNames()
            Try
                PictureBox1.Refresh()
                If myport.IsOpen Then myport.Close()
                myport.PortName = portName
                myport.WriteTimeout = 700
                myport.ReadTimeout = 700
                myport.Open()
                myport.WriteLine("Status#")
                ack = myport.ReadLine()    'found something

                ' Any reply containing a "0" or "1" anywhere counts as a match here.
                If ack.Contains("0") Or ack.Contains("1") Or ack.Contains("Safety") Or ack.Contains("Roof") Then
                    tboxAuto.AppendText("SkyRoof found on " + portName + vbCrLf)
                    myport.Close()

                End If

            Catch ex As Exception
            End Try
        Next

        If myport.IsOpen Then myport.Close()
        Call Sleep(200)

        For Each portName As String In IO.Ports.SerialPort.GetPortNames()
            Try
                PictureBox1.Refresh()
                If myport.IsOpen Then myport.Close()
                myport.PortName = portName
                myport.WriteTimeout = 700
                myport.ReadTimeout = 700
                myport.Open()
                myport.WriteLine("alpaca#")
                ack = myport.ReadLine()    'found something

                If ack.Contains("alpaca") Then               'id as alpaca
                    tboxAuto.AppendText("SkyRoof Alpaca found on " + portName + vbCrLf)
                    myport.Close()
                End If

            Catch ex As Exception
            End Try
        Next

        For Each portName As String In IO.Ports.SerialPort.GetPortNames()
            Try
                PictureBox1.Refresh()

                If myport.IsOpen Then myport.Close()
                myport.PortName = portName
                myport.WriteTimeout = 700
                myport.ReadTimeout = 700
                myport.Open()
                myport.WriteLine("req#")
                ack = myport.ReadLine()    'found something

                ' Passes four to six all match on a "." in the reply. They differ only in the
                ' query sent, and in the fifth pass waiting 800 ms instead of 700.
                If ack.Contains(".") Then                'id as SkyAlert-E
                    tboxAuto.AppendText("SkyAlert-E found on " + portName + vbCrLf)
                    myport.Close()
                End If

            Catch ex As Exception

            End Try
        Next

        For Each portName As String In IO.Ports.SerialPort.GetPortNames()
            Try
                PictureBox1.Refresh()
                If myport.IsOpen Then myport.Close()
                myport.PortName = portName
                myport.WriteTimeout = 800
                myport.ReadTimeout = 800
                myport.Open()
                myport.WriteLine("request#")
                ack = myport.ReadLine()    'found something

                If ack.Contains(".") Then                'id as Ethernet Temp Probe
                    tboxAuto.AppendText("Ethernet Temp Probe found on " + portName + vbCrLf)
                    myport.Close()
                End If

            Catch ex As Exception

            End Try
        Next

        For Each portName As String In IO.Ports.SerialPort.GetPortNames()
            Try
                PictureBox1.Refresh()
                If myport.IsOpen Then myport.Close()
                myport.PortName = portName
                myport.WriteTimeout = 700
                myport.ReadTimeout = 700
                myport.Open()
                myport.WriteLine("temp#")
                ack = myport.ReadLine()    'found something

                If ack.Contains(".") Then                'id as Probe
                    tboxAuto.AppendText("Serial Temp Probe found on " + portName + vbCrLf)
                    myport.Close()

                End If

            Catch ex As Exception
            End Try
        Next

        ' The probes leave the shared port on the last port tried; a connection the user made is
        ' opened again on its own port.
        If myport.IsOpen Then myport.Close()
        ' Connect reads the port name and baud rate from the combo boxes again, so the user's
        ' settings replace whatever the last probe left.
        If btnToggle = 1 Then Call Connect()

        tboxAuto.AppendText("Done")

        PictureBox1.Visible = False
        lblLooking.Visible = False

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        Form3.TextBox1.Text = Chr(169) + " Sample Optics, LLC 2019"
        Form3.Visible = True
    End Sub

    ''' <summary>
    ''' The new rate is applied to the port at once, even while it is open, without reconnecting.
    ''' </summary>
    Private Sub comboBoxBaud_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboBoxBaud.SelectedIndexChanged
        myport.BaudRate = Int(comboBoxBaud.Text)
    End Sub

    Private Sub ToolStripMenuItemUpdate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemUpdate.Click
        InstallUpdateSyncWithInfo()
    End Sub

    ''' <summary>
    ''' Checks for an update only when the app is deployed through ClickOnce; otherwise it does
    ''' nothing. A download or invalid-operation error during the check is shown, and the method
    ''' returns. An optional update is offered through Form4, while a required one is announced and
    ''' installed without asking. A successful update restarts the application; any failure shows
    ''' Form5.
    ''' </summary>
    Private Sub InstallUpdateSyncWithInfo()
        Try
            Dim info As System.Deployment.Application.UpdateCheckInfo = Nothing

            If (ApplicationDeployment.IsNetworkDeployed) Then
                Dim ad As ApplicationDeployment = ApplicationDeployment.CurrentDeployment

                Try
                    info = ad.CheckForDetailedUpdate()

                Catch dde As DeploymentDownloadException
                    MessageBox.Show("The new version of the application cannot be downloaded at this time. " + vbLf & vbLf & _
                        "Please check your network connection, or try again later. Error: " + dde.Message)
                    Return

                Catch ioe As InvalidOperationException
                    MessageBox.Show("This application cannot be updated. It is likely not a ClickOnce application. Error: " & _
                        ioe.Message)
                    Return
                End Try

                If info.UpdateAvailable Then

                    Dim doUpdate As Boolean = False

                    If Not info.IsUpdateRequired Then                'display option

                        Form4.ShowDialog()

                        If Form4.OKbtnClicked Then
                            ' Form4's flag is cleared after it is read, so the next update check
                            ' asks the question fresh.
                            Form4.OKbtnClicked = False
                            doUpdate = True
                        End If
                    Else
                        MessageBox.Show("This application has detected a mandatory update from your current " + _
                            "version to version " + info.MinimumRequiredVersion.ToString() + ". The application " + _
                            "will now install the update and restart.", "Update Available", MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
                        doUpdate = True
                    End If

                    'below will be executed in all cases:
                    If doUpdate Then
                        Try

                            ad.Update()

                            MessageBox.Show("The application has been upgraded, and will now restart.")
                            Application.Restart()

                        Catch ddEx As DeploymentDownloadException
                            Form5.Visible = True
                            Return
                        End Try
                    End If
                End If                     'if update available

                ' Shown only when no update exists; declining an optional update shows nothing.
                If Not info.UpdateAvailable Then
                    MessageBox.Show("Installed version is up to date.", "Arduino Serial Tester")
                End If
            End If             'if network deployed

        Catch ex As Exception
            Form5.Visible = True

        End Try


    End Sub

  
End Class
