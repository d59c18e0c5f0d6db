' Event handlers for the main form's ribbon controls: they update the sample labels and frames,
' save each choice with SaveSetting under txtApp and txtSect, and rebuild the Excel preview
' through FillSheet when btnPreview is checked. Many handlers read the Startup flag, so while it
' is set they still apply values to the controls but do not write settings back. Year handlers set
' CurrYear first and then call obGermany_CheckedChanged, which reloads the holiday data for the
' checked country and that year. Shared handlers pick their branch by comparing sender with each
' control, and Option Strict Off lets them read sender.Text, sender.Checked and sender.Name
' through late binding.
Option Strict Off
Option Explicit On
imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmMain
    Inherits KryptonForm

#Region "Control event procedures"

#Region "Top ribbon"

    ''' <summary>
    ''' Switches the form between fully opaque and a quarter opacity; any opacity other than exactly
    ''' 1 goes back to 1.
    ''' </summary>
    Private Sub btnTransparent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTransparent.Click
        'On Error Resume Next
        If Me.Opacity = 1 Then
			Me.Opacity = 0.25
		Else
			Me.Opacity = 1
		End If
	End Sub

	''' <summary>
	''' The quick-info flag turns the form's tooltip component on or off, and
	''' AllowButtonSpecToolTips is set to False in both cases.
	''' </summary>
	Private Sub ucCommonOptions_QuickInfoStateChanged(blnFlag As Boolean) Handles ucCommonOptions.ucCO_QuickInfoStateChanged
        'On Error Resume Next
        ttForm.Active = blnFlag
        AllowButtonSpecToolTips = False
    End Sub

    ''' <summary>
    ''' Applies the palette mode chosen in the common options to regSubs and redraws it so the
    ''' change shows at once.
    ''' </summary>
    Private Sub ucCommonOptions_ucCO_TaskPalChanged(ByVal pm As PaletteMode) Handles ucCommonOptions.ucCO_TaskPalChanged
        'On Error Resume Next
        regSubs.PaletteMode = pm
        regSubs.Refresh()
    End Sub

#End Region 'Top ribbon

