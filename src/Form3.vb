Public Class Form3

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Form1_Load sets the version stamp once, on this default instance. A user's close only hides
    ''' the box, since a closed form is disposed and My.Forms would make one without the stamp.
    ''' </summary>
    Private Sub Form3_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

End Class
