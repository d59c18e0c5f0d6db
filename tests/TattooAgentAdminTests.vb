Imports System.IO
Imports Xunit
Imports Tattoo_Agent
Imports TA = Tattoo_Agent.My.MyProject

''' <summary>Mail, studio settings, licence, info, update, help and documents of the Tattoo Agent.</summary>
Public Class TattooAgentAdminTests

    ''' <summary>
    ''' xUnit makes a new instance for every test, so UI.ResetTrial runs before each one.
    ''' </summary>
    Sub New()
        UI.ResetTrial()
    End Sub

    ''' <summary>Runs the body with Main.sdc's SMTP host and port pointed at the given port on 127.0.0.1.</summary>
    Private Shared Sub WithSmtpPort(port As Integer, body As Action)
        Dim sdc = Path.Combine(UI.ProgramFolder, "Main.sdc")
        ' ReadAllLines gives the array that Finally writes back; ToArray copies it, so the edits
        ' below leave the saved original untouched.
        Dim original = File.ReadAllLines(sdc)
        Dim changed = original.ToArray()
        ' Indexes 31 and 32 are the 32nd and 33rd lines, the SMTP host and port; a Main.sdc
        ' shorter than 33 lines throws here, before anything is written.
        changed(31) = "127.0.0.1"
        changed(32) = CStr(port)
        File.WriteAllLines(sdc, changed)
        Try
            body()
        Finally
            File.WriteAllLines(sdc, original)
        End Try
    End Sub

    ''' <summary>Opens frm_Mail from the main window for artist Ben and runs the steps in it.</summary>
    Private Shared Function RunMail(steps As Action(Of frm_Mail, Host.Dialogs)) As Host.Dialogs
        Return UI.Run(Sub(d)
                          Dim frm = UI.ShowMain(d)
                          frm.cbo_Künstler.Text = "Ben Farbe"
                          frm.txt_Mail.Text = "kunde@example.de"
                          ' The terms box must be checked because cmd_Mail stays disabled without
                          ' it (see HealthBoxesAndTermsBox_ShowTheirState), and PerformClick
                          ' raises no Click on a disabled button.
                          frm.chk_AGB.Checked = True
                          ' The handler is set before the click so that it is in place when
                          ' frm_Mail opens; any other form shown meanwhile is left alone.
                          d.OnDialog = Sub(f)
                                           If TypeOf f Is frm_Mail Then UI.InDialog(d, f, Sub() steps(CType(f, frm_Mail), d))
                                       End Sub
                          frm.cmd_Mail.PerformClick()
                      End Sub)
    End Function

    <Fact>
    Public Sub Mail_SendsTextAndAttachmentToArtistAndCustomer()
        Dim attachment = Path.Combine(UI.NewFolder(), "Motiv.txt")
        File.WriteAllText(attachment, "Drache")
        ' The server lives until End Using, so Sender, Recipients and Data can still be read after
        ' WithSmtpPort has put Main.sdc back.
        Using server As New SmtpServer
            WithSmtpPort(server.Port,
                Sub()
                    Dim dialogs = RunMail(Sub(mail, d)
                                              ' The artist's address for "Ben Farbe" comes first,
                                              ' then the customer's, joined by a comma and a
                                              ' space.
                                              Assert.Equal("ben@tattoo-beispiel.example, kunde@example.de", mail.txt_Empfänger.Text)
                                              Assert.Equal("studio@tattoo-beispiel.example", mail.txt_Absender.Text)
                                              ' The hidden mailto button: the recipient list passes the check (Mono can't hand the link to the desktop: README).
                                              Try
                                                  UI.Click(mail.cmd_Oeffnen)
                                              Catch ex As Reflection.TargetInvocationException When TypeOf ex.InnerException Is ComponentModel.Win32Exception
                                              End Try
                                              mail.txt_Schreiben.Text = "Guten Tag, anbei das Motiv."
                                              ' The first click with a queued file is expected to
                                              ' fill txt_Pfad with it; only the second click sends
                                              ' the mail.
                                              d.Files.Enqueue(attachment)
                                              mail.cmd_Mail.PerformClick()
                                              Assert.Equal(attachment, mail.txt_Pfad.Text)
                                              mail.cmd_Mail.PerformClick()
                                              ' The settings button comes last; the check below
                                              ' accepts either a message naming
                                              ' Studio-Einstellungen or the frm_Config title among
                                              ' the dialogs seen.
                                              mail.cmd_Einstellungen.PerformClick()
                                          End Sub)
                    ' Exactly one "Ihre" message, the success text, and no address warning, so the
                    ' recipient check passed and the mail went out once.
                    Assert.Equal({"Ihre E-Mail wurde erfolgreich versendet."}, dialogs.Seen.Where(Function(s) s.StartsWith("Ihre")))
                    Assert.DoesNotContain(dialogs.Seen, Function(s) s.StartsWith("Bitte überprüfen"))
                    Assert.Contains(dialogs.Seen, Function(s) s.Contains("Studio-Einstellungen") OrElse s = TA.Forms.frm_Config.Text)
                End Sub)
            Assert.Contains("studio@tattoo-beispiel.example", server.Sender)
            ' The brackets stay because SmtpServer stores everything after the colon of each RCPT
            ' line, in the order sent.
            Assert.Equal({"<ben@tattoo-beispiel.example>", "<kunde@example.de>"}, server.Recipients)
            ' Data holds the whole message as sent, so header, body text and the attachment's file
            ' name are all searched in one string.
            Assert.Contains("Subject: Anfrage vom ", server.Data)
            Assert.Contains("Guten Tag, anbei das Motiv.", server.Data)
            Assert.Contains("Motiv.txt", server.Data)
        End Using
    End Sub

    <Fact>
    Public Sub Mail_MissingAttachmentOrServerIsReported()
        Dim attachment = Path.Combine(UI.NewFolder(), "Motiv.txt")
        File.WriteAllText(attachment, "Drache")
        ' Binding a listener to port 0 and stopping it at once yields a loopback port with nothing
        ' listening, so the send is expected to fail with a "Fehler: " message.
        Dim closed As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        closed.Start()
        Dim port = CType(closed.LocalEndpoint, Net.IPEndPoint).Port
        closed.Stop()
        WithSmtpPort(port,
            Sub()
                Dim dialogs = RunMail(Sub(mail, d)
                                          Dim recipients = mail.txt_Empfänger.Text
                                          ' An address ending in "kunde@" makes the recipient
                                          ' check fail; the list is put back right after, so only
                                          ' that check sees it.
                                          mail.txt_Empfänger.Text = recipients & ", kunde@"
                                          UI.Click(mail.cmd_Oeffnen)
                                          mail.txt_Empfänger.Text = recipients
                                          ' With ".weg" appended the path names no file: the click
                                          ' is expected to report it and empty txt_Pfad.
                                          mail.txt_Pfad.Text = attachment & ".weg"
                                          mail.cmd_Mail.PerformClick()
                                          Assert.Equal("", mail.txt_Pfad.Text)
                                          mail.txt_Pfad.Text = attachment
                                          mail.cmd_Mail.PerformClick()
                                      End Sub)
                ' Seen(0) is left unchecked; the next three texts must come in this order: bad
                ' address, missing attachment, send error.
                Assert.Equal("Bitte überprüfen Sie Ihre E-Mail Adresse." & vbCr & "Die eingegebene E-Mail Adresse ist noicht korrekt", dialogs.Seen(1))
                Assert.Equal("Der ausgewählte Anhang ist leider nicht vorhanden!", dialogs.Seen(2))
                Assert.StartsWith("Fehler: ", dialogs.Seen(3))
            End Sub)
    End Sub

    <Fact>
    Public Sub StudioSettings_LoadSaveAndFactoryQuestions()
        Dim folder = UI.NewFolder()
        Dim other = Path.Combine(folder, "Anderes.sdc")
        Dim saved = Path.Combine(folder, "Gespeichert.sdc")
        File.WriteAllLines(other, Enumerable.Range(1, 35).Select(Function(i) "Wert " & i))
        ' opened stays Nothing until the first opening, which is how the handler tells the first
        ' opening from the second.
        Dim opened As String = Nothing
        Dim reopened As String() = Nothing
        UI.Run(Sub(d)
                   Dim frm = UI.ShowMain(d)
                   d.OnDialog = Sub(f)
                                    If TypeOf f IsNot frm_Config Then Return
                                    If opened IsNot Nothing Then
                                        UI.InDialog(d, f, Sub() reopened = {CType(f, frm_Config).txt_Studio.Text, CType(f, frm_Config).txt_SMTP.Text})
                                        Return
                                    End If
                                    UI.InDialog(d, f, Sub()
                                                                 Dim cfg = CType(f, frm_Config)
                                                                 opened = cfg.txt_Studio.Text
                                                                 d.Files.Enqueue(other)
                                                                 cfg.cmd_Laden.PerformClick()
                                                                 Assert.Equal("Wert 1", cfg.txt_Studio.Text)
                                                                 Assert.Equal("Wert 35", cfg.txt_Paßwort.Text)
                                                                 Assert.Equal("Wert 19", frm.lbl_Frage_01.Text)
                                                                 cfg.txt_Studio.Text = "Studio Neu"
                                                                 ' The factory button is expected to reset the
                                                                 ' questions but keep the edited studio name, while
                                                                 ' the main window keeps "Wert 19" as long as the
                                                                 ' dialog is open.
                                                                 cfg.cmd_Werkseinstellung.PerformClick()
                                                                 Assert.Equal("Studio Neu", cfg.txt_Studio.Text)
                                                                 Assert.Equal("Sind Sie schwanger?", cfg.txt_Frage_13.Text)
                                                                 Assert.Equal("Wert 19", frm.lbl_Frage_01.Text)
                                                                 d.Files.Enqueue(saved)
                                                                 cfg.cmd_Speichern.PerformClick()
                                                             End Sub)
                                End Sub
                   UI.Click(frm.cmd_Config)
                   ' Once the dialog is closed, the main window's first question shows the factory
                   ' text rather than "Wert 19".
                   Assert.Equal("Haben Sie in den vergangen 2 Tagen Antibiotika genommen?", frm.lbl_Frage_01.Text)
                   ' Opened again, the dialog shows Main.sdc once more, its mail server too.
                   UI.Click(frm.cmd_Config)
               End Sub)
        Assert.Equal("Tattoo Studio Beispiel", opened)
        ' The second opening shows Main.sdc's studio and "localhost", so neither loading nor
        ' saving another file is expected to change Main.sdc.
        Assert.Equal({"Tattoo Studio Beispiel", "localhost"}, reopened)
        Dim lines = File.ReadAllLines(saved)
        Assert.Equal(35, lines.Length)
        Assert.Equal({"Studio Neu", "Wert 2"}, lines.Take(2))
        Assert.Equal("Sind Sie schwanger?", lines(30))
        Assert.Equal({"Wert 32", "Wert 33", "Wert 34", "Wert 35"}, lines.Skip(31))
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub StudioSettings_WithoutMainSdc_TheChosenFileGivesQuestionsAndMailServer()
        Dim sdc = Path.Combine(UI.ProgramFolder, "Main.sdc")
        Dim folder = UI.NewFolder()
        ' One file holds "Wert i" and the other "Neu i" on line i, so each value read names both
        ' the file and the line that fed it.
        Dim first = Path.Combine(folder, "Erste.sdc"), second = Path.Combine(folder, "Zweite.sdc")
        File.WriteAllLines(first, Enumerable.Range(1, 35).Select(Function(i) "Wert " & i))
        File.WriteAllLines(second, Enumerable.Range(1, 35).Select(Function(i) "Neu " & i))
        ' Main.sdc is moved aside and always moved back in Finally, since the other tests rely on
        ' it.
        File.Move(sdc, sdc & ".weg")
        Dim texts As New List(Of String)
        Try
            UI.Run(Sub(d)
                       ' The start and then the settings dialog each say Main.sdc is missing and let the user pick a file.
                       d.Files.Enqueue(first)
                       ' frm_Main is taken as the My.Forms default instance and shown directly;
                       ' the first queued file must be used up by the time Show returns.
                       Dim frm = TA.Forms.frm_Main
                       frm.Show()
                       texts.AddRange({frm.lbl_Frage_01.Text, TA.Forms.frm_Config.txt_SMTP.Text})
                       d.Files.Enqueue(second)
                       d.OnDialog = Sub(f)
                                        If TypeOf f Is frm_Config Then UI.InDialog(d, f, Sub() texts.AddRange({frm.lbl_Frage_01.Text, CType(f, frm_Config).txt_SMTP.Text}))
                                    End Sub
                       UI.Click(frm.cmd_Config)
                   End Sub)
        Finally
            File.Move(sdc & ".weg", sdc)
            Directory.Delete(folder, True)
        End Try
        Assert.Equal({"Wert 19", "Wert 32", "Neu 19", "Neu 32"}, texts)
    End Sub

    <Fact>
    Public Sub Info_ShowsDemoDataAndTheProgramsVersion()
        UI.RunTattooAgent("/ADMIN", "Yes", "cmd_Ende;cmd_Info;cmd_OK;cmd_Beenden",
                          Sub(dialogs, output, folder)
                              Assert.Contains("lbl_Lizenznummer: Demoversion Tattoo Agent", output)
                              ' The version line must match the assembly version of frm_Main
                              ' exactly and end with a line feed.
                              Assert.Contains("Version: Tattoo Agent Version " & GetType(frm_Main).Assembly.GetName().Version.ToString() & vbLf, output)
                          End Sub)
    End Sub

    <Fact>
    Public Sub Licence_KeyFileAndKeyAreRefused()
        Dim keyFile = Path.Combine(UI.NewFolder(), "Lizenz.key")
        ' Any text serves as key file content; reading it is expected to fail with error code 2.
        File.WriteAllText(keyFile, "irgendein Schlüssel")
        Dim registerTexts As New List(Of String)
        Dim dialogs = UI.Run(Sub(d)
                                 Dim frm = UI.ShowMain(d)
                                 d.OnDialog = Sub(f)
                                                  If TypeOf f Is frm_Check_Register Then
                                                      UI.InDialog(d, f, Sub()
                                                                                   Dim chk = CType(f, frm_Check_Register)
                                                                                   ' Label1 and lblStatus_1 are expected to show the
                                                                                   ' sevLock version, taken from modLock's assembly,
                                                                                   ' and today's short date.
                                                                                   registerTexts.Add(chk.Label1.Text)
                                                                                   registerTexts.Add(chk.lblStatus_1.Text)
                                                                                   d.Files.Enqueue(keyFile)
                                                                                   ' The order matters: the key-file error comes first,
                                                                                   ' and cmd_Register is expected to open frm_Register,
                                                                                   ' whose handler gives the two refusals.
                                                                                   chk.cmd_Read_KeyFile.PerformClick()
                                                                                   chk.cmd_Register.PerformClick()
                                                                                   chk.cmd_Ende.PerformClick()
                                                                               End Sub)
                                                  ElseIf TypeOf f Is frm_Register Then
                                                      UI.InDialog(d, f, Sub()
                                                                                   Dim reg = CType(f, frm_Register)
                                                                                   reg.txt_Name.Text = "Erika Beispiel"
                                                                                   reg.txt_Lizenz.Text = "1234-5678"
                                                                                   reg.cmd_OK.PerformClick()
                                                                                   ' OK is clicked twice with the same wrong number,
                                                                                   ' giving two refusals, before Cancel closes the
                                                                                   ' form.
                                                                                   reg.cmd_OK.PerformClick()
                                                                                   reg.cmd_Cancel.PerformClick()
                                                                               End Sub)
                                                  End If
                                              End Sub
                                 UI.Click(frm.cmd_Lizenz)
                             End Sub)
        Assert.Equal({"sevLock Version " & GetType(modLock).Assembly.GetName().Version.ToString(), Date.Today.ToShortDateString()}, registerTexts)
        ' The filter keeps only error and refusal texts, so window titles and other messages do
        ' not affect the order checked here.
        Assert.Equal({"Fehler beim Einlesen des KeyFiles!" & vbCrLf & "Fehlercode: 2",
                      "Die eingegebenen Lizenzdaten sind nicht korrekt!", "Die eingegebenen Lizenzdaten sind nicht korrekt!"},
                     dialogs.Seen.Where(Function(s) s.StartsWith("Fehler") OrElse s.StartsWith("Die eingegebenen")))
    End Sub

    <Fact>
    Public Sub Licence_ThirdRefusedKeyEndsTheProgram()
        ' Three OK clicks after a wrong number must give exactly three refusal lines, each output
        ' line for a message starting with "DIALOG: ".
        UI.RunTattooAgent("/ADMIN", "", "cmd_Ende;cmd_Lizenz;cmd_Register;txt_Lizenz=1234-5678;cmd_OK;cmd_OK;cmd_OK",
                          Sub(dialogs, output, folder) Assert.Equal(3, dialogs.Count(Function(l) l = "DIALOG: Die eingegebenen Lizenzdaten sind nicht korrekt!")))
    End Sub

    <Fact>
    Public Sub Update_StartsTheUpdaterAndEnds()
        ' ZipServer stays up for the whole run and is disposed only after the Finally below has
        ' run.
        Using server As New ZipServer
            UI.RunTattooAgent("/ADMIN", "OK", "cmd_Ende;cmd_Update",
                              Sub(dialogs, output, folder)
                                  Try
                                      Assert.Contains("DIALOG: Das automatische Update wird nun gestartet.", output)
                                      ' The real Updater, started from the program folder, downloads and unpacks.
                                      UI.WaitFor(Function() File.Exists(Path.Combine(folder, "Neu2.txt")), 30)
                                      Assert.True(File.Exists(Path.Combine(folder, "Neu1.txt")))
                                      Assert.True(File.Exists(Path.Combine(folder, "Neu2.txt")))
                                  Finally
                                      ' Runs in Finally so that it happens even when a file check
                                      ' fails.
                                      UI.EndStartedFrom(folder)
                                  End Try
                              End Sub,
                              AddressOf server.PointUpdaterAt)
        End Using
    End Sub

    <Fact>
    Public Sub Update_WithoutUpdater_DoesNothing()
        Dim updater = Path.Combine(UI.ProgramFolder, "Updater.exe")
        ' Updater.exe is moved aside and always moved back; without it the update button is
        ' expected to show no dialog at all.
        File.Move(updater, updater & ".weg")
        Try
            Dim dialogs = UI.Run(Sub(d) UI.Click(UI.ShowMain(d).cmd_Update))
            Assert.Empty(dialogs.Seen)
        Finally
            File.Move(updater & ".weg", updater)
        End Try
    End Sub

    <Fact>
    Public Sub Help_OpensTheHelpWindow()
        Dim dialogs = UI.Run(Sub(d) UI.ShowMain(d).cmd_Hilfe.PerformClick())
        ' Exactly one dialog is expected: the help window, matched by the title of the frm_Hilfe
        ' default instance.
        Assert.Equal({TA.Forms.frm_Hilfe.Text}, dialogs.Seen)
    End Sub

    <Fact>
    Public Sub Documents_MissingOnesAreReportedAndRemoteSupportStarts()
        Dim dialogs = UI.Run(Sub(d)
                                 Dim frm = UI.ShowMain(d)
                                 UI.Click(frm.cmd_Gutscheine)
                                 UI.Click(frm.cmd_Kalender)
                                 UI.Click(frm.cmd_Fernwartung)
                             End Sub)
        ' Three missing programs give three messages in click order; the remote-support text is
        ' matched word for word as the program shows it.
        Assert.Equal({"Die Gutscheinverwaltung kann nicht gefunden werden!", "Der Kalender kann nicht gefunden werden!",
                      "Die Fernwartung nicht gefunden werden!"}, dialogs.Seen)

        Dim remote = Path.Combine(UI.ProgramFolder, "obviro.exe")
        Dim started = Path.Combine(UI.ProgramFolder, "started.txt")
        ' With Host.exe copied to obviro.exe, the same button is expected to start it, which shows
        ' as started.txt appearing in the program folder.
        File.Copy(Path.Combine(UI.ProgramFolder, "Host.exe"), remote)
        Try
            UI.Run(Sub(d) UI.Click(UI.ShowMain(d).cmd_Fernwartung))
            UI.WaitFor(Function() File.Exists(started), 15)
            Assert.True(File.Exists(started))
        Finally
            ' File.Delete does not throw for a missing file, so the cleanup works even if
            ' started.txt never appeared.
            File.Delete(remote)
            File.Delete(started)
        End Try
    End Sub

End Class
