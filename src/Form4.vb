Public Class Form4
    ' Read by Form1's update check, which installs the update when it finds it set.
    Public OKbtnClicked As Boolean

    ' Both buttons hide the form, which ends Form1's ShowDialog and leaves the flag for it to read.
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        OKbtnClicked = True
        Me.Hide()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

End Class