# Region "rgLTCal"

    ''' <summary>
    ''' One handler for all four year buttons; it does not test sender.Checked, so the caption and
    ''' year come from whichever button raised the event.
    ''' </summary>
    Private Sub obYear1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles obYear1.CheckedChanged, obYear2.CheckedChanged, obYear3.CheckedChanged, obYearOther.CheckedChanged
		'On Error Resume Next
		clYearOther.Enabled = sender Is obYearOther
		' The fourth button has no year in its caption: its year is the one its list shows.
		Dim strYear As String = IIf(sender Is obYearOther, clYearOther.Text, sender.Text)
		' Sheet name and heading always get the same text, e.g. "Jahresplan 2025".
		Dim str As String = "Jahresplan " & strYear
		txtSheetName.Text = str
		txtHeading.Text = str
		' Val reads the leading number of the year's text, e.g. "2025" gives 2025.
		CurrYear = Val(strYear)
		' Runs after CurrYear is set because the country handler passes CurrYear to
		' FeiertageLaden; swapping these two lines would load the holidays of the old year.
		obGermany_CheckedChanged(obGermany, Nothing)
		' The preview is rebuilt only while the preview button is checked; otherwise the new year
		' only takes effect later.
		If btnPreview.Checked = ButtonCheckState.Checked Then
			FillSheet(eUpdateMode.umAlles)
		End If
	End Sub

	''' <summary>
	''' Changes made while Startup is set, such as filling the list from settings, are ignored;
	''' unlike the year buttons, this path does not rebuild the preview.
	''' </summary>
	Private Sub clYearOther_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles clYearOther.SelectedIndexChanged
		If Startup Then Exit Sub
		'On Error Resume Next
		Dim str As String = "Jahresplan " & clYearOther.Text
		txtSheetName.Text = str
		txtHeading.Text = str
		CurrYear = Val(clYearOther.Text)
		obGermany_CheckedChanged(obGermany, Nothing)
	End Sub

	''' <summary>
	''' Both orientation buttons share this handler; leaving early for the unchecked button means
	''' only the newly checked one saves its control name, e.g. "obVertical", as the orientation.
	''' </summary>
	Private Sub obVertical_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles obHorizontal.CheckedChanged, obVertical.CheckedChanged
		If Startup Or sender.Checked = False Then Exit Sub
		SaveSetting(txtApp, txtSect, "Orientation", sender.Name)
		If btnPreview.Checked = ButtonCheckState.Checked Then
			FillSheet(eUpdateMode.umAlles)
		End If
	End Sub

	''' <summary>
	''' Land is taken from the first checked button in the order DE, AT, CH; if none is checked it
	''' stays "" and that empty code is passed to both loaders.
	''' </summary>
	Private Sub obGermany_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles obAustria.CheckedChanged, obGermany.CheckedChanged, obSwiss.CheckedChanged
		Dim idx As Integer, i As Integer
		Dim lstFound As Boolean
		Dim Bundesland As String = ""
		Dim Land As String = ""
		'On Error Resume Next
		If obGermany.Checked Then
			Land = "DE"
		ElseIf obAustria.Checked Then
			Land = "AT"
		ElseIf obSwiss.Checked Then
			Land = "CH"
		End If
		' The loop below reads arrFerien from 1 to cntFerien right after this call, so the holiday
		' data must be loaded before the state list is rebuilt.
		FerienLaden(Land)
		FeiertageLaden(Land, CurrYear)
		' Builds a list of distinct state names in the order they first appear in arrFerien, using
		' a linear search of the items added so far; e.g. entries BY, BY, BE give the items BY,
		' BE.
		With clBundesland
			.Items.Clear()
			For idx = 1 To cntFerien
				Bundesland = arrFerien(idx).Bundesland
				lstFound = False
				For i = 0 To .Items.Count - 1
					If .Items(i).ToString = Bundesland Then
						lstFound = True
						Exit For
					End If
				Next
				If Not lstFound Then
					li = New KryptonListItem(Bundesland)
					.Items.Add(li)
				End If
			Next
			' The last state is stored per country, under keys such as "DE/SubCountry", so each
			' country keeps its own selection.
			Bundesland = GetSetting(txtApp, txtSect, Land & "/SubCountry", "")
			If Bundesland <> "" Then
				.Text = Bundesland
			Else
				' With no saved state, the first item in the list is selected.
				.SelectedIndex = 0
			End If
		End With
		' At startup the country comes from the settings, so it is not written back. Only the
		' newly checked button writes it; the year handlers pass obGermany whatever is checked.
		If Startup OrElse Not sender.Checked Then
			' nothing
		Else
			' Saves the two-letter code that matches the button which raised the event.
			If sender Is obGermany Then
				SaveSetting(txtApp, txtSect, "Country", "DE")
			ElseIf sender Is obAustria Then
				SaveSetting(txtApp, txtSect, "Country", "AT")
			ElseIf sender Is obSwiss Then
				SaveSetting(txtApp, txtSect, "Country", "CH")
			End If
		End If
	End Sub

	Private Sub lstInsertSheets_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstInsertSheets.SelectedIndexChanged
		'On Error Resume Next
		Dim sIdx As Integer = lstInsertSheets.SelectedIndex
		' List positions 0 and 1 both select the first sheet; any other position n selects sheet n
		' of the active workbook, e.g. position 3 selects the third sheet.
		If sIdx = 0 Or sIdx = 1 Then
			gobjExcel.ActiveWorkbook.Sheets(1).Select()
		Else
			gobjExcel.ActiveWorkbook.Sheets(sIdx).Select()
		End If
	End Sub

# End Region 'rgLTCal

# Region "rgTextCos"

