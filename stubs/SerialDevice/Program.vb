' Stands in for a serial device, which these machines lack. socat attaches one process to a
' pseudo-terminal: standard input and output are the wire. Its command line names its kind, the
' probe command that Auto Find sends to find it. It reads lines ending in a line feed and answers
' with lines ending in CR LF.
Module Program

    ' Each kind's probe command and the reply that Auto Find knows it by.
    Private ReadOnly ProbeReplies As New Dictionary(Of String, String) From {
        {"send#", "Data 21.4 48 0"},
        {"Status#", "Roof closed, Safety on"},
        {"alpaca#", "alpaca roof ready"},
        {"req#", "21.4"},
        {"request#", "21.4"},
        {"temp#", "21.4"}}

    Sub Main(args As String())
        Dim kind As String = args(0)
        Dim line As String = Console.ReadLine()
        While line IsNot Nothing
            If line = "" Then
                ' The empty line that Reset sends after restarting a board.
                Reply("Started " & kind)
            ElseIf line = kind Then
                Reply(ProbeReplies(kind))
            ElseIf Not ProbeReplies.ContainsKey(line) Then
                ' Other kinds' probe commands are unknown here and get no answer.
                Reply("Echo " & line)
            End If
            line = Console.ReadLine()
        End While
    End Sub

    Private Sub Reply(text As String)
        Console.Write(text & vbCrLf)
    End Sub

End Module
