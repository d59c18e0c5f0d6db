Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports Xunit
Imports Updater

''' <summary>Serves one zip of two small files at /TA10.zip on 127.0.0.1 (404 for anything else).</summary>
Friend Class ZipServer
    Implements IDisposable
    ''' <summary>
    ''' Web root of the server, made under the temp folder and deleted on Dispose.
    ''' </summary>
    Private ReadOnly folder As String = UI.NewFolder()
    Private ReadOnly server As Process
    Public ReadOnly Url As String

    Public Sub New()
        ' Each entry's content is "Inhalt " plus its name, e.g. "Inhalt Neu1.txt", which the tests
        ' compare after unpacking.
        Using zip = ZipFile.Open(Path.Combine(folder, "TA10.zip"), ZipArchiveMode.Create)
            For Each name In {"Neu1.txt", "Neu2.txt"}
                Using w As New StreamWriter(zip.CreateEntry(name).Open()) : w.Write("Inhalt " & name) : End Using
            Next
        End Using
        ' Port 0 lets the system pick a free port; the listener is stopped at once so that the
        ' server process can bind that number.
        Dim port = New Sockets.TcpListener(IPAddress.Loopback, 0)
        port.Start() : Dim number = CType(port.LocalEndpoint, IPEndPoint).Port : port.Stop()
        Url = "http://127.0.0.1:" & number & "/TA10.zip"
        server = Process.Start(New ProcessStartInfo("python3", "-m http.server --bind 127.0.0.1 " & number) With {.WorkingDirectory = folder, .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        ' Polls for up to 10 seconds until a TCP connect succeeds, so the first download does not
        ' race the server's start.
        UI.WaitFor(Function()
                       Try
                           Using c As New Sockets.TcpClient("127.0.0.1", number) : Return True : End Using
                       Catch
                           Return False
                       End Try
                   End Function, 10)
    End Sub

    ''' <summary>Points Updater.exe.config in the program folder at this server.</summary>
    Public Sub PointUpdaterAt(folder As String)
        Dim config = Path.Combine(folder, "Updater.exe.config")
        ' Swaps the configured download address for Url, only in the config copy in the given
        ' folder.
        File.WriteAllText(config, File.ReadAllText(config).Replace("https://www.obviro.example/Support/TA10.zip", Url))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Waits for the server to end before deleting the folder it serves from.
        server.Kill()
        server.WaitForExit()
        Directory.Delete(folder, True)
    End Sub
End Class

Public Class UpdaterTests

    ''' <summary>
    ''' File.Delete does not fail on a missing file, so cleanup also works when a test stopped
    ''' before creating some of the files.
    ''' </summary>
    Private Shared Sub Remove(folder As String, ParamArray names As String())
        For Each name In names
            File.Delete(Path.Combine(folder, name))
        Next
    End Sub

    <Fact>
    Public Sub Start_ShowsWindowReadyForUpdate()
        UI.Run(Sub(dialogs)
                   Dim frm As New frm_Main
                   frm.Show()
                   Assert.Equal("Obviro Updater", frm.Text)
                   Assert.False(frm.prg_Fortschritt.Visible)
                   Assert.False(frm.lbl_Progress.Visible)
                   Assert.True(frm.cmd_Update.Enabled)
                   Assert.Equal(Color.Red, frm.pic_Verbindung.BackColor)
               End Sub)
    End Sub

    <Fact>
    Public Sub UpdateButton_DownloadsAndUnpacksTheZip()
        Using server As New ZipServer
            Try
                UI.Run(Sub(dialogs)
                           ' Points the in-process updater's Update_URL setting at the local
                           ' server.
                           Updater.My.MySettings.Default("Update_URL") = server.Url
                           Dim frm As New frm_Main
                           frm.Show()
                           frm.cmd_Update.PerformClick()
                           ' The button is already disabled right after the click, so the download
                           ' goes on while WaitFor pumps messages until a dialog is recorded.
                           Assert.False(frm.cmd_Update.Enabled)
                           UI.WaitFor(Function() dialogs.Seen.Count > 0)
                           Assert.Equal({"Das Programm-Update wurde erfolgreich abgeschlossen."}, dialogs.Seen)
                           ' Unpacking goes into UI.ProgramFolder, the folder the updater under
                           ' test runs from.
                           Assert.Equal("Inhalt Neu1.txt", File.ReadAllText(Path.Combine(UI.ProgramFolder, "Neu1.txt")))
                           Assert.Equal("Inhalt Neu2.txt", File.ReadAllText(Path.Combine(UI.ProgramFolder, "Neu2.txt")))
                           ' The progress label keeps its last value, e.g. "2 KB von 2 KB".
                           Assert.Matches("^\d+ KB von \d+ KB$", frm.lbl_Progress.Text)
                           Assert.True(frm.cmd_Update.Enabled)

                           ' A download that fails is reported, and no archive at the path is unpacked.
                           File.Delete(Path.Combine(UI.ProgramFolder, "Neu1.txt"))
                           ' The server answers 404 for this name, so the download fails.
                           Updater.My.MySettings.Default("Update_URL") = server.Url.Replace("TA10.zip", "Fehlt.zip")
                           frm.cmd_Update.PerformClick()
                           UI.WaitFor(Function() dialogs.Seen.Count > 1)
                           Assert.StartsWith("Fehler!" & vbCrLf, dialogs.Seen(1))
                           ' Neu1.txt was deleted beforehand, so its absence shows that nothing
                           ' was unpacked after the failure.
                           Assert.False(File.Exists(Path.Combine(UI.ProgramFolder, "Neu1.txt")))
                           Assert.True(frm.cmd_Update.Enabled)
                       End Sub)
            Finally
                ' Also removes the archive that the download left in the program folder.
                Remove(UI.ProgramFolder, "Neu1.txt", "Neu2.txt", "TA10.zip")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Unpacking_WithoutDownloadedFile_SaysSo()
        Dim dialogs = UI.Run(Sub(d)
                                 Dim frm As New frm_Main
                                 frm.Show()
                                 ' Calls the private unpack step by reflection without any
                                 ' download, so no update file is there.
                                 GetType(frm_Main).GetMethod("fn_Entpacken", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)
                             End Sub)
        Assert.Equal({"Die Update-Datei konnte nicht gefunden werden." & vbCr & "Bitte wiederholen Sie diesen Vorgang."}, dialogs.Seen)
    End Sub

    <Fact>
    Public Sub AutoUpdate_UnpacksAndRestartsTattooAgent()
        UI.ResetTrial()
        Using server As New ZipServer
            ' A separate copy of the program folder keeps the updater's unpacking and restart away
            ' from the test folder.
            Dim folder = UI.NewProgramFolder()
            Try
                server.PointUpdaterAt(folder)

                ' "/TA10" takes the automatic path: download, unpack, show the success message and
                ' restart Tattoo Agent.
                Dim output = UI.RunHost(folder, "Updater.exe", "/TA10")

                Assert.Contains("DIALOG: Das Programm-Update wurde erfolgreich durchgeführt. Die aktualisierte Anwendung wird nun neu gestartet.", output)
                Assert.True(File.Exists(Path.Combine(folder, "Neu1.txt")))
                Assert.True(File.Exists(Path.Combine(folder, "Neu2.txt")))
                ' The real Tattoo Agent, started from the program folder, counts its start in the trial.
                Dim trial = Path.Combine(UI.UserDataFolder, "sevLock", "Tattoo Agent.dat")
                ' The restart happens in another process, so the test polls for up to 30 seconds
                ' until the trial file counts exactly one start.
                UI.WaitFor(Function() File.Exists(trial) AndAlso File.ReadAllText(trial).Contains("StartedCount=1"), 30)
                Assert.Contains("StartedCount=1", File.ReadAllText(trial))
            Finally
                ' Ends every process whose command line names a path in the folder, such as the
                ' restarted program, before the folder is deleted.
                UI.EndStartedFrom(folder)
                Directory.Delete(folder, True)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ZipButton_PacksTestTxtOrSaysItIsMissing()
        Dim oldDirectory = Environment.CurrentDirectory
        ' Test.txt and Backup.zip are expected in the current directory, so it is set to the
        ' program folder and restored in Finally.
        Environment.CurrentDirectory = UI.ProgramFolder
        Try
            Dim dialogs = UI.Run(Sub(d)
                                     Dim frm As New frm_Main
                                     frm.Show()
                                     Assert.False(frm.cmd_Zip.Visible)
                                     ' The button is hidden; UI.Click raises OnClick directly,
                                     ' which does not depend on visibility. This first click comes
                                     ' before Test.txt exists, so the not-found message is
                                     ' recorded.
                                     UI.Click(frm.cmd_Zip)
                                     File.WriteAllText(Path.Combine(UI.ProgramFolder, "Test.txt"), "Probe")
                                     UI.Click(frm.cmd_Zip)
                                 End Sub)
            Assert.Equal({"Die Datei wurde nicht komprimiert. Die Datei konnte nicht gefunden werden.",
                          "Die Datei wurde erfolgreich komprimiert"}, dialogs.Seen)
            Using archive = ZipFile.OpenRead(Path.Combine(UI.ProgramFolder, "Backup.zip"))
                ' The archive holds exactly one entry, Test.txt.
                Assert.Equal({"Test.txt"}, archive.Entries.Select(Function(entry) entry.FullName))
            End Using
        Finally
            Environment.CurrentDirectory = oldDirectory
            Remove(UI.ProgramFolder, "Test.txt", "Backup.zip")
        End Try
    End Sub

End Class