#Region "Choose Color"

	''' <summary>
	''' One handler serves twelve color buttons: it preselects the current color of the matching
	''' sample, shows the dialog and, on OK, updates that sample and saves the color.
	''' </summary>
	Private Sub btnChooseColor_Click(sender As System.Object, e As System.EventArgs) Handles btnChooseEntryBackcolor.Click, btnChooseEntryTextcolor.Click, btnChooseHeadingBackcolor.Click, btnChooseHeadingTextcolor.Click, btnChooseHolidaysBackcolor.Click, btnChooseTabColor.Click, btnChooseColorSoBack.Click, btnChooseColorSaBack.Click, btnChooseColorSaText.Click, btnChooseColorSoText.Click, btnChooseColorMoFrText.Click, btnChooseColorMoFrBack.Click
		'On Error Resume Next
		Dim dlg As System.Windows.Forms.ColorDialog = ColorDialog
		With dlg
			' The six custom color slots of the dialog are filled with columns 1 to 6 of the theme
			' row ThemeMainIdx.
			.CustomColors = {
							 	arrTColors(ThemeMainIdx, 1).clrRGB,
								arrTColors(ThemeMainIdx, 2).clrRGB,
								arrTColors(ThemeMainIdx, 3).clrRGB,
								arrTColors(ThemeMainIdx, 4).clrRGB,
								arrTColors(ThemeMainIdx, 5).clrRGB,
								arrTColors(ThemeMainIdx, 6).clrRGB
							}
		End With
		' Each button starts the dialog on the color its sample currently shows, so pressing OK
		' without a change saves the same color again.
		If sender.Equals(btnChooseTabColor) Then
			dlg.Color = frTabColorSample.StateCommon.Back.Color1
		ElseIf sender.Equals(btnChooseHeadingTextcolor) Then
			dlg.Color = lblHeadingCell.ForeColor
		ElseIf sender.Equals(btnChooseHeadingBackcolor) Then
			dlg.Color = frHeadingSample.StateCommon.Back.Color1
		ElseIf sender.Equals(btnChooseEntryTextcolor) Then
			dlg.Color = lblEntryCell.ForeColor
		ElseIf sender.Equals(btnChooseEntryBackcolor) Then
			dlg.Color = lblEntryCell.BackColor
		ElseIf sender.Equals(btnChooseHolidaysBackcolor) Then
			dlg.Color = lblHolidaysCell.BackColor
		ElseIf sender.Equals(btnChooseColorSaText) Then
			dlg.Color = lblSaCell.ForeColor
		ElseIf sender.Equals(btnChooseColorSaBack) Then
			dlg.Color = lblSaCell.BackColor
		ElseIf sender.Equals(btnChooseColorSoText) Then
			dlg.Color = lblSoCell.ForeColor
		ElseIf sender.Equals(btnChooseColorSoBack) Then
			dlg.Color = lblSoCell.BackColor
		ElseIf sender.Equals(btnChooseColorMoFrText) Then
			dlg.Color = lblMoFrCell.ForeColor
		ElseIf sender.Equals(btnChooseColorMoFrBack) Then
			dlg.Color = lblMoFrCell.BackColor
		End If
		' If the dialog is cancelled, the samples and settings stay unchanged.
		If dlg.ShowDialog() = DialogResult.OK Then
			If sender.Equals(btnChooseTabColor) Then
				frTabColorSample.StateCommon.Back.Color1 = dlg.Color
				' ToOle stores the color as an OLE color integer, which is also what Excel's
				' Tab.Color takes; pure red (255, 0, 0) gives 255.
				SaveSetting(txtApp, txtSect, "TabColor", System.Drawing.ColorTranslator.ToOle(dlg.Color))
				If btnPreview.Checked = ButtonCheckState.Checked Then ' update new TabColor in preview
					' Only the tab color is pushed into the open preview right away; the other
					' colors are only shown in the samples and saved.
					gobjExcel.ActiveSheet.Tab.Color = System.Drawing.ColorTranslator.ToOle(dlg.Color)
				End If
			ElseIf sender.Equals(btnChooseHeadingTextcolor) Then 'Textcolor
				lblHeadingCell.ForeColor = dlg.Color
				SaveSetting(txtApp, txtSect, "HeadingCellFore", System.Drawing.ColorTranslator.ToOle(dlg.Color))
			ElseIf sender.Equals(btnChooseHeadingBackcolor) Then
				frHeadingSample.StateCommon.Back.Color1 = dlg.Color
				' Without gradients, both ends of the heading frame get the chosen color so it
				' looks flat; with gradients its second color is left as it was.
				If Not cbGradients.Checked Then frHeadingSample.StateCommon.Back.Color2 = dlg.Color
				SaveSetting(txtApp, txtSect, "HeadingCellBack", System.Drawing.ColorTranslator.ToOle(dlg.Color))
			ElseIf sender.Equals(btnChooseEntryTextcolor) Then
				lblEntryCell.ForeColor = dlg.Color
				SaveSetting(txtApp, txtSect, "EntryCellFore", System.Drawing.ColorTranslator.ToOle(dlg.Color))
			ElseIf sender.Equals(btnChooseEntryBackcolor) Then
				lblEntryCell.BackColor = dlg.Color
				SaveSetting(txtApp, txtSect, "EntryCellBack", System.Drawing.ColorTranslator.ToOle(dlg.Color))
			ElseIf sender.Equals(btnChooseHolidaysBackcolor) Then
				lblHolidaysCell.BackColor = dlg.Color
				SaveSetting(txtApp, txtSect, "HolidayCellBack", System.Drawing.ColorTranslator.ToOle(dlg.Color))
			ElseIf sender.Equals(btnChooseColorSaText) Then
				lblSaCell.ForeColor = dlg.Color
				SaveSetting(txtApp, txtSect, "SaCellFore", System.Drawing.ColorTranslator.ToOle(dlg.Color))
			ElseIf sender.Equals(btnChooseColorSaBack) Then
				lblSaCell.BackColor = dlg.Color
				SaveSetting(txtApp, txtSect, "SaCellBack", System.Drawing.ColorTranslator.ToOle(dlg.Color))
			ElseIf sender.Equals(btnChooseColorSoText) Then
				lblSoCell.ForeColor = dlg.Color
				SaveSetting(txtApp, txtSect, "SoCellFore", System.Drawing.ColorTranslator.ToOle(dlg.Color))
			ElseIf sender.Equals(btnChooseColorSoBack) Then
				lblSoCell.BackColor = dlg.Color
				SaveSetting(txtApp, txtSect, "SoCellBack", System.Drawing.ColorTranslator.ToOle(dlg.Color))
			ElseIf sender.Equals(btnChooseColorMoFrText) Then
				lblMoFrCell.ForeColor = dlg.Color
				SaveSetting(txtApp, txtSect, "MoFrCellFore", System.Drawing.ColorTranslator.ToOle(dlg.Color))
			ElseIf sender.Equals(btnChooseColorMoFrBack) Then
				lblMoFrCell.BackColor = dlg.Color
				SaveSetting(txtApp, txtSect, "MoFrCellBack", System.Drawing.ColorTranslator.ToOle(dlg.Color))
			End If
		End If
		' Only the local reference is cleared; the form's ColorDialog stays in place for the next
		' call.
		dlg = Nothing
	End Sub

