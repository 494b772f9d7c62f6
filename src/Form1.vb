' Runs a setup window that checks for an earlier installation folder on start. On button click it
' refuses to continue while related programs run, then picks the next form by whether the
' configured server answers a ping. Herunterladen downloads a zip into a temp file named by the
' timestamp stored in Format at load. The completion handler passes that path, carried as the
' download's user state, to Installieren, which extracts it into Savepath. StatusText is
' overwritten at each stage with the current progress or error message.
Imports System.Net
Imports System.Net.Mail
Imports Ionic.Zip
Imports System.Security.Permissions

Public Class Form1
    Public StatusText As String

    ''' <summary>
    ''' Gives True only for a ping reply within 1000 ms; any exception, such as a host name that
    ''' cannot be resolved, yields False.
    ''' </summary>
    Private Function Serverping()
        Try
            If My.Computer.Network.Ping(My.Settings.Server, 1000) = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Button1.Enabled = False
        Dim c As Integer = 0
        For Each Process As Process In Process.GetProcesses()
            If Process.ProcessName = "Server_Manager_Installer" Then
                c += 1

            End If
            ' The check runs inside the loop, so the program ends as soon as a second installer
            ' process is counted; a single one passes.
            If c > 1 Then
                MsgBox("Der Installer wird bereits ausgeführt!", vbOKOnly + vbCritical, "Fehler beim Starten")
                End
            End If
            If Process.ProcessName = "Server_Manager_Updater" Then
                MsgBox("Du kannst das Programm nicht starten wenn der Updater Ausgeführt wird!", vbOKOnly + vbCritical, "Fehler beim Starten")
                End
            End If
            If Process.ProcessName = "Server_Manager" Then
                MsgBox("Die Anwendung Server_manager wird bereits ausgeführt", vbOKOnly + vbCritical, "Fehler beim Starten")
                End
            End If
        Next


        If Serverping() = False Then
            Me.Hide()
            My.Forms.Externdw.Show()
        Else
            Me.Hide()
            My.Forms.Lizens.Show()
        End If

    End Sub

    Private WithEvents wx As New WebClient

    Public Sub Herunterladen()
        Dim Datei As String = IO.Path.Combine(IO.Path.GetTempPath(), My.Settings.Format)
        StatusText = "Download wird gestartet..."
        ' The path is passed both as target and as user state, so the completion handler knows
        ' which file to unpack.
        wx.DownloadFileAsync(New Uri("http://" & My.Settings.Server & "/Server_Manager.zip"), Datei, Datei)
    End Sub

    Private Sub wx_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles wx.DownloadProgressChanged
        StatusText = "Download: " & e.ProgressPercentage & "%"
    End Sub

    Private Sub wx_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles wx.DownloadFileCompleted
        If e.Error IsNot Nothing Then
            StatusText = "Download fehlgeschlagen: " & e.Error.Message
        Else
            Installieren(e.UserState)
        End If
    End Sub

    ' Unpacks the zip into Savepath and saves the settings, so that the next start finds the installation.
    Public Sub Installieren(Datei As String)
        StatusText = "Dateien werden entpackt..."
        Try
            Using zip As ZipFile = ZipFile.Read(Datei)
                ' Existing files in Savepath are replaced without prompting; if extraction fails,
                ' the settings are not saved.
                zip.ExtractAll(My.Settings.Savepath, ExtractExistingFileAction.OverwriteSilently)
            End Using
        Catch ex As Exception
            StatusText = "Installation fehlgeschlagen: " & ex.Message
            Exit Sub
        End Try
        My.Settings.Save()
        StatusText = "Installation abgeschlossen"
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centers the form in the working area: a width of 1920 and a form width of 400 give Left
        ' 760.
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        ' The millisecond timestamp gives each run a distinct temp file name for the download.
        My.Settings.Format = Now.ToString("yyyy-MM-dd-HH-mm-ss-fff")
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
    End Sub

    Public Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Dim result As DialogResult = MsgBox("Willst du das Setup wirklich abbrechen?", vbQuestion + vbYesNo, "Setup abbrechen")
        ' Yes ends the whole process at once; No cancels the close, so the form stays open.
        If result = DialogResult.Yes Then
            End
        End If
        If result = DialogResult.No Then
            e.Cancel = True
        End If

    End Sub

    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Or evaluates both directory checks, and if either folder exists the app switches to
        ' alt_start instead of this form.
        If My.Computer.FileSystem.DirectoryExists(My.Settings.Savepath) = True Or My.Computer.FileSystem.DirectoryExists(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "/TS3ServerCreator") Then
            Me.Hide()
            My.Forms.alt_start.Show()
        End If
    End Sub
End Class
