''' <summary>
''' Collects licence acceptance and an installation folder, then starts the install through Form1: a
''' download when Datei is empty, otherwise unpacking Datei. Timer1 copies Form1.StatusText into
''' Label3 on every tick until it reads "Installation abgeschlossen", and then the program ends.
''' </summary>
Public Class Lizens
    ' The zip chosen on Externdw; empty when the program is downloaded from the server.
    Public Datei As String = ""

    Private Sub Lizens_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Settings.Savepath <> "" Then
            TextBox2.Text = My.Settings.Savepath
        Else
            ' Used only when no folder was saved, so a folder chosen on an earlier run is offered
            ' again.
            TextBox2.Text = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "/TS3ServerCreator"
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If CheckBox1.Checked = False Then
            MsgBox("Du musst die Lizenzvereinbarung akzeptieren!", vbOKOnly + vbExclamation, "Lizenzvereinbarung")
        ElseIf TextBox2.Text = "" Then
            MsgBox("Bitte gib einen Installationsordner an!", vbOKOnly + vbExclamation, "Installationsordner")
        Else
            ' Disabled before starting, so a second click cannot start a second install while the
            ' timer polls.
            Button1.Enabled = False
            My.Settings.Savepath = TextBox2.Text
            Timer1.Start()
            If Datei = "" Then
                My.Forms.Form1.Herunterladen()
            Else
                My.Forms.Form1.Installieren(Datei)
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Label3.Text = My.Forms.Form1.StatusText
        ' Any other text, including failure messages, leaves the timer running and the page open.
        If My.Forms.Form1.StatusText = "Installation abgeschlossen" Then
            Timer1.Stop()
            ' The End statement after the message box ends the whole application.
            MsgBox("Das Programm wurde erfolgreich installiert!", vbOKOnly + vbInformation, "Setup abgeschlossen")
            End
        End If
    End Sub

    Private Sub Lizens_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        My.Forms.Form1.Form1_FormClosing(sender, e)
    End Sub
End Class