# End Region 'Choose Color

# Region "Choose Font"

	Private Sub clFont_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles clEntryFont.SelectedIndexChanged, clHeadingFont.SelectedIndexChanged, clBaseFont.SelectedIndexChanged
		' fNew is always built from the base font list, using the size and style of the base
		' sample, even when the event comes from the heading or entry list.
		Dim fNew As New Drawing.Font(clBaseFont.Text, lblBaseFontCell.Font.Size, lblBaseFontCell.Font.Style)
		'On Error Resume Next
		If sender.Equals(clBaseFont) Then
			lblBaseFontCell.Font = fNew
			If Not Startup Then
				' Setting these list texts can raise their own SelectedIndexChanged, which runs
				' this handler again for them and saves their fonts too.
				clHeadingFont.Text = clBaseFont.Text
				clEntryFont.Text = clBaseFont.Text
				' The Sa and So samples take the family and size of the new base font but keep
				' their own style, such as bold.
				lblSaCell.Font = New Drawing.Font(fNew, lblSaCell.Font.Style)
				lblSoCell.Font = New Drawing.Font(fNew, lblSoCell.Font.Style)
				SaveSetting(txtApp, txtSect, "BaseFont", clBaseFont.Text)
			End If
		ElseIf sender.Equals(clHeadingFont) Then
			' The heading and entry samples change only the font family and keep their current
			' size and style.
			lblHeadingCell.Font = New System.Drawing.Font(clHeadingFont.Text, lblHeadingCell.Font.Size, lblHeadingCell.Font.Style)
			If Not Startup Then SaveSetting(txtApp, txtSect, "HeadingFont", clHeadingFont.Text)
		Else
			lblEntryCell.Font = New System.Drawing.Font(clEntryFont.Text, lblEntryCell.Font.Size, lblEntryCell.Font.Style)
			If Not Startup Then SaveSetting(txtApp, txtSect, "EntryFont", clEntryFont.Text)
		End If
		If Not Startup And btnPreview.Checked = ButtonCheckState.Checked Then
			Dim wsCurr As Excel.Worksheet = wsPreview
			Dim rng As Excel.Range
			For Each rng In wsCurr.Range(wsCurr.Cells(1, 1), wsCurr.Cells(33, 33))
			Next
		End If
	End Sub

	''' <summary>
	''' CSng turns the size text into a number, e.g. "11" gives 11.0; the setting stores the list
	''' position (SelectedIndex), not the size itself.
	''' </summary>
	Private Sub clSize_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles clEntrySize.SelectedIndexChanged, clHeadingSize.SelectedIndexChanged
		'On Error Resume Next
		If sender.Equals(clHeadingSize) Then
			lblHeadingCell.Font = New System.Drawing.Font(clHeadingFont.Text, CSng(clHeadingSize.Text), lblHeadingCell.Font.Style)
			If Not Startup Then SaveSetting(txtApp, txtSect, "HeadingSize", clHeadingSize.SelectedIndex)
		Else
			lblEntryCell.Font = New System.Drawing.Font(clEntryFont.Text, CSng(clEntrySize.Text), lblEntryCell.Font.Style)
			If Not Startup Then SaveSetting(txtApp, txtSect, "EntrySize", clEntrySize.SelectedIndex)
		End If
	End Sub

	''' <summary>
	''' Each checkbox adds its style flag with Or or removes it with And Not; e.g. Bold|Italic (3)
	''' with bold cleared gives 3 And Not 1 = 2, which is Italic only.
	''' </summary>
	Private Sub cbBIU_Click(sender As System.Object, e As System.EventArgs) Handles cbEntryBold.Click, cbEntryItalic.Click, cbEntryUnderline.Click, cbHeadingBold.Click, cbHeadingItalic.Click, cbHeadingUnderline.Click, cbSaBold.Click, cbSoBold.Click, cbMoFrBold.Click
		Dim font1 As Drawing.Font = Nothing 'Font1 enthält den neuen Font
		'On Error Resume Next
		Dim newStatus As Boolean = sender.Checked
		If sender.Equals(cbHeadingBold) Then
			If newStatus Then
				' Heading and entry fonts are rebuilt from their font and size lists, while only
				' the style comes from the sample label.
				font1 = New System.Drawing.Font(clHeadingFont.Text, CSng(clHeadingSize.Text), lblHeadingCell.Font.Style Or FontStyle.Bold)
			Else
				font1 = New System.Drawing.Font(clHeadingFont.Text, CSng(clHeadingSize.Text), lblHeadingCell.Font.Style And Not FontStyle.Bold)
			End If
		ElseIf sender.Equals(cbHeadingItalic) Then
			If newStatus Then
				font1 = New System.Drawing.Font(clHeadingFont.Text, CSng(clHeadingSize.Text), lblHeadingCell.Font.Style Or FontStyle.Italic)
			Else
				font1 = New System.Drawing.Font(clHeadingFont.Text, CSng(clHeadingSize.Text), lblHeadingCell.Font.Style And Not FontStyle.Italic)
			End If
		ElseIf sender.Equals(cbHeadingUnderline) Then
			If newStatus Then
				font1 = New System.Drawing.Font(clHeadingFont.Text, CSng(clHeadingSize.Text), lblHeadingCell.Font.Style Or FontStyle.Underline)
			Else
				font1 = New System.Drawing.Font(clHeadingFont.Text, CSng(clHeadingSize.Text), lblHeadingCell.Font.Style And Not FontStyle.Underline)
			End If
		ElseIf sender.Equals(cbEntryBold) Then
			If newStatus Then
				font1 = New System.Drawing.Font(clEntryFont.Text, CSng(clEntrySize.Text), lblEntryCell.Font.Style Or FontStyle.Bold)
			Else
				font1 = New System.Drawing.Font(clEntryFont.Text, CSng(clEntrySize.Text), lblEntryCell.Font.Style And Not FontStyle.Bold)
			End If
		ElseIf sender.Equals(cbEntryItalic) Then
			If newStatus Then
				font1 = New System.Drawing.Font(clEntryFont.Text, CSng(clEntrySize.Text), lblEntryCell.Font.Style Or FontStyle.Italic)
			Else
				font1 = New System.Drawing.Font(clEntryFont.Text, CSng(clEntrySize.Text), lblEntryCell.Font.Style And Not FontStyle.Italic)
			End If
		ElseIf sender.Equals(cbEntryUnderline) Then
			If newStatus Then
				font1 = New System.Drawing.Font(clEntryFont.Text, CSng(clEntrySize.Text), lblEntryCell.Font.Style Or FontStyle.Underline)
			Else
				font1 = New System.Drawing.Font(clEntryFont.Text, CSng(clEntrySize.Text), lblEntryCell.Font.Style And Not FontStyle.Underline)
			End If
		ElseIf sender.Equals(cbSaBold) Then
			If newStatus Then
				font1 = New System.Drawing.Font(lblSaCell.Font.Name, lblSaCell.Font.Size, lblSaCell.Font.Style Or FontStyle.Bold)
			Else
				font1 = New System.Drawing.Font(lblSaCell.Font.Name, lblSaCell.Font.Size, lblSaCell.Font.Style And Not FontStyle.Bold)
			End If
			' The Sa, So and MoFr samples take the new font right away, because the name checks
			' below only cover Heading and Entry controls.
			lblSaCell.Font = font1
		ElseIf sender.Equals(cbSoBold) Then
			If newStatus Then
				font1 = New System.Drawing.Font(lblSoCell.Font.Name, lblSoCell.Font.Size, lblSoCell.Font.Style Or FontStyle.Bold)
			Else
				font1 = New System.Drawing.Font(lblSoCell.Font.Name, lblSoCell.Font.Size, lblSoCell.Font.Style And Not FontStyle.Bold)
			End If
			lblSoCell.Font = font1
		ElseIf sender.Equals(cbMoFrBold) Then
			If newStatus Then
				font1 = New System.Drawing.Font(lblMoFrCell.Font.Name, lblMoFrCell.Font.Size, lblMoFrCell.Font.Style Or FontStyle.Bold)
			Else
				font1 = New System.Drawing.Font(lblMoFrCell.Font.Name, lblMoFrCell.Font.Size, lblMoFrCell.Font.Style And Not FontStyle.Bold)
			End If
			lblMoFrCell.Font = font1
		End If
		' The name test sends all three heading boxes and all three entry boxes to their sample,
		' so it relies on those control names containing "Heading" or "Entry".
		If sender.Name.Contains("Heading") Then
			lblHeadingCell.Font = font1
		ElseIf sender.Name.Contains("Entry") Then
			lblEntryCell.Font = font1
		End If

		If Startup Then
			Exit Sub
		End If

		' All three flags of the affected group are saved as "1" or "0", not just the one that
		' changed, so the stored group always matches the checkboxes.
		If sender.Name.Contains("Heading") Then
			SaveSetting(txtApp, txtSect, "HeadingBold", IIf(cbHeadingBold.Checked, "1", "0"))
			SaveSetting(txtApp, txtSect, "HeadingItalic", IIf(cbHeadingItalic.Checked, "1", "0"))
			SaveSetting(txtApp, txtSect, "HeadingUnderline", IIf(cbHeadingUnderline.Checked, "1", "0"))
		ElseIf sender.Name.Contains("Entry") Then
			SaveSetting(txtApp, txtSect, "EntryBold", IIf(cbEntryBold.Checked, "1", "0"))
			SaveSetting(txtApp, txtSect, "EntryItalic", IIf(cbEntryItalic.Checked, "1", "0"))
			SaveSetting(txtApp, txtSect, "EntryUnderline", IIf(cbEntryUnderline.Checked, "1", "0"))
		ElseIf sender.Equals(cbSaBold) Then
			SaveSetting(txtApp, txtSect, "SaBold", IIf(cbSaBold.Checked, "1", "0"))
		ElseIf sender.Equals(cbSoBold) Then
			SaveSetting(txtApp, txtSect, "SoBold", IIf(cbSoBold.Checked, "1", "0"))
		ElseIf sender.Equals(cbMoFrBold) Then
			SaveSetting(txtApp, txtSect, "MoFrBold", IIf(cbMoFrBold.Checked, "1", "0"))
		End If
	End Sub

