' Fills the main form with saved settings when it loads, and handles its page switching, help,
' info, license and close actions. The Load handler reads each setting with GetSetting under
' txtApp/txtSect and pushes it into a control. Where nothing is stored it falls back to defaults,
' some taken from the running Excel instance or the theme color table. A shared Startup flag is
' True for the whole of Load, and regSubs_Selecting checks it to ignore page changes that Load
' itself causes. Cancel removes any preview worksheet before closing the form.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Environment
Imports System
Imports System.Math
Imports vb = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.Win32
Imports System.Globalization.CultureInfo

Imports Microsoft
Imports Microsoft.VisualBasic.CallType
Imports AddinExpress.MSO

Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator

Imports PelveDex.modExcel
Imports PelveDex.modZenroRel
Imports PelveDex.modKrypton
Imports PelveDex.modXlJahresplan

Partial Public Class frmMain
    Inherits KryptonForm

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim IFC As System.Drawing.Text.InstalledFontCollection
        Dim FontFamily As System.Drawing.FontFamily
        Dim idx As Integer, ddx As Integer, FormWidth As Integer
        Dim arrTPs(-1) As KryptonHeaderGroup
        Dim Holidays As Object = Nothing
        Dim objSheet As Excel.Worksheet

        ' Any failing step is skipped and loading goes on, so a bad stored value (for example an
        ' out-of-range index) just leaves that control at its designer state.
        On Error Resume Next
        ' Cleared again at the end of Load; because errors resume, that reset is still reached
        ' after a failing step.
        Startup = True

        SetFormOptics(Me, KryptonManager, Me.pnlMain, arrTPs)

        ' The title is split at its last space: the part before it becomes the caption and the
        ' rest goes to TextExtra. For example, "A B C" gives caption "A B" and TextExtra "C".
        Me.Text = vb.Left(txtTitel, InStrRev(txtTitel, " ") - 1)
        TextExtra = Mid(txtTitel, InStrRev(txtTitel, " ") + 1)
        ' arrTPs starts empty; whatever SetFormOptics has put into it is passed on to the options
        ' control.
        Me.ucCommonOptions.theTaskpanes = arrTPs

        ' The tab control spans the panel, with equal gaps on both sides plus its left margin.
        regMain.Width = pnlMain.Width - (regMain.Left * 2) - regMain.Margin.Left
        ' The height runs down to the logo's top, less two top margins.
        idx = (picLogo.Top - regMain.Top) - (regMain.Margin.Top * 2)
        regMain.Height = idx
        ' Despite its name, FormWidth is the gap right of btnCancel. It is reused as the bottom
        ' margin. For example, a panel 600 wide and a button at 500 with width 80 give 20, so the
        ' form ends 20 pixels below the button plus caption and border.
        FormWidth = pnlMain.Width - (btnCancel.Left + btnCancel.Width)
        Me.Height = btnCancel.Top + btnCancel.Height + FormWidth + SystemInformation.CaptionHeight + SystemInformation.BorderSize.Height

        With regMain
            If pgJahresplan.Visible Then .SelectedPage = pgJahresplan
            ' Called directly so that btnDoIt and the cancel caption match the chosen page before
            ' any user switch.
            Call regMain_SelectedPageChanged(Nothing, Nothing)
        End With

        With regSubs
            .SelectedPage = pgSubMain
        End With

        ' Gradients are offered only when GetApplicationVersion reports above 11; the stored flag
        ' is masked the same way below.
        cbGradients.Enabled = GetApplicationVersion() > 11
        btnPreview.Visible = False

        ' The options cover this year and the next two. The middle one is preselected, and
        ' CurrYear is set to match, so in 2024 the options read 2024/2025/2026 and CurrYear is
        ' 2025.
        obYear1.Text = Year(Now)
        obYear2.Text = Year(Now) + 1
        obYear3.Text = Year(Now) + 2
        obYear2.Checked = True

        With clYearOther
            .Items.Clear()
            ' Twenty entries, from the current year through nineteen years ahead.
            For ddx = 0 To 19
                li = New KryptonListItem((Year(Now) + ddx).ToString)
                .Items.Add(li)
            Next
            .Text = Year(Now).ToString
        End With
        CurrYear = Year(Now) + 1

        Call GetThemeColors()

        Dim Schema As String = GetSetting(txtApp, txtSect, "Schema", "10")
        ' The stored text goes through Val, then CByte, and is used as the first index into
        ' arrTColors; column 1 holds the main color.
        ThemeMainIdx = CByte(Val(Schema))
        ThemeMainColor = arrTColors(ThemeMainIdx, 1).clrRGB
        Call UpdateThemeColorControls()

        IFC = New System.Drawing.Text.InstalledFontCollection
        Me.clBaseFont.Items.Clear()
        Me.clHeadingFont.Items.Clear()
        Me.clEntryFont.Items.Clear()
        ' Only the base list is filled directly; cloning gives all three font lists the same
        ' entries.
        For Each FontFamily In IFC.Families
            Me.clBaseFont.Items.Add(FontFamily.Name)
        Next
        CloneComboBox(Me.clBaseFont, Me.clHeadingFont)
        CloneComboBox(Me.clBaseFont, Me.clEntryFont)

        ' With no stored base font, the font of cell A1 in the running Excel is used.
        Me.clBaseFont.Text = GetSetting(txtApp, txtSect, "BaseFont", gobjExcel.Range("A1").Font.Name)
        Me.clHeadingFont.Text = GetSetting(txtApp, txtSect, "HeadingFont", "Tahoma")
        Me.clEntryFont.Text = GetSetting(txtApp, txtSect, "EntryFont", "Tahoma")

        With clHeadingSize
            .Items.Clear()
            .Items.Add("8")
            .Items.Add("9")
            .Items.Add("10")
            .Items.Add("11")
            .Items.Add("12")
            .Items.Add("14")
            .Items.Add("16")
            .Items.Add("18")
            ' The setting stores a list index, not a point size: the default "5" selects "14".
            .SelectedIndex = Val(GetSetting(txtApp, txtSect, "HeadingSize", "5"))
        End With

        With clEntrySize
            .Items.Clear()
            .Items.Add("6")
            .Items.Add("7")
            .Items.Add("8")
            .Items.Add("9")
            .Items.Add("10")
            .Items.Add("11")
            ' Index again: the default "2" selects "8".
            .SelectedIndex = Val(GetSetting(txtApp, txtSect, "EntrySize", "2"))
        End With

        ' The stored value is a control name; any value other than "obVertical" selects
        ' horizontal.
        With GetSetting(txtApp, txtSect, "Orientation", "obVertical")
            If .ToString = "obVertical" Then
                obVertical.Checked = True
            Else
                obHorizontal.Checked = True
            End If
        End With

        With GetSetting(txtApp, txtSect, "MonthShort", "0")
            ' Flags are stored as "1"/"0", and anything other than "1" leaves the box unchecked.
            cbMonatKurz.Checked = (.ToString = "1")
        End With

        With GetSetting(txtApp, txtSect, "WithKWs", "0")
            cbKWs.Checked = (.ToString = "1")
        End With

        With GetSetting(txtApp, txtSect, "DatesInCells", "1")
            cbDatesInCells.Checked = (.ToString = "1")
        End With

        With GetSetting(txtApp, txtSect, "DoGradients", "1")
            ' Both conditions must hold, so a stored "1" stays unchecked on application versions
            ' 11 and below.
            cbGradients.Checked = (.ToString = "1") And GetApplicationVersion() > 11
        End With

        With GetSetting(txtApp, txtSect, "SheetName", "Jahresplan " & (Year(Now) + 1).ToString)
            txtSheetName.Text = .ToString
        End With

        With lstInsertSheets
            .Items.Clear()
            ' Without an active workbook the list stays empty and nothing is selected.
            If Not gobjExcel.ActiveWorkbook Is Nothing Then
                ' 1.Position
                .Items.Add(IIf(CurrLang = modZenroRel.elDeutsch, "Am Anfang vor ", "At the begining prior to ") & gobjExcel.ActiveWorkbook.Sheets(1).Name)
                ' alle Folgepositionen instrukieren
                For Each objSheet In gobjExcel.ActiveWorkbook.Sheets
                    ' Entry 0 means before the first sheet, and entry n means after sheet n. For
                    ' sheets A and B the list is "before A", "after A", "after B … at the end".
                    .Items.Add(IIf(CurrLang = modZenroRel.elDeutsch, "Nach ", "Next to ") & objSheet.Name)
                Next
                ' The last "after" entry also gets the end-of-workbook wording.
                .Items(.Items.Count - 1) = .Items(.Items.Count - 1) & " " & _
                IIf(CurrLang = modZenroRel.elDeutsch, " ans Ende", " at the end")
                .SelectedIndex = 0
            End If
        End With

        With GetSetting(txtApp, txtSect, "TabColor", QBColor(15))
            ' Colors are stored as OLE color numbers, read back through Val and
            ' ColorTranslator.FromOle.
            frTabColorSample.StateCommon.Back.Color1 = ColorTranslator.FromOle(Val(.ToString))
        End With

        With GetSetting(txtApp, txtSect, "WithHeading", "1")
            cbHeading.Checked = (.ToString = "1")
        End With

        With GetSetting(txtApp, txtSect, "HeadingText", "Jahresplan " & (Year(Now) + 1).ToString)
            txtHeading.Text = .ToString
        End With

        With GetSetting(txtApp, txtSect, "HeadingCellFore", QBColor(0))
            lblHeadingCell.ForeColor = ColorTranslator.FromOle(Val(.ToString))
        End With

        With GetSetting(txtApp, txtSect, "HeadingCellBack", ThemeMainColor)
            frHeadingSample.StateCommon.Back.Color1 = ColorTranslator.FromOle(Val(.ToString))
            ' With gradients on, the sample fades to white; otherwise both colors match, giving a
            ' flat fill.
            frHeadingSample.StateCommon.Back.Color2 = IIf(cbGradients.Checked, Color.White, frHeadingSample.StateCommon.Back.Color1)
        End With

        With GetSetting(txtApp, txtSect, "HeadingBold", 0)
            cbHeadingBold.Checked = (.ToString = "1")
            ' The style handler is run after Checked is set so the restored bold state takes
            ' effect as it would after a click; the same pattern follows for each style box.
            cbBIU_Click(Me.cbHeadingBold, Nothing)
        End With

        With GetSetting(txtApp, txtSect, "HeadingItalic", 0)
            cbHeadingItalic.Checked = (.ToString = "1")
            cbBIU_Click(Me.cbHeadingItalic, Nothing)
        End With

        With GetSetting(txtApp, txtSect, "HeadingUnderline", 0)
            cbHeadingUnderline.Checked = (.ToString = "1")
            cbBIU_Click(Me.cbHeadingUnderline, Nothing)
        End With

        With GetSetting(txtApp, txtSect, "WithRedLetterDays", "0")
            cbFeiertage.Checked = (.ToString = "1")
        End With

        With GetSetting(txtApp, txtSect, "EntryBold", 0)
            cbEntryBold.Checked = (.ToString = "1")
            cbBIU_Click(Me.cbEntryBold, Nothing)
        End With

        With GetSetting(txtApp, txtSect, "EntryItalic", 0)
            cbEntryItalic.Checked = (.ToString = "1")
            cbBIU_Click(Me.cbEntryItalic, Nothing)
        End With

        With GetSetting(txtApp, txtSect, "EntryUnderline", 0)
            cbEntryUnderline.Checked = (.ToString = "1")
            cbBIU_Click(Me.cbEntryUnderline, Nothing)
        End With

        With GetSetting(txtApp, txtSect, "EntryCellFore", QBColor(0))
            lblEntryCell.ForeColor = ColorTranslator.FromOle(Val(.ToString))
        End With

        With GetSetting(txtApp, txtSect, "EntryCellBack", ColorTranslator.ToOle(Color.LightYellow))
            lblEntryCell.BackColor = ColorTranslator.FromOle(Val(.ToString))
        End With

        With GetSetting(txtApp, txtSect, "MarkHolidays", "0")
            cbFerien.Checked = (.ToString = "1")
        End With

        ' The default holiday shading comes from column 4 of the chosen theme row.
        With GetSetting(txtApp, txtSect, "HolidayCellBack", arrTColors(ThemeMainIdx, 4).clrRGB)
            lblHolidaysCell.BackColor = ColorTranslator.FromOle(Val(.ToString))
        End With

        With GetSetting(txtApp, txtSect, "MarkDays", "Sa, So")
            ' The page icon shows checked when any weekday is stored and unchecked for an empty
            ' setting.
            pgSubSpecialDays.ImageSmall = IIf(.ToString = "", My.Resources.Unchecked, My.Resources.Checked)
            Holidays = Split(.ToString, ",")
        End With

        ' Each comma-separated token is trimmed and compared with the two-letter weekday codes.
        ' Unknown tokens are ignored, and boxes are only ever checked here, never cleared. The
        ' default "Sa, So" checks cbSa and cbSo.
        For ddx = 0 To UBound(Holidays)
            If Trim(Holidays(ddx)) = "Mo" Then
                cbMo.Checked = True
            End If
            If Trim(Holidays(ddx)) = "Di" Then
                cbDi.Checked = True
            End If
            If Trim(Holidays(ddx)) = "Mi" Then
                cbMi.Checked = True
            End If
            If Trim(Holidays(ddx)) = "Do" Then
                cbDo.Checked = True
            End If
            If Trim(Holidays(ddx)) = "Fr" Then
                cbFr.Checked = True
            End If
            If Trim(Holidays(ddx)) = "Sa" Then
                cbSa.Checked = True
            End If
            If Trim(Holidays(ddx)) = "So" Then
                cbSo.Checked = True
            End If
        Next ddx

        With GetSetting(txtApp, txtSect, "SaBold", "1")
            cbSaBold.Checked = (.ToString = "1")
            cbBIU_Click(Me.cbSaBold, Nothing)
        End With

        With GetSetting(txtApp, txtSect, "SoBold", "1")
            cbSoBold.Checked = (.ToString = "1")
            cbBIU_Click(Me.cbSoBold, Nothing)
        End With

        With GetSetting(txtApp, txtSect, "SaCellFore", QBColor(12))
            lblSaCell.ForeColor = ColorTranslator.FromOle(Val(.ToString))
        End With

        With GetSetting(txtApp, txtSect, "SoCellFore", QBColor(12))
            lblSoCell.ForeColor = ColorTranslator.FromOle(Val(.ToString))
        End With

        With GetSetting(txtApp, txtSect, "SaCellBack", RGB(224, 224, 224))
            lblSaCell.BackColor = ColorTranslator.FromOle(Val(.ToString))
        End With

        With GetSetting(txtApp, txtSect, "SoCellBack", ColorTranslator.ToOle(Color.Silver))
            lblSoCell.BackColor = ColorTranslator.FromOle(Val(.ToString))
        End With

        With GetSetting(txtApp, txtSect, "MoFrCellFore", QBColor(12))
            lblMoFrCell.ForeColor = ColorTranslator.FromOle(Val(.ToString))
        End With

        With GetSetting(txtApp, txtSect, "MoFrCellBack", ColorTranslator.ToOle(Color.Silver))
            lblMoFrCell.BackColor = ColorTranslator.FromOle(Val(.ToString))
        End With

        ' Only DE, AT and CH are recognized; any other stored code leaves all three country
        ' options as they are.
        Dim countryModeString As String = GetSetting(txtApp, txtSect, "Country", "DE")
        If countryModeString = "DE" Then
            obGermany.Checked = True
        ElseIf countryModeString = "AT" Then
            obAustria.Checked = True
        ElseIf countryModeString = "CH" Then
            obSwiss.Checked = True
        End If

        ' The current clBundesland text is the default, so with no stored value the box keeps what
        ' it already shows.
        Dim subcountryString = GetSetting(txtApp, txtSect, "SubCountry", clBundesland.Text)
        clBundesland.Text = subcountryString

        IFC = Nothing

        FontFamily = Nothing

        ' Runs once every control holds its restored value, with Startup still True.
        RecordSettings()

        System.Windows.Forms.Cursor.Current = Cursors.Default
        Startup = False

    End Sub

    Private Sub regSubs_Selecting(ByVal sender As Object, ByVal e As ComponentFactory.Krypton.Navigator.KryptonPageCancelEventArgs) Handles regSubs.Selecting

        ' While Load is running, page selection is ignored.
        If Startup Then
            Exit Sub
        End If

        ' No branch sets e.Cancel, so every selection goes through.
        If e.Item Is pgSubMain Then

        ElseIf e.Item Is pgSubInsertTab Then

        ElseIf e.Item Is pgSubRedLetterDays Then

        ElseIf e.Item Is pgSubHolidays Then

        ElseIf e.Item Is pgSubSpecialDays Then

        ElseIf e.Item Is pgSubHeading Then

        End If

    End Sub

    Private Sub regMain_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles regMain.SelectedPageChanged
        On Error Resume Next
        ' btnDoIt appears only on the Jahresplan page, where the cancel button reads "Abbrechen".
        ' On every other page it reads "Schließen", whatever CurrLang is.
        btnDoIt.Visible = regMain.SelectedPage Is pgJahresplan
        btnCancel.Text = IIf(regMain.SelectedPage Is pgJahresplan, "Abbrechen", "Schließen")
    End Sub

    Private Sub picLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLogo.Click
        ' Opens the catalog page, with the application name as the anchor.
        Call runURL("http://www.shop.example/katalog#" & GetApplicationName())
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Call modZenroRel.ShowHelp()
    End Sub

    Private Sub btnInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        Call modZenroRel.ShowInfo()
    End Sub

    Private Sub btnLicense_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLicense.Click
        On Error Resume Next

        ' After the license dialog the title is read again and assigned whole, without the
        ' last-space split used in Load.
        frmLICCheck.ShowDialog()
        Call GetTitleText()
        Me.Text = txtTitel
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next

        ' A preview sheet left from an earlier preview is removed before closing.
        If Not wsPreview Is Nothing Then
            Dim dispAlerts As Boolean = gobjExcel.DisplayAlerts
            ' Alerts are turned off so Excel does not ask for delete confirmation, then set back
            ' to their previous state.
            gobjExcel.DisplayAlerts = False
            wsPreview.Delete()
            gobjExcel.DisplayAlerts = dispAlerts
            ' The reference is cleared so later code finds no preview; because errors resume, the
            ' form still closes if the delete fails.
            wsPreview = Nothing
        End If
        Me.Close()
    End Sub

End Class
