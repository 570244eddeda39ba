Imports System.Reflection

' Drives the program's forms as a user would, on the test's own thread.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class FormTest
    Implements IDisposable

    Friend form As Form1

    ''' <summary>Starts Form1 as the program does: the default instance that My.Application shows.</summary>
    Friend Sub StartForm1()
        form = My.Forms.Form1
        form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Starts Form1 and connects it to the port at the baud rate, as a user does.</summary>
    Friend Sub Connect(port As String, Optional baud As String = "9600")
        StartForm1()
        form.ComPortComboBox.Text = port
        form.comboBoxBaud.Text = baud
        form.btnConnect.PerformClick()
        ' Connect starts a receive tick of its own; later checks begin after it.
        PumpUntil(Function() Not form.TimerRcv.Enabled)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing AndAlso Not form.IsDisposed Then form.Close()
    End Sub

    ''' <summary>Runs the message loop until the condition holds or the time is up.</summary>
    Friend Shared Function PumpUntil(condition As Func(Of Boolean), Optional milliseconds As Integer = 5000) As Boolean
        Dim clock = Diagnostics.Stopwatch.StartNew()
        While Not condition() AndAlso clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return condition()
    End Function

    ''' <summary>Runs the action and returns the text of each message box it shows, closing each.</summary>
    Friend Shared Function MessagesShownBy(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                        box.Close()
                    Next
                End Sub
            closer.Start()
            action()
        End Using
        Return texts
    End Function

End Class