# End Region 'Choose Font

# End Region 'rgTextCos

# Region "rgMore"

	Private Sub cbKWs_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbKWs.CheckedChanged
		If Startup Then Exit Sub
		' Stored as "1" or "0"; the preview is refreshed with umKWs instead of the umAlles mode
		' used elsewhere.
		SaveSetting(txtApp, txtSect, "WithKWs", IIf(cbKWs.Checked, "1", "0"))
		If btnPreview.Checked = ButtonCheckState.Checked Then
			FillSheet(eUpdateMode.umKWs)
		End If
	End Sub

	Private Sub cbDatesInCells_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbDatesInCells.CheckedChanged
		If Startup Then Exit Sub
		' Saves the option and rebuilds the whole preview with umAlles when the preview is on.
		SaveSetting(txtApp, txtSect, "DatesInCells", IIf(cbDatesInCells.Checked, "1", "0"))
		If btnPreview.Checked = ButtonCheckState.Checked Then
			FillSheet(eUpdateMode.umAlles)
		End If
	End Sub

	Private Sub cbHeading_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbHeading.CheckedChanged
		' The heading checkbox turns all other controls in its parent container on or off and
		' shows the matching image on pgSubHeading.
		Dim ctl As Control
		'On Error Resume Next
		pgSubHeading.ImageSmall = IIf(cbHeading.Checked, My.Resources.Checked, My.Resources.Unchecked)
		Dim blnStatus As Boolean = cbHeading.Checked
		' This runs even during Startup, so the enabled state matches the loaded setting before
		' the early exit below.
		For Each ctl In cbHeading.Parent.Controls
			If Not (ctl Is sender) Then
				ctl.Enabled = blnStatus
			End If
		Next
		' Only a change made by the user is saved, as "1" or "0".
		If Startup Then Exit Sub
		SaveSetting(txtApp, txtSect, "WithHeading", IIf(cbHeading.Checked, "1", "0"))
	End Sub

#End Region ' rgMore

#End Region

End Class
