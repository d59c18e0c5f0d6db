' Event handlers on the main form for the calendar options: red-letter days, school holidays,
' marked weekdays, short month names, sub-country, gradients and the theme colour menu. Most
' handlers first sync the visible state, such as the page image and which sibling controls are
' enabled. Then, unless Startup is set, they store the choice with SaveSetting under txtApp and
' txtSect. The country code comes from the three option buttons and is passed with CurrYear to
' FerienLaden and FeiertageLaden. When the preview button is checked, gradient and theme changes
' are written straight into the cells of wsPreview with Excel screen updating switched off.
Imports ComponentFactory.Krypton.Toolkit
Imports PelveDex.modZenroRel

Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Turning red-letter days on or off enables or disables every other control in the same
    ''' container. Only turning it on reloads data for the selected country.
    ''' </summary>
    Private Sub cbFeiertage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFeiertage.CheckedChanged
        Dim obj As Control
        Dim f_active As Boolean
        Dim Country As String = ""

        pgSubRedLetterDays.ImageSmall = IIf(cbFeiertage.Checked, My.Resources.Checked, My.Resources.Unchecked)
        f_active = cbFeiertage.Checked

        ' The sender is skipped so the checkbox stays usable; disabling it too would leave no way
        ' to turn the group back on.
        For Each obj In cbFeiertage.Parent.Controls
            If obj IsNot sender Then
                obj.Enabled = f_active
            End If
        Next
        ' This exit comes after the visual update, so restoring settings at startup still sets
        ' images and enabled states but neither reloads data nor writes the value back.
        If Startup Then Exit Sub
        If cbFeiertage.Checked Then
            If obGermany.Checked = True Then
                Country = "DE"
            ElseIf obAustria.Checked = True Then
                Country = "AT"
            ElseIf obSwiss.Checked = True Then
                Country = "CH"
            End If
            ' Both loaders run here, not only the red-letter one; the holiday handler below does
            ' the same.
            Call FerienLaden(Country)
            Call FeiertageLaden(Country, CurrYear)
        End If
        SaveSetting(txtApp, txtSect, "WithRedLetterDays", IIf(cbFeiertage.Checked, "1", "0"))
    End Sub

    ''' <summary>
    ''' Mirrors the red-letter handler for school holidays, with its own page image and the stored
    ''' key "MarkHolidays".
    ''' </summary>
    Private Sub cbFerien_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFerien.CheckedChanged
        Dim obj As Control
        Dim f_active As Boolean
        Dim Country As String = ""

        pgSubHolidays.ImageSmall = IIf(cbFerien.Checked, My.Resources.Checked, My.Resources.Unchecked)
        f_active = cbFerien.Checked

        For Each obj In cbFerien.Parent.Controls
            If obj IsNot sender Then
                obj.Enabled = f_active
            End If
        Next

        If Startup Then Exit Sub
        If cbFerien.Checked Then
            If obGermany.Checked = True Then
                Country = "DE"
            ElseIf obAustria.Checked = True Then
                Country = "AT"
            ElseIf obSwiss.Checked = True Then
                Country = "CH"
            End If
            Call FerienLaden(Country)
            Call FeiertageLaden(Country, CurrYear)
        End If
        SaveSetting(txtApp, txtSect, "MarkHolidays", IIf(cbFerien.Checked, "1", "0"))
    End Sub

    ''' <summary>
    ''' A single handler serves all seven weekday boxes, and the Days array fixes the order of the
    ''' stored list from Monday to Sunday.
    ''' </summary>
    Private Sub cbSpecialDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSa.CheckedChanged, _
    cbMo.CheckedChanged, cbSo.CheckedChanged, cbDi.CheckedChanged, cbFr.CheckedChanged, cbDo.CheckedChanged, cbMi.CheckedChanged
        Dim obj As Control, elems As KryptonCheckBox, f_active As Boolean, Value As String = ""
        Dim Days() As KryptonCheckBox = {cbMo, cbDi, cbMi, cbDo, cbFr, cbSa, cbSo}

        ' From here on, errors in this handler are skipped silently.
        On Error Resume Next
        For Each elems In Days
            ' Mid from position 3 drops the two-character control prefix. For example, with cbMo
            ' and cbSa checked, Value becomes "Mo,Sa,".
            If elems.Checked Then Value = Value & Mid(elems.Name, 3) & ","
        Next
        ' The trailing comma is cut off, so "Mo,Sa," becomes "Mo,Sa"; if no day is checked, Value
        ' stays empty.
        If Value <> "" Then Value = Strings.Left(Value, Len(Value) - 1)

        pgSubSpecialDays.ImageSmall = IIf(Value = "", My.Resources.Unchecked, My.Resources.Checked)
        f_active = Not (Value = "")

        ' Only non-checkbox controls follow the group state, so every weekday box stays clickable
        ' even when no day is marked.
        For Each obj In sender.Parent.Controls
            If TypeOf obj IsNot KryptonCheckBox Then
                obj.Enabled = f_active
            End If
        Next

        ' Saturday and Sunday colour controls follow their own day's box, whichever box was
        ' clicked. This comes after the group loop, which would otherwise leave them at the group
        ' state.
        lblSaCell.Enabled = cbSa.Checked
        btnChooseColorSaText.Enabled = cbSa.Checked
        btnChooseColorSaBack.Enabled = cbSa.Checked
        cbSaBold.Enabled = cbSa.Checked
        lblSoCell.Enabled = cbSo.Checked
        btnChooseColorSoText.Enabled = cbSo.Checked
        btnChooseColorSoBack.Enabled = cbSo.Checked
        cbSoBold.Enabled = cbSo.Checked

        ' The list is saved only outside startup, and an empty list is stored when no day is
        ' checked.
        If Startup Then Exit Sub
        SaveSetting(txtApp, txtSect, "MarkDays", Value)
    End Sub

    ''' <summary>
    ''' Saves the short-month flag and, while the preview is shown, refreshes only the month part of
    ''' the sheet.
    ''' </summary>
    Private Sub cbMonatKurz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMonatKurz.CheckedChanged
        If Startup Then Exit Sub

        SaveSetting(txtApp, txtSect, "MonthShort", IIf(cbMonatKurz.Checked, "1", "0"))
        If btnPreview.Checked = ButtonCheckState.Checked Then Call FillSheet(eUpdateMode.umMonate)
    End Sub

    ''' <summary>
    ''' The selected sub-country is stored under a key prefixed with the country code, for example
    ''' "AT/SubCountry", so each country keeps its own selection.
    ''' </summary>
    Private Sub clBundesland_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clBundesland.SelectedIndexChanged
        Dim Country As String = ""

        If Startup Then Exit Sub
        On Error Resume Next

        If obGermany.Checked = True Then
            Country = "DE"
        ElseIf obAustria.Checked = True Then
            Country = "AT"
        ElseIf obSwiss.Checked = True Then
            Country = "CH"
        End If

        SaveSetting(txtApp, txtSect, Country & "/SubCountry", clBundesland.Text)
    End Sub

    Private Sub cbGradients_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGradients.CheckedChanged
        Dim y As Integer
        Dim rng As Excel.Range

        On Error Resume Next

        ' The sample frame shows a gradient by ending in white, or a flat fill by repeating its
        ' first colour.
        frHeadingSample.StateCommon.Back.Color2 = IIf(cbGradients.Checked, Color.White, frHeadingSample.StateCommon.Back.Color1)
        If Startup Then Exit Sub

        SaveSetting(txtApp, txtSect, "DoGradients", IIf(cbGradients.Checked, "1", "0"))
        ' The cells are recoloured only in the preview and only for Excel versions above 11,
        ' because gradient fills are reached through Interior.Gradient.
        If btnPreview.Checked = ButtonCheckState.Checked And GetApplicationVersion() > 11 Then
            ' DoEvents on either side of the cursor change lets the wait cursor appear before the
            ' long loop over the cells.
            Call DoEvents()
            Cursor.Current = Cursors.WaitCursor
            Call DoEvents()
            gobjExcel.ScreenUpdating = False

            ' Each cell of the preview's used range is checked one at a time.
            For Each rng In wsPreview.UsedRange
                y = 1
                Do
                    If rng.Interior.Pattern = xlPatternLinearGradient Then
                        ' Only gradients whose second stop uses the stored theme index are
                        ' changed. When on, they run from xlThemeColorDark1 to the theme colour;
                        ' when off, both stops get the theme colour, giving a flat look.
                        If CObj(rng.Interior).Gradient.ColorStops(2).ThemeColor = CurrSettings.ThemeMainIdx Then
                            If cbGradients.Checked Then
                                CObj(rng.Interior).Gradient.ColorStops(1).ThemeColor = xlThemeColorDark1
                                CObj(rng.Interior).Gradient.ColorStops(2).ThemeColor = ThemeMainIdx
                            Else
                                CObj(rng.Interior).Gradient.ColorStops(1).ThemeColor = ThemeMainIdx
                                CObj(rng.Interior).Gradient.ColorStops(2).ThemeColor = ThemeMainIdx
                            End If
                        End If
                    End If
                    y += 1
                Loop Until y = 7
            Next

            ' Screen updating and the cursor are restored only at the end of this branch, so the
            ' preview redraws once.
            gobjExcel.ScreenUpdating = True
            Cursor.Current = Cursors.Default
            Call DoEvents()
        End If
    End Sub


    ''' <summary>
    ''' Hover preview for the theme menu. The item's Tag holds a theme index, and the six picture
    ''' boxes take that theme's six colours from arrTColors, with Choose picking box 1 to 6 by
    ''' position.
    ''' </summary>
    Private Sub cmsTCDummy_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsTCDummy.MouseEnter
        Dim rgb, cnt, tcidx As Integer
        Dim ctl As PictureBox
        Dim item As ToolStripMenuItem

        On Error Resume Next
        If TypeOf sender Is ToolStripMenuItem Then
            item = CType(sender, ToolStripMenuItem)
            tcidx = CInt(item.Tag)

            For cnt = 1 To 6
                rgb = arrTColors(tcidx, cnt).clrRGB
                ctl = CType(Choose(cnt, picThemeColor1, picThemeColor2, picThemeColor3, picThemeColor4, picThemeColor5, picThemeColor6), PictureBox)
                ctl.BackColor = ColorTranslator.FromOle(rgb)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Closing the menu undoes any hover preview by refilling the six boxes from the current
    ''' ThemeMainIdx.
    ''' </summary>
    Private Sub cmsThemeColors_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles cmsThemeColors.Closed
        Dim rgb, idx As Integer
        Dim ctl As PictureBox

        On Error Resume Next
        For idx = 1 To 6
            rgb = arrTColors(ThemeMainIdx, idx).clrRGB
            ctl = CType(Choose(idx, picThemeColor1, picThemeColor2, picThemeColor3, picThemeColor4, _
                                    picThemeColor5, picThemeColor6), PictureBox)
            ctl.BackColor = ColorTranslator.FromOle(rgb)
        Next
    End Sub

    ''' <summary>
    ''' The menu is rebuilt on every opening with ten entries, one for each row of arrTColors, and
    ''' Clear stops entries from piling up.
    ''' </summary>
    Private Sub cmsThemeColors_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsThemeColors.Opening
        Dim idx As Integer
        Dim grafik As Graphics
        Dim btm As Bitmap
        Dim menu As ToolStripMenuItem
        Dim ctmText As String

        On Error Resume Next
        With cmsThemeColors
            'Hauptfarben auswählen, um die schnell ändern zu können
            .Items.Clear()

            For idx = 1 To 10
                ctmText = CStr(Choose(idx, "Hell 1", "Dunkel 1", "Hell 2", "Dunkel 2", _
                            "Akzent 1", "Akzent 2", "Akzent 3", "Akzent 4", "Akzent 5", "Akzent 6"))
                menu = CType(.Items.Add(ctmText), ToolStripMenuItem)
                menu.Name = "cmsCTEntry_" & CStr(idx)
                AddHandler menu.MouseEnter, AddressOf cmsTCDummy_MouseEnter

                ' Each entry gets a 16 by 16 swatch of the theme's first colour. The outline is
                ' drawn at 15 by 15 so its right and bottom edges fall inside the bitmap.
                btm = New Bitmap(16, 16, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                grafik = System.Drawing.Graphics.FromImage(btm)
                grafik.FillRectangle(New SolidBrush(ColorTranslator.FromOle(arrTColors(idx, 1).clrRGB)), _
                                New Rectangle(0, 0, 16, 16))
                grafik.DrawRectangle(New Pen(Color.Black), New Rectangle(0, 0, 15, 15))

                menu.Image = btm
                ' Both the hover handler and the click handler read the theme index from this Tag,
                ' and the current theme is shown checked.
                menu.Tag = CStr(idx)
                If idx = ThemeMainIdx Then menu.Checked = True
            Next
        End With
    End Sub

    Private Sub dbtnColorTheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dbtnColorTheme.Click
    End Sub

    Private Sub cmsThemeColors_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmsThemeColors.ItemClicked
        Dim rng As Excel.Range
        Dim z As Integer

        On Error Resume Next
        ' The menu is closed and repainted away before the possibly long recolouring starts.
        cmsThemeColors.Close()
        Call DoEvents()

        ' The clicked theme becomes current, and ThemeMainColor takes that theme's first colour.
        ThemeMainIdx = CByte(e.ClickedItem.Tag)
        ThemeMainColor = arrTColors(ThemeMainIdx, 1).clrRGB
        Call UpdateThemeColorControls()

        If Startup Then Exit Sub
        If btnPreview.Checked = ButtonCheckState.Checked Then
            Call DoEvents()
            Cursor.Current = Cursors.WaitCursor
            Call DoEvents()
            gobjExcel.ScreenUpdating = False

            For Each rng In wsPreview.UsedRange
                ' Cells without a fill are skipped.
                If rng.Interior.ColorIndex = Excel.XlColorIndex.xlColorIndexNone Then Continue For

                For z = 1 To 6
                    ' Each of the six colours of the stored scheme is swapped for the colour at
                    ' the same position in the new scheme. For example, a cell filled with colour
                    ' 3 of CurrSettings.ThemeMainIdx gets colour 3 of ThemeMainIdx.
                    If rng.Interior.Color = arrTColors(CurrSettings.ThemeMainIdx, z).clrRGB Then
                        rng.Interior.Color = arrTColors(ThemeMainIdx, z).clrRGB
                    End If

                    If GetApplicationVersion() > 11 Then
                        ' Interior.Gradient exists only from Excel version 12, hence the version
                        ' check and the late-bound CObj access.
                        If rng.Interior.Pattern = xlPatternLinearGradient Then
                            If CObj(rng.Interior).Gradient.ColorStops(2).ThemeColor = CurrSettings.ThemeMainIdx Then
                                If cbGradients.Checked Then
                                    CObj(rng.Interior).Gradient.ColorStops(1).ThemeColor = xlThemeColorDark1
                                    CObj(rng.Interior).Gradient.ColorStops(2).ThemeColor = ThemeMainIdx
                                Else
                                    CObj(rng.Interior).Gradient.ColorStops(1).ThemeColor = ThemeMainIdx
                                    CObj(rng.Interior).Gradient.ColorStops(2).ThemeColor = ThemeMainIdx
                                End If
                            End If
                        End If
                    End If
                Next
            Next

            ' This call comes only after every cell has been compared against
            ' CurrSettings.ThemeMainIdx.
            Call RecordSettings()
            gobjExcel.ScreenUpdating = True
            Cursor.Current = Cursors.Default
            Call DoEvents()
        End If
        ' The theme index is saved whether or not the preview is shown, but not during startup.
        SaveSetting(txtApp, txtSect, "Schema", CStr(ThemeMainIdx))
    End Sub

    ''' <summary>
    ''' These are the parts of the sheet that FillSheet can refresh; the short-month option passes
    ''' umMonate.
    ''' </summary>
    Public Enum eUpdateMode As Integer
        umAlles = 0
        umFeiertage = 1
        umFerien = 2
        umKWs = 3
        umSpecialDays = 4
        umMonate = 5
    End Enum
End Class
