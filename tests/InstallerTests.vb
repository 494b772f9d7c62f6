''' <summary>
''' xUnit tests drive the installer pages through the My.Forms default instances and My.Settings.
''' They click buttons with PerformClick, then check which page is visible, Form1.StatusText and the
''' unpacked files. Helpers create temporary paths and zips, pump messages while waiting, close
''' modal boxes automatically and answer one local HTTP request with Server pointing there. Dispose
''' clears every default instance after each test.
''' </summary>
Public Class InstallerTests
    Implements IDisposable

    ' Each test starts with new pages.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Assigning Nothing to a My.Forms instance disposes the form, and the next access creates
        ' a new one.
        My.Forms.Form1 = Nothing
        My.Forms.alt_start = Nothing
        My.Forms.Lizens = Nothing
        My.Forms.Externdw = Nothing
    End Sub

    ' A folder that does not exist yet.
    Private Shared Function NeuerOrdner() As String
        ' Only a path is built and nothing is created, so tests can see whether an install creates
        ' the folder.
        Return Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    End Function

    ' A zip with the one file LIESMICH.txt.
    Private Shared Function MacheZip() As String
        Dim Datei As String = NeuerOrdner() & ".zip"
        ' The archive's central directory is written when the outer Using disposes it. The file is
        ' a valid zip only after that.
        Using zip As New Compression.ZipArchive(File.Create(Datei), Compression.ZipArchiveMode.Create)
            Using w As New StreamWriter(zip.CreateEntry("LIESMICH.txt").Open())
                w.Write("Platzhalter")
            End Using
        End Using
        Return Datei
    End Function

    ' Pumps the messages until Bedingung holds, at most 10 seconds.
    Private Shared Sub Warte(Bedingung As Func(Of Boolean))
        ' On timeout the loop simply ends, and the caller's assertions then fail.
        Dim Ende As Date = Now.AddSeconds(10)
        Do Until Bedingung() OrElse Now > Ende
            ' DoEvents lets WinForms timer ticks and queued UI work run on this thread while the
            ' test waits.
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ' Closes the MsgBox that Aktion shows.
    Private Shared Sub SchliesseMsgBox(Aktion As Action)
        ' The Tick event identifies this as a WinForms timer, so its ticks fire inside the message
        ' loop that a modal box runs.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   ' The first modal form found is closed and the timer stops, so
                                   ' at most one window is closed per call.
                                   If f.Modal Then
                                       t.Stop()
                                       f.Close()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Aktion()
        ' Disposed once Aktion returns, even if no box appeared.
        t.Dispose()
    End Sub

    ' Answers one request on 127.0.0.1:8123, Server pointing there: Inhalt for /Server_Manager.zip, else 404.
    Private Shared Function Bediene(Inhalt As Byte()) As Net.HttpListener
        Dim l As New Net.HttpListener()
        l.Prefixes.Add("http://127.0.0.1:8123/")
        l.Start()
        ' BeginGetContext is called only once, so only the first request is answered.
        l.BeginGetContext(Sub(r)
                              Dim c As Net.HttpListenerContext = l.EndGetContext(r)
                              If Inhalt IsNot Nothing AndAlso c.Request.RawUrl = "/Server_Manager.zip" Then
                                  c.Response.OutputStream.Write(Inhalt, 0, Inhalt.Length)
                              Else
                                  ' With Inhalt Nothing every request gets 404, which the
                                  ' failed-download test expects to find in StatusText.
                                  c.Response.StatusCode = 404
                              End If
                              c.Response.Close()
                          End Sub, Nothing)
        ' Host and port only, with no scheme. The request path must be /Server_Manager.zip to get
        ' the content.
        My.Settings.Server = "127.0.0.1:8123"
        Return l
    End Function

    <Fact>
    Sub WelcomePageShowsAndWritesAFreshFormat()
        My.Settings.Format = ""
        My.Settings.Savepath = NeuerOrdner()
        My.Forms.Form1.Show()
        Assert.True(My.Forms.Form1.Visible)
        ' ParseExact throws unless Format has exactly this pattern.
        Dim Zeit As Date = Date.ParseExact(My.Settings.Format, "yyyy-MM-dd-HH-mm-ss-fff", Nothing)
        Assert.InRange(Zeit, Now.AddMinutes(-1), Now)
    End Sub

    <Fact>
    Sub ExistingInstallationShowsAltStartAndNeuInstallierenLeadsBack()
        ' The folder exists here, and the test expects Form1 to hand over to alt_start.
        My.Settings.Savepath = Directory.CreateDirectory(NeuerOrdner()).FullName
        My.Forms.Form1.Show()
        ' Checked with message pumping rather than right after Show.
        Warte(Function() My.Forms.alt_start.Visible)
        Assert.False(My.Forms.Form1.Visible)
        My.Forms.alt_start.Button1.PerformClick()
        Assert.False(My.Forms.alt_start.Visible)
        Assert.True(My.Forms.Form1.Visible)
    End Sub

    <Fact>
    Sub WeiterLeadsToLizensWhenTheServerAnswersElseToExterndw()
        My.Settings.Server = "127.0.0.1"
        My.Settings.Savepath = NeuerOrdner()
        My.Forms.Form1.Show()
        My.Forms.Form1.Button1.PerformClick()
        Assert.False(My.Forms.Form1.Button1.Enabled)
        Assert.False(My.Forms.Form1.Visible)
        Assert.True(My.Forms.Lizens.Visible)
        ' A server that can't be reached at all, as with no network, makes the ping throw.
        My.Forms.Form1 = Nothing
        ' Names under .invalid never resolve.
        My.Settings.Server = "server.invalid"
        My.Forms.Form1.Show()
        My.Forms.Form1.Button1.PerformClick()
        Assert.True(My.Forms.Externdw.Visible)
    End Sub

    <Fact>
    Sub DownloadUnpacksServerManagerZipIntoSavepathAndSavesIt()
        Dim Ordner As String = NeuerOrdner()
        My.Settings.Savepath = Ordner
        My.Forms.Form1.Show()
        Using Server As Net.HttpListener = Bediene(File.ReadAllBytes(MacheZip()))
            My.Forms.Form1.Herunterladen()
            ' Waiting happens inside the Using, so the listener stays open until the install has
            ' finished.
            Warte(Function() My.Forms.Form1.StatusText = "Installation abgeschlossen")
        End Using
        Assert.True(File.Exists(Path.Combine(Ordner, "LIESMICH.txt")))
        ' Reload rereads the stored settings, so the assertion checks the saved value and not only
        ' the one in memory.
        My.Settings.Reload()
        Assert.Equal(Ordner, My.Settings.Savepath)
    End Sub

    <Fact>
    Sub FailedDownloadOrUnpackingInstallsNothingAndSaysWhy()
        My.Settings.Savepath = NeuerOrdner()
        My.Forms.Form1.Show()
        Using Server As Net.HttpListener = Bediene(Nothing)
            My.Forms.Form1.Herunterladen()
            Warte(Function() My.Forms.Form1.StatusText.StartsWith("Download fehlgeschlagen"))
        End Using
        Assert.Contains("404", My.Forms.Form1.StatusText)
        Dim Datei As String = NeuerOrdner()
        ' A plain text file that cannot be opened as a zip.
        File.WriteAllText(Datei, "kein Zip")
        My.Forms.Form1.Installieren(Datei)
        Assert.StartsWith("Installation fehlgeschlagen", My.Forms.Form1.StatusText)
        Assert.False(Directory.Exists(My.Settings.Savepath))
    End Sub

    <Fact>
    Sub MissingLicenceOrFileStartsNothing()
        Dim Ordner As String = NeuerOrdner()
        My.Settings.Savepath = Ordner
        My.Forms.Lizens.Show()
        ' CheckBox1 starts unchecked, so the licence box appears and is closed. Button1 must stay
        ' enabled.
        SchliesseMsgBox(Sub() My.Forms.Lizens.Button1.PerformClick())
        Assert.True(My.Forms.Lizens.Button1.Enabled)
        ' StatusText still Nothing means no download or install was started.
        Assert.Null(My.Forms.Form1.StatusText)
        My.Forms.Externdw.Show()
        ' A path that does not exist yields the file-not-found box.
        My.Forms.Externdw.TextBox1.Text = NeuerOrdner()
        SchliesseMsgBox(Sub() My.Forms.Externdw.Button1.PerformClick())
        Assert.True(My.Forms.Externdw.Visible)
        Assert.Equal("", My.Forms.Lizens.Datei)
    End Sub

    <Fact>
    Sub ExterndwHandsTheZipToLizensWhichInstallsItWithoutServer()
        Dim Zip As String = MacheZip()
        My.Forms.Externdw.Show()
        My.Forms.Externdw.TextBox1.Text = Zip
        My.Forms.Externdw.Button1.PerformClick()
        Assert.False(My.Forms.Externdw.Visible)
        Assert.True(My.Forms.Lizens.Visible)
        Assert.Equal(Zip, My.Forms.Lizens.Datei)
        My.Settings.Savepath = NeuerOrdner()
        ' Called directly rather than through Lizens, so no licence acceptance is needed.
        My.Forms.Form1.Installieren(My.Forms.Lizens.Datei)
        Assert.True(File.Exists(Path.Combine(My.Settings.Savepath, "LIESMICH.txt")))
    End Sub

    <Fact>
    Sub ZipLibraryLoadsFromTheResourceIonicZip()
        ' The dll is absent from the output folder, so a successful load cannot come from that
        ' file.
        Assert.False(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DotNetZip.dll")))
        Assert.NotNull(My.Application)
        Assert.Equal("DotNetZip", Reflection.Assembly.Load("DotNetZip").GetName().Name)
    End Sub
End Class
