Imports System.IO
Imports Xunit
Imports PelveDex
Imports XL = Microsoft.Office.Interop.Excel

''' <summary>The add-in's own code, its start and its ribbon jobs, loaded as the host loads it.</summary>
Public Class PelveDexTests

    ''' <summary>
    ''' Each test gets a fresh instance, so every test begins from reset settings and a fresh data
    ''' folder.
    ''' </summary>
    Sub New()
        ResetAddin()
    End Sub

    ''' <summary>The add-in's settings and data folder start afresh, with its holiday file installed.</summary>
    Friend Shared Sub ResetAddin()
        ' DeleteSetting raises ArgumentException when the section is absent, as on a first run,
        ' and that case is ignored.
        Try
            DeleteSetting("DranoNia")
        Catch ex As ArgumentException
        End Try
        ' These are the add-in's shared module variables, so without this, values set by one test
        ' would carry over into the next in the same process.
        CurrLang = 0
        DoProto = False
        ' The data folder is removed with its contents and rebuilt holding only the holiday file.
        ' Because the folder is new, File.Copy, which does not overwrite, never meets an existing
        ' file.
        Dim data = Path.Combine(UI.UserDataFolder, "DranoNia")
        If Directory.Exists(data) Then Directory.Delete(data, True)
        Directory.CreateDirectory(Path.Combine(data, "Excel Jahresplan"))
        File.Copy(Path.Combine(UI.ProgramFolder, "Feiertage.ini"), Path.Combine(data, "Excel Jahresplan", "Feiertage.ini"))
    End Sub

    ''' <summary>Loads the add-in into a new stand-in Excel (with one workbook) as the host does.</summary>
    Friend Shared Function Connect(Optional withWorkbook As Boolean = True) As AddinModule
        ' Each call creates a new Excel application object. With withWorkbook:=False it has no
        ' workbook, which the options test needs.
        Dim excel As New XL.Application
        If withWorkbook Then excel.Workbooks.Add()
        Dim addin As New AddinModule
        ' Connect is where the add-in reads its settings, sets its globals and builds its ribbon,
        ' as the start test checks.
        addin.Connect(excel)
        Return addin
    End Function

    ''' <summary>Loads the add-in, lets first do its part, opens the options dialog from the ribbon button and runs the steps in it.</summary>
    Friend Shared Sub InOptions(steps As Action(Of frmMain), Optional first As Action(Of AddinModule) = Nothing)
        UI.Run(Sub(d)
                   Dim addin = Connect()
                   ' first runs after connecting but before the options dialog opens, for example
                   ' to set globals or press another button; ?.Invoke skips it when it is Nothing.
                   first?.Invoke(addin)
                   d.OnDialog = Sub(f)
                                    Dim frm = TryCast(f, frmMain)
                                    ' Only the main form is driven; other dialogs are not handled
                                    ' here.
                                    If frm IsNot Nothing Then UI.InDialog(d, f, Sub() steps(frm))
                                End Sub
                   addin.rbtnOptions.PerformClick()
                   addin.Disconnect()
               End Sub)
    End Sub

    <Fact>
    Public Sub ThemeColours_ShadeOneIsTheColourAndTheShadesKeepItsHue()
        UI.Run(Sub(d)
                   Dim addin = Connect()
                   ' Fills arrTColors from the theme. Going by the asserts, the first index is the
                   ' theme colour (1 background, 2 text, 5 the first accent) and the second is the
                   ' shade, with 1 the colour itself.
                   GetThemeColors()
                   ' Office's default theme: background 1 white, text 1 black, accent 1 4F81BD.
                   Assert.Equal(RGB(255, 255, 255), arrTColors(1, 1).clrRGB)
                   ' Black is 0 in RGB's encoding, which puts red in the low byte.
                   Assert.Equal(0, arrTColors(2, 1).clrRGB)
                   Assert.Equal(RGB(&H4F, &H81, &HBD), arrTColors(5, 1).clrRGB)
                   ' The six shades of the first accent, turned back from RGB integers into
                   ' Colors.
                   Dim accent = Enumerable.Range(1, 6).Select(Function(s) ColorTranslator.FromOle(arrTColors(5, s).clrRGB)).ToList()
                   For Each shade In accent
                       ' Every shade keeps the accent's hue within two degrees, so only the
                       ' lightness changes.
                       Assert.InRange(shade.GetHue(), accent(0).GetHue() - 2, accent(0).GetHue() + 2)
                   Next
                   Dim lightness = accent.Select(Function(c) c.GetBrightness()).ToList()
                   ' List index is shade minus one. Shades 2, 3 and 4 are lighter than the colour
                   ' and darken in turn, while shades 5 and 6 are darker still than the colour.
                   Assert.True(lightness(1) > lightness(2) AndAlso lightness(2) > lightness(3) AndAlso lightness(3) > lightness(0) AndAlso
                               lightness(0) > lightness(4) AndAlso lightness(4) > lightness(5))
                   ' For white and black the shades can only go one way: background shades 2 to 6
                   ' are darker than white, and text shades are lighter than black.
                   Assert.All(Enumerable.Range(2, 5), Sub(s) Assert.True(arrTColors(1, s).L < arrTColors(1, 1).L AndAlso arrTColors(2, s).L > 0))
                   ' The colour's swatch is in the image list under "Idx_" followed by its RGB
                   ' integer.
                   Assert.True(ilXlColors.Images.ContainsKey("Idx_" & arrTColors(5, 1).clrRGB))
                   addin.Disconnect()
               End Sub)
    End Sub

    <Fact>
    Public Sub InputBox_GivesTheTextWithTheReplaceChoiceOrNothing()
        Dim results As New List(Of String)
        ' The input box is shown three times, and shown counts the showings. Each count is copied
        ' into answer, so the lambda acts on its own showing's number even if shown changes before
        ' it runs.
        UI.Run(Sub(d)
                   Dim shown = 0
                   d.OnDialog = Sub(f)
                                    Dim box = TryCast(f, frmInpBoxEx)
                                    If box Is Nothing Then Return
                                    shown += 1
                                    Dim answer = shown
                                    UI.InDialog(d, f, Sub()
                                                       ' First showing: a new text and OK. Second: the
                                                       ' default text with the check box ticked, then OK.
                                                       ' Third: cancel.
                                                       If answer = 1 Then box.txtInput.Text = "Plan 2"
                                                       If answer = 2 Then box.cbCheckbox.Checked = True
                                                       If answer = 3 Then box.btnCancel.PerformClick() Else box.btnOK.PerformClick()
                                                   End Sub)
                                End Sub
                   For i = 1 To 3
                       results.Add(InpBoxEx("Name?", txtTitel, "Plan", eIcons.vbQuestion, "OK", "", True, "Tabellenblatt ersetzen", False))
                   Next
               End Sub)
        ' The result is the text, "|" and 1 or 0 for the check box; a cancel gives an empty
        ' string.
        Assert.Equal({"Plan 2|0", "Plan|1", ""}, results)
    End Sub

    <Fact>
    Public Sub LicenceMessage_IsReadAsTheLicenceDialogSendsIt()
        ' The same send time and logon time build both a logon and a logoff message.
        Dim sent = New Date(2026, 12, 15, 9, 30, 5)
        Dim loggedOn = New Date(2026, 12, 15, 8, 0, 0)
        Dim logon As New clsLicense, logoff As New clsLicense
        For Each m In {logon, logoff}
            ' NUL-separated fields: the send time as yyyyMMddHHmmss, then user, computer, slot and
            ' action. A logon action carries "|" and the logon time in general date format, and a
            ' final NUL ends the message.
            Dim message = Format(sent, "yyyyMMddHHmmss") & Chr(0) & "erika" & Chr(0) & "PC-7" & Chr(0) & "XlJahresplan" & Chr(0) &
                          If(m Is logon, "logon|" & Format(loggedOn, "General Date"), "logoff") & Chr(0)
            Dim bytes = System.Text.Encoding.Default.GetBytes(message)
            ' frmLicense writes all bytes but the last.
            m.ParseMessage(bytes.Take(bytes.Length - 1).ToArray())
        Next
        ' The fields land in slot, user, computer and action; the action keeps only the part
        ' before "|".
        Assert.Equal({"XlJahresplan", "erika", "PC-7", "logon"}, {logon.strSlotID, logon.strUserName, logon.strCompName, logon.strAction})
        ' The logon time is read from the part after "|".
        Assert.Equal(loggedOn, logon.dtLoggedOn)
        Assert.Equal({"XlJahresplan", "logoff"}, {logoff.strSlotID, logoff.strAction})
        ' A logoff has no time of its own, so dtLoggedOn takes the message's send time.
        Assert.Equal(sent, logoff.dtLoggedOn)
    End Sub

    <Fact>
    Public Sub StartAndShutdown_ReadTheSettingsAndShowTheLicenceDialog()
        ' Saved before connecting, so the start must read them: language 1 and logging on.
        SaveSetting("DranoNia", "XlJahresplan", "CurrLang", "1")
        SaveSetting("DranoNia", "XlJahresplan", "DoProto", "1")
        Dim dialogs = UI.Run(Sub(d)
                                 Dim addin = Connect()
                                 Assert.Equal("DranoNia Jahresplan v3.00", txtTitel)
                                 Assert.Equal(1, CInt(CurrLang))
                                 Assert.True(DoProto)
                                 ' The popup menu is hidden, and the ribbon XML names its tab by a
                                 ' qualified id and uses no "shared:" ids.
                                 Assert.False(addin.adxOBVATOMenuePopup.Visible)
                                 Assert.Contains("<tab idQ=""OBVATO:DranoNia""", addin.RibbonXml)
                                 Assert.DoesNotContain("shared:", addin.RibbonXml)
                                 ' The licence check form exists while the add-in is connected and
                                 ' is set back to Nothing by Disconnect.
                                 Assert.NotNull(frmLICCheck)
                                 addin.Disconnect()
                                 Assert.Null(frmLICCheck)
                             End Sub)
        ' The only dialog during start and shutdown shows the title, with a leading space.
        Assert.Equal({" DranoNia Jahresplan v3.00"}, dialogs.Seen)
    End Sub

    <Fact>
    Public Sub Help_OpensTheDocumentOrSaysWhereTheGuideIs()
        ' A file that merely starts like a PDF; only its path is looked for in messages.
        Dim guide = Path.Combine(UI.NewFolder(), "Anleitung.pdf")
        File.WriteAllText(guide, "%PDF")
        Dim seen As New List(Of String)
        UI.Run(Sub(d)
                   Dim addin = Connect()
                   ' Messages from connecting are cleared, so only the help button's messages are
                   ' collected.
                   d.Seen.Clear()
                   ' With no guide setting, the button gives only the start-menu hint that is
                   ' checked at the end.
                   addin.rbtnHelp.PerformClick()
                   seen.AddRange(d.Seen)
                   d.Seen.Clear()
                   SaveSetting("DranoNia", "XlJahresplan", "Doku", guide)
                   addin.rbtnHelp.PerformClick()
                   ' The document is handed to the desktop; where that fails, the message names it.
                   Assert.All(d.Seen, Sub(s) Assert.Contains(guide, s))
                   ' Without the user's setting, the machine's (as an installer writes it) names the document.
                   DeleteSetting("DranoNia", "XlJahresplan", "Doku")
                   d.Seen.Clear()
                   ' The machine-wide key is written here and removed in Finally even if the click
                   ' throws.
                   Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\DranoNia\XlJahresplan").SetValue("Doku", guide)
                   Try
                       addin.rbtnHelp.PerformClick()
                   Finally
                       Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("Software\DranoNia")
                   End Try
                   Assert.All(d.Seen, Sub(s) Assert.Contains(guide, s))
                   addin.Disconnect()
               End Sub)
        Assert.Equal({"Sie finden eine Kurz-Anleitung zu diesem Add-In im Start-Menü unter 'Programme-DranoNia'..."}, seen)
    End Sub

    <Fact>
    Public Sub Info_ShowsTitleAndVersion()
        Dim texts As New List(Of String)
        UI.Run(Sub(d)
                   Dim addin = Connect()
                   d.OnDialog = Sub(f)
                                    Dim info = TryCast(f, frmInfo)
                                    ' The title and version labels are read as soon as the info
                                    ' form opens.
                                    If info IsNot Nothing Then texts.AddRange({info.lblTitel.Text, info.lblVers.Text})
                                End Sub
                   addin.rbtnInfo.PerformClick()
                   addin.Disconnect()
               End Sub)
        Assert.Equal({"DranoNia Jahresplan v3.00", "Version v3.00"}, texts)
    End Sub

    <Fact>
    Public Sub Options_OpenOnTheirPageOnlyWithAWorkbookAndAreKept()
        Dim opened = 0
        UI.Run(Sub(d)
                   ' No workbook at first: pressing Options must not open the dialog then.
                   Dim addin = Connect(withWorkbook:=False)
                   d.OnDialog = Sub(f)
                                    Dim frm = TryCast(f, frmMain)
                                    If frm Is Nothing Then Return
                                    opened += 1
                                    ' Copied so the lambda knows which opening it runs in, even if
                                    ' opened changes later.
                                    Dim first = opened = 1
                                    UI.InDialog(d, f, Sub()
                                                       ' Opened from Options, the dialog starts on its
                                                       ' options page and lacks the plan page.
                                                       Assert.Same(frm.pgOptions, frm.regMain.SelectedPage)
                                                       Assert.DoesNotContain(frm.pgJahresplan, frm.regMain.TabPages.Cast(Of TabPage))
                                                       Dim options = frm.ucCommonOptions
                                                       If first Then
                                                           ' In the first opening, English, logging and Austria
                                                           ' are chosen; the second opening checks they were
                                                           ' kept.
                                                           options.rbEnglish.PerformClick()
                                                           options.cbDoProto.Checked = True
                                                           frm.obAustria.Checked = True
                                                       Else
                                                           Assert.True(options.rbEnglish.Checked)
                                                           Assert.True(options.cbDoProto.Checked)
                                                           Assert.True(frm.obAustria.Checked)
                                                       End If
                                                   End Sub)
                                End Sub
                   addin.rbtnOptions.PerformClick()
                   ' Without a workbook nothing opened; after one is added, both presses open the
                   ' dialog.
                   Assert.Equal(0, opened)
                   gobjExcel.Workbooks.Add()
                   addin.rbtnOptions.PerformClick()
                   addin.rbtnOptions.PerformClick()
                   addin.Disconnect()
               End Sub)
        Assert.Equal(2, opened)
        ' Language index 1 for English. Logging and the country are saved as "1" and "AT".
        Assert.Equal(1, CInt(CurrLang))
        Assert.Equal("1", GetSetting("DranoNia", "XlJahresplan", "DoProto"))
        Assert.Equal("AT", GetSetting("DranoNia", "XlJahresplan", "Country"))
    End Sub

    <Fact>
    Public Sub Options_ACountryClickedWithTheMouseStaysChecked()
        Dim checkedAfterClick As New List(Of String)
        Dim countries As New List(Of String)
        InOptions(Sub(frm)
                      ' Clicked with the mouse in this order. After each click only that button is
                      ' checked, and its country is saved at once.
                      For Each button In {frm.obAustria, frm.obSwiss, frm.obGermany}
                          UI.MouseClick(button)
                          checkedAfterClick.Add(String.Join(",", {frm.obGermany, frm.obAustria, frm.obSwiss}.Where(Function(b) b.Checked).Select(Function(b) b.Name)))
                          countries.Add(GetSetting("DranoNia", "XlJahresplan", "Country"))
                      Next
                      ' Another year keeps the chosen country.
                      UI.MouseClick(frm.obAustria)
                      UI.MouseClick(frm.obYear3)
                      countries.Add(GetSetting("DranoNia", "XlJahresplan", "Country"))
                  End Sub)
        Assert.Equal({"obAustria", "obSwiss", "obGermany"}, checkedAfterClick)
        Assert.Equal({"AT", "CH", "DE", "AT"}, countries)
    End Sub

    <Fact>
    Public Sub Options_NextGradientButtonTurnsTheAngleBy45AndShowsIt()
        Dim angles As New List(Of String)
        InOptions(Sub(frm)
                      ' The stand-in shows the list's button specs as buttons inside it: "<", the angle, ">".
                      Dim buttons = frm.ucCommonOptions.clGradients.Controls.OfType(Of Button)()
                      ' The one button that is neither arrow shows the current angle.
                      Dim angle = buttons.Single(Function(b) b.Text <> "<" AndAlso b.Text <> ">")
                      angles.Add(angle.Text)
                      ' ">" turns the angle by 45, from -135 to -90, and both the saved setting
                      ' and the shown text follow.
                      UI.MouseClick(buttons.Single(Function(b) b.Text = ">"))
                      angles.Add(GetSetting("DranoNia", "XlJahresplan", "GradientAngle"))
                      angles.Add(angle.Text)
                  End Sub)
        Assert.Equal({"-135", "-90", "-90"}, angles)
    End Sub

    <Fact>
    Public Sub Dialog_TransparentButtonTogglesTheOpacity()
        Dim opacities As New List(Of Double)
        InOptions(Sub(frm)
                      ' The dialog's one button spec, shown by the stand-in at the form's top right.
                      Dim transparent = frm.Controls.OfType(Of Button)().Single()
                      For i = 1 To 2
                          UI.MouseClick(transparent)
                          opacities.Add(frm.Opacity)
                      Next
                  End Sub)
        Assert.Equal({0.25, 1.0}, opacities)
    End Sub

    <Fact>
    Public Sub LicenceDialog_CopiesTheLicenceFileButCannotVerifyIt()
        ' A dummy licence file in a fresh folder, named as the copied file must be named in the
        ' data folder.
        Dim licence = Path.Combine(UI.NewFolder(), "obvato xl-jahresplan.lic")
        File.WriteAllText(licence, "Lizenz")
        Dim texts As New List(Of String)
        Dim dialogs = UI.Run(Sub(d)
                                 d.OnDialog = Sub(f)
                                                  Dim dlg = TryCast(f, frmLicense)
                                                  If dlg Is Nothing Then Return
                                                  UI.InDialog(d, f, Sub()
                                                                     ' The label reads "Installation" both before and
                                                                     ' after the file is read in, because it cannot be
                                                                     ' verified.
                                                                     texts.Add(dlg.lblLicense.Text)
                                                                     ' Queued as the file for the read button to receive;
                                                                     ' after the click it must have been copied into the
                                                                     ' data folder.
                                                                     d.Files.Enqueue(licence)
                                                                     dlg.btnReadLicense.PerformClick()
                                                                     Assert.True(File.Exists(AppDataPath() & "obvato xl-jahresplan.lic"))
                                                                     texts.Add(dlg.lblLicense.Text)
                                                                     ' Clicking the first flag switches the dialog's
                                                                     ' language, so the done button then reads "Cancel".
                                                                     UI.Click(dlg.imgFlag_1)
                                                                     texts.Add(dlg.btnDone.Text)
                                                                 End Sub)
                                              End Sub
                                 ' Connecting shows the licence dialog, which the handler above
                                 ' drives before Disconnect runs.
                                 Connect().Disconnect()
                             End Sub)
        Assert.Equal({"Installation", "Installation", "Cancel"}, texts)
        ' The content is no valid licence, so verification fails with this message and the licence
        ' type stays -1.
        Assert.Contains("Lizenz kann nicht verifiziert werden!", dialogs.Seen)
        Assert.Equal(-1, LICInfos.intLicType)
    End Sub

    <Fact>
    Public Sub LogButtons_ShowTheLogInNotepadAndTheDataFolderInExplorer()
        ' A bin folder two levels above the program folder is put ahead of PATH and restored in
        ' Finally; the expected command lines name programs in it.
        Dim bin = Path.GetFullPath(Path.Combine(UI.ProgramFolder, "..", "..", "bin"))
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
        Dim started As New List(Of String)
        Try
            ' With logging on, the help button writes the log.
            InOptions(Sub(frm)
                          UI.MouseClick(frm.ucCommonOptions.btnLOGNotepad)
                          ' Each started program is found, ended, and its command line kept, so no
                          ' window stays open.
                          started.Add(EndStartedChild("notepad.exe"))
                          UI.MouseClick(frm.ucCommonOptions.btnLOGExplorer)
                          started.Add(EndStartedChild("explorer.exe"))
                      End Sub,
                      Sub(addin)
                          ' Logging is switched on and help pressed before the dialog opens, so
                          ' the log file exists for Notepad to open.
                          DoProto = True
                          addin.rbtnHelp.PerformClick()
                      End Sub)
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
        Dim data = AppDataPath()
        ' The log lies in the data folder; Notepad gets the log's path and Explorer the folder
        ' itself.
        Assert.True(File.Exists(data & "ErrorLOG.txt"))
        Assert.Equal({Path.Combine(bin, "notepad.exe") & " " & data & "ErrorLOG.txt", Path.Combine(bin, "explorer.exe") & " " & data}, started)
    End Sub

    ''' <summary>Waits for the program that the test process has started, ends it by its id and gives its command line (program and arguments).</summary>
    Private Shared Function EndStartedChild(program As String) As String
        ' In the default tuple Args is Nothing, which means no matching child has been found yet.
        Dim child As (Id As Integer, ParentId As Integer, Args As String()) = Nothing
        UI.WaitFor(Function()
                       ' Looks for a child of this process with an argument whose file name is the
                       ' program. The search repeats on each poll until it finds one or the wait
                       ' of 10 runs out.
                       child = UI.Processes().FirstOrDefault(Function(p) p.ParentId = Process.GetCurrentProcess().Id AndAlso p.Args.Any(Function(a) Path.GetFileName(a) = program))
                       Return child.Args IsNot Nothing
                   End Function, 10)
        ' Nothing when no such child appeared.
        If child.Args Is Nothing Then Return Nothing
        UI.EndProcess(child.Id)
        ' Arguments before the program's own path are dropped, so the result starts with the
        ' program.
        Return String.Join(" ", child.Args.SkipWhile(Function(a) Path.GetFileName(a) <> program))
    End Function

End Class
