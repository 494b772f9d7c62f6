''' <summary>
''' Lets the user pick an already downloaded zip in a file dialog and, when that path names an
''' existing file, hands it to Lizens and switches to that page. Installation then runs from the
''' local file. Closing this page is passed on to Form1's closing handler.
''' </summary>
Public Class Externdw

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only the file's existence is checked, so a file that is not a zip is handed on
        ' unchanged.
        If My.Computer.FileSystem.FileExists(TextBox1.Text) = False Then
            MsgBox("Bitte wähle die heruntergeladene Server_Manager.zip aus!", vbOKOnly + vbExclamation, "Datei nicht gefunden")
        Else
            ' Lizens installs from this file instead of downloading.
            My.Forms.Lizens.Datei = TextBox1.Text
            Me.Hide()
            My.Forms.Lizens.Show()
        End If
    End Sub

    Private Sub Externdw_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        My.Forms.Form1.Form1_FormClosing(sender, e)
    End Sub
End Class
