Public Class alt_start

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Back to the welcome page, whose Weiter installs over the old installation.
        Me.Hide()
        My.Forms.Form1.Show()
    End Sub

    Private Sub alt_start_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        My.Forms.Form1.Form1_FormClosing(sender, e)
    End Sub
End Class
