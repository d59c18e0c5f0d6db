Imports System.IO
Imports Xunit
Imports TA = Tattoo_Agent.My.MyProject

''' <summary>The jobs of the request form frm_Main, run through the program's own main window.</summary>
Public Class TattooAgentRequestTests

    Sub New()
        ' As in the admin tests, each test gets a new instance and so a fresh UI.ResetTrial call.
        UI.ResetTrial()
    End Sub

    <Fact>
    Public Sub NewRequest_AsksThenClearsOnYesOnly()
        Dim dialogs = UI.Run(Sub(d)
                                 Dim frm = UI.ShowMain(d)
                                 frm.txt_Vorname.Text = "Erika"
                                 frm.CheckBox05.Checked = True
                                 frm.cbo_Art.Text = "Asia"
                                 frm.cbo_Gutschein.Text = "Ja"
                                 frm.txt_Gutschein.Text = "G-17"
                                 frm.chk_AGB.Checked = True
                                 ' The answer is queued before the click because the confirmation
                                 ' appears during it; No must leave every field as it was.
                                 d.Answers.Enqueue(DialogResult.No)
                                 frm.cmd_Neu.PerformClick()
                                 Assert.Equal("Erika", frm.txt_Vorname.Text)
                                 Assert.True(frm.CheckBox05.Checked)
                                 ' Yes clears text fields, boxes and combos, and sets the birthday
                                 ' back to today.
                                 d.Answers.Enqueue(DialogResult.Yes)
                                 frm.cmd_Neu.PerformClick()
                                 Assert.Equal("", frm.txt_Vorname.Text)
                                 Assert.False(frm.CheckBox05.Checked)
                                 Assert.Equal("", frm.cbo_Art.Text)
                                 Assert.Equal("", frm.txt_Gutschein.Text)
                                 Assert.False(frm.chk_AGB.Checked)
                                 Assert.Equal(Date.Today, frm.dtp_Geburtstag.Value.Date)
                             End Sub)
        ' One confirmation per click, and no dialogs besides these two.
        Assert.Equal(2, dialogs.Seen.Count)
        Assert.StartsWith("Wollen Sie wirklich eine neue Anfrage anlegen?", dialogs.Seen(0))
    End Sub

    <Fact>
    Public Sub HealthBoxesAndTermsBox_ShowTheirState()
        UI.Run(Sub(d)
                   Dim frm = UI.ShowMain(d)
                   ' A health box shows its state in its own text and colour: checked is "Ja" in
                   ' red, unchecked is "Nein" in dark green.
                   frm.CheckBox13.Checked = True
                   Assert.Equal("Ja", frm.CheckBox13.Text)
                   Assert.Equal(Color.Red, frm.CheckBox13.ForeColor)
                   frm.CheckBox13.Checked = False
                   Assert.Equal("Nein", frm.CheckBox13.Text)
                   Assert.Equal(Color.DarkGreen, frm.CheckBox13.ForeColor)
                   ' The Word, print and mail buttons follow the terms box: all are enabled only
                   ' while it is checked and all are disabled again when it is cleared.
                   Assert.False(frm.cmd_Word.Enabled Or frm.cmd_Drucken.Enabled Or frm.cmd_Mail.Enabled)
                   frm.chk_AGB.Checked = True
                   Assert.True(frm.cmd_Word.Enabled And frm.cmd_Drucken.Enabled And frm.cmd_Mail.Enabled)
                   frm.chk_AGB.Checked = False
                   Assert.False(frm.cmd_Word.Enabled Or frm.cmd_Drucken.Enabled Or frm.cmd_Mail.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub PostcodeSearch_CountsHitsAndTakesTheChosenOne()
        Dim counts As New List(Of String)
        UI.Run(Sub(d)
                   Dim frm = UI.ShowMain(d)
                   d.OnDialog = Sub(dlg)
                                    ' The shown dialog is reached through the frm_PLZ default
                                    ' instance; the dlg argument is not used.
                                    Dim plz = TA.Forms.frm_PLZ
                                    plz.txt_Suchfeld.Text = "Bayern"
                                    ' Char 13 is Enter; pressing it in the search box is expected
                                    ' to search just as cmd_Suchen does.
                                    UI.Raise(plz.txt_Suchfeld, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                                    counts.Add(plz.lbl_Ergebnisse.Text)
                                    plz.txt_Suchfeld.Text = "Weimar"
                                    plz.cmd_Suchen.PerformClick()
                                    counts.Add(plz.lbl_Ergebnisse.Text)
                                    ' The six columns of the first hit for "Weimar", in list
                                    ' order.
                                    Assert.Equal({"99423", "Weimar", "16055", "Weimar", "16", "Thüringen"},
                                                 plz.lvw_PLZ.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
                                    ' OK stays disabled until a row is selected.
                                    Assert.False(plz.cmd_OK.Enabled)
                                    plz.lvw_PLZ.Items(0).Selected = True
                                    plz.cmd_OK.PerformClick()
                                End Sub
                   ' "994" is typed first; after OK, both postcode and place come from the chosen
                   ' row.
                   frm.txt_PLZ.Text = "994"
                   frm.cmd_PLZ.PerformClick()
                   Assert.Equal("99423", frm.txt_PLZ.Text)
                   Assert.Equal("Weimar", frm.txt_Ort.Text)
               End Sub)
        ' The count label uses the plural for 5 hits and the singular for 1.
        Assert.Equal({"5 Übereinstimmungen gefunden", "1 Übereinstimmung gefunden"}, counts)
    End Sub

    <Fact>
    Public Sub PostcodeList_DoubleClickOnARowTakesIt()
        Dim stillOpen As Boolean
        UI.Run(Sub(d)
                   Dim frm = UI.ShowMain(d)
                   d.OnDialog = Sub(dlg)
                                    Dim plz = TA.Forms.frm_PLZ
                                    plz.txt_Suchfeld.Text = "Münster"
                                    plz.cmd_Suchen.PerformClick()
                                    plz.lvw_PLZ.Items(0).Selected = True
                                    ' A double click on a selected row takes it and closes the
                                    ' dialog, so Visible is read as False.
                                    UI.Raise(plz.lvw_PLZ, "OnDoubleClick", EventArgs.Empty)
                                    stillOpen = plz.Visible
                                End Sub
                   frm.cmd_PLZ.PerformClick()
                   Assert.Equal("48143", frm.txt_PLZ.Text)
                   Assert.Equal("Münster", frm.txt_Ort.Text)
               End Sub)
        Assert.False(stillOpen)
    End Sub

    <Fact>
    Public Sub MailCheck_ReplacesUmlautsAndJudgesTheAddress()
        Dim dialogs = UI.Run(Sub(d)
                                 Dim frm = UI.ShowMain(d)
                                 ' Umlauts and ß are replaced with case kept: "Jürgen.Müß" becomes
                                 ' "Juergen.Muess" and "straße-ölbad" becomes "strasse-oelbad",
                                 ' and the result passes the check.
                                 frm.txt_Mail.Text = "Jürgen.Müß@straße-ölbad.de"
                                 frm.cmd_Check_Mail.PerformClick()
                                 Assert.Equal("Juergen.Muess@strasse-oelbad.de", frm.txt_Mail.Text)
                                 ' An address without "@" is refused with the second message.
                                 frm.txt_Mail.Text = "jürgen(at)example"
                                 frm.cmd_Check_Mail.PerformClick()
                             End Sub)
        Assert.Equal({"Die angegebene E-Mail Adresse ist korrekt!",
                      "Die angegebene E-Mail Adresse ist nicht korrekt!" & vbCr & "Bitte überprüfen Sie diese E-Mail Adresse."}, dialogs.Seen)
    End Sub

    <Fact>
    Public Sub Age_CountsCompletedYears()
        Dim dialogs = UI.Run(Sub(d)
                                 Dim frm = UI.ShowMain(d)
                                 ' Only completed years count: 30 years ago today gives 30, while
                                 ' one day or one month later gives 29, as that birthday has not
                                 ' yet come this year.
                                 frm.dtp_Geburtstag.Value = Date.Today.AddYears(-30)
                                 frm.cmd_Alter.PerformClick()
                                 frm.dtp_Geburtstag.Value = Date.Today.AddYears(-30).AddDays(1)
                                 frm.cmd_Alter.PerformClick()
                                 frm.dtp_Geburtstag.Value = Date.Today.AddYears(-30).AddMonths(1)
                                 frm.cmd_Alter.PerformClick()
                             End Sub)
        Assert.Equal({"Der Kunde ist 30 Jahre alt.", "Der Kunde ist 29 Jahre alt.", "Der Kunde ist 29 Jahre alt."}, dialogs.Seen)
    End Sub

    <Fact>
    Public Sub DateCheck_RefusesAFutureDate()
        Dim dialogs = UI.Run(Sub(d)
                                 Dim frm = UI.ShowMain(d)
                                 ' Tomorrow is refused and today is accepted, so the check lets
                                 ' today pass.
                                 frm.dtp_Datum.Value = Date.Today.AddDays(1)
                                 frm.cmd_Datum.PerformClick()
                                 frm.dtp_Datum.Value = Date.Today
                                 frm.cmd_Datum.PerformClick()
                             End Sub)
        Assert.Equal({"Das eingegebe Datum liegt in der Zukunft." & vbCr & "Bitte korrigieren sie das Datum.",
                      "Das eingegebene Datum ist in Ordnung."}, dialogs.Seen)
    End Sub

    <Fact>
    Public Sub SaveAndLoad_ARequestComesBackIntoEveryField()
        Dim file = Path.Combine(UI.NewFolder(), "Anfrage.tat")
        UI.Run(Sub(d)
                   Dim frm = UI.ShowMain(d)
                   frm.dtp_Datum.Value = New Date(2026, 3, 2)
                   frm.cbo_Anrede.Text = "Frau"
                   frm.txt_Nachname.Text = "Müller"
                   frm.dtp_Geburtstag.Value = New Date(1990, 7, 14)
                   frm.CheckBox07.Checked = True
                   frm.cbo_Platz.Text = "Rücken"
                   frm.txt_Wuensche.Text = "klein, farbig"
                   frm.cbo_Künstler.Text = "Eva Punkt"
                   frm.cbo_Gutschein.Text = "Ja"
                   frm.txt_Gutschein.Text = "G-42"
                   d.Files.Enqueue(file)
                   frm.cmd_Speichern.PerformClick()
                   ' A saved request is expected to be 36 lines long.
                   Assert.Equal(36, IO.File.ReadAllLines(file).Length)

                   d.Answers.Enqueue(DialogResult.Yes)
                   frm.cmd_Neu.PerformClick()
                   ' The terms box is checked before loading and expected to be clear afterwards,
                   ' so loading does not bring it back as checked.
                   frm.chk_AGB.Checked = True
                   d.Files.Enqueue(file)
                   frm.cmd_Laden.PerformClick()
                   Assert.Equal(New Date(2026, 3, 2), frm.dtp_Datum.Value.Date)
                   Assert.Equal("Frau", frm.cbo_Anrede.Text)
                   Assert.Equal("Müller", frm.txt_Nachname.Text)
                   Assert.Equal(New Date(1990, 7, 14), frm.dtp_Geburtstag.Value.Date)
                   Assert.True(frm.CheckBox07.Checked)
                   ' CheckBox08 was never checked, so only CheckBox07 may come back set.
                   Assert.False(frm.CheckBox08.Checked)
                   Assert.Equal("Rücken", frm.cbo_Platz.Text)
                   Assert.Equal("klein, farbig", frm.txt_Wuensche.Text)
                   Assert.Equal("Eva Punkt", frm.cbo_Künstler.Text)
                   Assert.Equal("G-42", frm.txt_Gutschein.Text)
                   Assert.False(frm.chk_AGB.Checked)
               End Sub)
        ' The file sits alone in its folder, which is removed at the end.
        Directory.Delete(Path.GetDirectoryName(file), True)
    End Sub

    <Fact>
    Public Sub Template_PathGoesIntoTheFieldAndOntoTheClipboard()
        ' Any existing file will do; PLZ.txt is one the program folder already has.
        Dim file = Path.Combine(UI.ProgramFolder, "PLZ.txt")
        UI.Run(Sub(d)
                   Dim frm = UI.ShowMain(d)
                   frm.tp_Main.SelectedTab = frm.tp_Tattoo
                   d.Files.Enqueue(file)
                   frm.cmd_Vorlagen.PerformClick()
                   Assert.Equal(file, frm.txt_Pfad.Text)
                   Assert.Equal(file, Clipboard.GetText())
               End Sub)
    End Sub

    <Fact>
    Public Sub Voucher_OnlyJaShowsTheTextBox()
        UI.Run(Sub(d)
                   Dim frm = UI.ShowMain(d)
                   ' In Windows Forms a control on a tab page that is not selected reports Visible
                   ' as False, so the tattoo tab is selected before the voucher box is checked.
                   frm.tp_Main.SelectedTab = frm.tp_Tattoo
                   ' Only "Ja" shows the voucher box; "Nein" and an empty selection both hide it
                   ' and clear its text, so a hidden box never keeps an old number.
                   frm.cbo_Gutschein.SelectedItem = "Ja"
                   frm.txt_Gutschein.Text = "G-1"
                   Assert.True(frm.txt_Gutschein.Visible)
                   frm.cbo_Gutschein.SelectedItem = "Nein"
                   Assert.False(frm.txt_Gutschein.Visible)
                   Assert.Equal("", frm.txt_Gutschein.Text)
                   frm.cbo_Gutschein.SelectedItem = "Ja"
                   frm.txt_Gutschein.Text = "G-2"
                   frm.cbo_Gutschein.SelectedItem = ""
                   Assert.False(frm.txt_Gutschein.Visible)
                   Assert.Equal("", frm.txt_Gutschein.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub WordAndPrint_FillTheConsentForm()
        ' Collects what printing writes to the console.
        Dim printed As New StringWriter
        UI.Run(Sub(d)
                   Dim frm = UI.ShowMain(d)
                   frm.txt_Vorname.Text = "Erika"
                   frm.txt_Nachname.Text = "Muster"
                   frm.CheckBox02.Checked = True
                   frm.cbo_Künstler.Text = "Ben Farbe"
                   frm.chk_AGB.Checked = True
                   frm.cmd_Word.PerformClick()
                   ' The filled template is expected in an open form titled "Einwilligung.dot",
                   ' with its first control holding the text.
                   Dim shown = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "Einwilligung.dot").Controls(0).Text
                   Assert.Contains("Tattoo Studio Beispiel · Musterstraße 1 · 12345 Musterstadt", shown)
                   Assert.Contains("Kunde:  Erika Muster", shown)
                   ' The answer Ja comes from CheckBox02, the second health question.
                   Assert.Contains(" 2. Haben Sie in den vergangen 2 Tagen  Alkohol zu sich genommen? Ja", shown)
                   Assert.Contains("Tätowierer/in: Ben Farbe", shown)
                   ' No "[tm_" marker may remain, so every placeholder was filled.
                   Assert.DoesNotContain("[tm_", shown)

                   Dim stdout = Console.Out
                   ' Console output is redirected only around the print click and restored in
                   ' Finally, so later output goes to the real console again.
                   Console.SetOut(printed)
                   Try
                       frm.cmd_Drucken.PerformClick()
                   Finally
                       Console.SetOut(stdout)
                   End Try
               End Sub)
        Assert.Contains("Beratung durch: Ben Farbe am ", printed.ToString())
        Assert.DoesNotContain("[tm_", printed.ToString())
    End Sub

    <Fact>
    Public Sub Word_WithoutTemplate_SaysSo()
        Dim template = Path.Combine(UI.ProgramFolder, "Einwilligung.dot")
        ' Einwilligung.dot is moved aside and put back in Finally; without it, a single message
        ' names the template.
        File.Move(template, template & ".weg")
        Try
            Dim dialogs = UI.Run(Sub(d)
                                     Dim frm = UI.ShowMain(d)
                                     frm.chk_AGB.Checked = True
                                     frm.cmd_Word.PerformClick()
                                 End Sub)
            Assert.Equal({"Die Dokumentvorlage 'Einwilligung.dot' konnte nicht geöffnet werden !"}, dialogs.Seen)
        Finally
            File.Move(template & ".weg", template)
        End Try
    End Sub

    <Fact>
    Public Sub Quit_AsksAndEndsOnYes()
        ' "No,Yes" answers the two quit questions in turn: the first Beenden is refused and the
        ' program keeps running, while the second is accepted.
        UI.RunTattooAgent("", "No,Yes", "cmd_Ende;cmd_Beenden;cmd_Beenden",
                          Sub(dialogs, output, folder) Assert.Equal(2, dialogs.Count(Function(l) l.StartsWith("DIALOG: Wollen Sie den Tattoo Agent"))))
    End Sub

End Class
