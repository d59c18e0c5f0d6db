' Builds the settings side of an Excel yearly calendar. It applies the chosen theme colours to
' sample controls and saves them as user settings, and it reports whether a date falls in a school
' holiday range or on a public holiday. It also formats special worksheet cells and runs the
' preview and create buttons. FerienCheck and FeiertageCheck read the shared arrays arrFerien and
' arrFeiertage up to cntFerien and cntFeiertage. UpdateThemeColorControls and
' SetSpecialCellBackground both depend on ThemeMainIdx and on the heading sample colour. The
' preview button either fills a sheet kept in wsPreview or deletes it, and btnDoIt then renames
' that preview or fills a new sheet before closing the form.
Imports System.Windows.Forms

Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    '---------------------------------------------------------------------------------------
    ' Procedure : RecordSettings
    ' Purpose   : Einstellungen aufzeichnen
    '---------------------------------------------------------------------------------------
    Public Sub RecordSettings()
        ' Because errors are skipped, a failing read leaves that field of CurrSettings at its old
        ' value and the other assignment still runs.
        On Error Resume Next

        '-----------------------------------------------------------------------
        ' aktuelle Einstellungen merken:
        '-----------------------------------------------------------------------
        With CurrSettings
            ' Only the theme index and the font name are captured into the shared CurrSettings
            ' record here.
            .ThemeMainIdx = Me.ThemeMainIdx
            .BaseFont = clBaseFont.Text
        End With

    End Sub

#Region "Update Theme Color Controls"
    '---------------------------------------------------------------------------------------
    ' Procedure : UpdateThemeColorControls
    '---------------------------------------------------------------------------------------
    Public Sub UpdateThemeColorControls()

        On Error Resume Next

        Dim dummy As Integer
        Dim idx As Integer
        Dim pic As PictureBox

        Dim appExc As Excel.Application

        '-----------------------------------------------------------------------
        ' Bei älteren Excel-Versionen die Arbeitsmappen-Palette anpassen:
        '-----------------------------------------------------------------------
        appExc = gobjExcel
        ' Versions below 12 use a 56-colour workbook palette, and slots 17 to 22 are overwritten
        ' with the six theme colours; for example, dummy=1 writes arrTColors(ThemeMainIdx,1) into
        ' Colors(17).
        If GetApplicationVersion() < 12 Then
            ' Without an active workbook there is no palette to change, so this step is skipped.
            If appExc.ActiveWorkbook Is Nothing = False Then
                For dummy = 1 To 6
                    appExc.ActiveWorkbook.Colors(16 + dummy) = arrTColors(Me.ThemeMainIdx, dummy).clrRGB
                Next dummy
            End If
        End If
        ' Only the local reference is cleared; gobjExcel itself stays set.
        appExc = Nothing

        '- Theme-Farbe Kopf:
        dbtnColorTheme.Values.Image = ilXlColors.Images("Idx_" & arrTColors(ThemeMainIdx, 1).clrRGB)

        '-----------------------------------------------------------------------
        ' Farben Beispiel-Panel anpassen:
        ' '-----------------------------------------------------------------------
        ' Kalenderfarben 1 - 6 anpassen
        For dummy = 1 To 6
            ' Here idx holds an OLE colour value, not an index, and FromOle turns it into a .NET
            ' Color.
            idx = arrTColors(ThemeMainIdx, dummy).clrRGB
            ' Choose returns its dummy-th argument, so theme column 1 goes to picThemeColor1 and
            ' so on up to column 6 and picThemeColor6.
            pic = Choose(dummy, picThemeColor1, picThemeColor2, picThemeColor3, picThemeColor4, picThemeColor5, picThemeColor6)
            With pic
                .BackColor = System.Drawing.ColorTranslator.FromOle(idx)
            End With
        Next dummy

        '- Feiertag:
        lblHolidaysCell.BackColor = System.Drawing.ColorTranslator.FromOle(arrTColors(ThemeMainIdx, 4).clrRGB)
        ' While Startup is True nothing is written, so filling the form from stored values does
        ' not write them straight back. SaveSetting stores the value per user under the
        ' DranoNia/XlJahresplan section.
        If Startup = False Then SaveSetting(txtApp, txtSect, "HolidayCellBack", arrTColors(ThemeMainIdx, 4).clrRGB)

        '- Samstag:
        lblSaCell.BackColor = System.Drawing.ColorTranslator.FromOle(arrTColors(ThemeMainIdx, 2).clrRGB)
        ' The Saturday cell takes theme column 2, Sunday column 3 and the holiday cell column 4,
        ' and each is stored only outside startup.
        If Startup = False Then SaveSetting(txtApp, txtSect, "SaCellBack", arrTColors(ThemeMainIdx, 2).clrRGB)

        '- Sonntag:
        lblSoCell.BackColor = System.Drawing.ColorTranslator.FromOle(arrTColors(ThemeMainIdx, 3).clrRGB)
        If Startup = False Then SaveSetting(txtApp, txtSect, "SoCellBack", arrTColors(ThemeMainIdx, 3).clrRGB)

        '- Montag - Freitag:
        lblMoFrCell.BackColor = System.Drawing.ColorTranslator.FromOle(arrTColors(ThemeMainIdx, 3).clrRGB)
        If Startup = False Then SaveSetting(txtApp, txtSect, "MoFrCellBack", arrTColors(ThemeMainIdx, 3).clrRGB)

        '- Kopf:
        frHeadingSample.StateCommon.Back.Color1 = System.Drawing.ColorTranslator.FromOle(ThemeMainColor)
        ' With gradients ticked, Color2 keeps its previous value and the heading sample shows a
        ' blend; otherwise both colours match and the fill is solid.
        If cbGradients.Checked = False Then
            frHeadingSample.StateCommon.Back.Color2 = System.Drawing.ColorTranslator.FromOle(ThemeMainColor)
        End If

        ' bisher bekanntes Farbmuster:
        Select Case ThemeMainIdx
            ' Themes 2 and 4 get white text on the sample labels and every other index gets black.
            Case 2, 4
                lblHeadingCell.ForeColor = System.Drawing.Color.White
                lblSaCell.ForeColor = System.Drawing.Color.White
                lblSoCell.ForeColor = System.Drawing.Color.White
                lblMoFrCell.ForeColor = System.Drawing.Color.White
            Case Else
                lblHeadingCell.ForeColor = System.Drawing.Color.Black
                lblSaCell.ForeColor = System.Drawing.Color.Black
                lblSoCell.ForeColor = System.Drawing.Color.Black
                lblMoFrCell.ForeColor = System.Drawing.Color.Black
        End Select
        ' The fore colours saved here are read back from the labels just set, so the stored values
        ' match the sample, converted with ToOle to OLE integers.
        If Startup = False Then
            Call SaveSetting(txtApp, txtSect, "HeadingCellBack", ThemeMainColor)
            Call SaveSetting(txtApp, txtSect, "HeadingCellFore", System.Drawing.ColorTranslator.ToOle(lblHeadingCell.ForeColor))
            Call SaveSetting(txtApp, txtSect, "SaCellFore", System.Drawing.ColorTranslator.ToOle(lblSaCell.ForeColor))
            Call SaveSetting(txtApp, txtSect, "SoCellFore", System.Drawing.ColorTranslator.ToOle(lblSoCell.ForeColor))
            Call SaveSetting(txtApp, txtSect, "MoFrCellFore", System.Drawing.ColorTranslator.ToOle(lblMoFrCell.ForeColor))
        End If

        '- Blattfarben:
        frTabColorSample.StateCommon.Back.Color1 = System.Drawing.ColorTranslator.FromOle(arrTColors(ThemeMainIdx, 4).clrRGB)
        ' The tab colour reuses theme column 4, the same one as the holiday cell.
        If Startup = False Then SaveSetting(txtApp, txtSect, "TabColor", arrTColors(ThemeMainIdx, 4).clrRGB)

    End Sub
#End Region

#Region "Feriencheck"
    '---------------------------------------------------------------------------------------
    ' Procedure : FerienCheck
    ' Purpose   : Gibt Feriennamen zurück, wenn der Tag in einen Ferienbereich fällt
    '---------------------------------------------------------------------------------------
    Public Function FerienCheck(ByVal dtDate As Date) As String

        Dim dbEnd As Date
        Dim dbStart As Date
        Dim sRet As String
        Dim sfName As String

        Dim blnWork As Boolean
        Dim idx As Integer
        Dim idxTermin As Integer

        On Error Resume Next

        '-----------------------------------------------------------------------
        ' Returns a Ferienname if the day falls into a holiday range
        '-----------------------------------------------------------------------
        sfName = ""

        ' With no holiday entries loaded, the function returns an empty string at once; entries
        ' are read from index 1 through cntFerien.
        If cntFerien = 0 Then Return sfName
        blnWork = False

        '-----------------------------------------------------------------------
        ' prüfen ob Datum in einen Ferienbereich fällt:
        '-----------------------------------------------------------------------
        sRet = clBundesland.Text
        ' Only entries whose Bundesland equals the text in clBundesland are checked, and the first
        ' matching term wins.
        For idx = 1 To cntFerien

            If arrFerien(idx).Bundesland = sRet Then

                ' Termine is a comma-separated list, and each item is either a range "start-end"
                ' or a single date.
                Dim sF As String = arrFerien(idx).Termine
                Dim arrTermine As Object = Split(sF, ",")

                ' für jeden Ferienbereich gibt es i.d.R. zwei Termine:
                For idxTermin = 0 To UBound(arrTermine)

                    If InStr(arrTermine(idxTermin), "-") Then  'Wenn Bereich: Start-Ende

                        ' Both halves of the item are converted to Date by implicit conversion; an
                        ' item that cannot convert raises an error, which is skipped, so no check
                        ' is done for it.
                        dbStart = Split(arrTermine(idxTermin), "-")(0)
                        dbEnd = Split(arrTermine(idxTermin), "-")(1)
                        ' Both ends are inclusive, so the start day and the end day of a range
                        ' both count as holiday.
                        If dtDate >= dbStart And dtDate <= dbEnd Then
                            blnWork = True
                        End If

                    Else 'wenn nur ein einzelner Termin
                        ' AndAlso means CDate runs only after IsDate accepts the text, so invalid
                        ' items are passed over.
                        If IsDate(arrTermine(idxTermin)) AndAlso dtDate = CDate(arrTermine(idxTermin)) Then
                            blnWork = True
                        End If
                    End If
                    If blnWork = True Then
                        ' The result has the form "Bezeichnung Bundesland, ", then a line feed,
                        ' then the matching term exactly as written in the list.
                        sfName = arrFerien(idx).Bezeichnung & " " & arrFerien(idx).Bundesland & ", " & vbLf & arrTermine(idxTermin)
                        Exit For
                    End If

                Next idxTermin
            End If
            ' Exit For above leaves only the inner loop, and this second test also stops the outer
            ' loop so the first hit is returned.
            If blnWork = True Then Exit For
        Next idx

        Return sfName

    End Function
#End Region

#Region "Feiertage Check"
    '---------------------------------------------------------------------------------------
    ' Procedure : FeiertageCheck()
    ' Purpose   : Gibt Feiertagsnamen zurück, wenn der Tag in einen Feiertagsbereich fällt
    '---------------------------------------------------------------------------------------
    Public Function FeiertageCheck(ByVal dtDate As Date) As String

        Dim idx As Integer
        Dim idxTermin As Integer
        Dim sF As String
        Dim arrTermine As Object
        Dim blnWork As Boolean
        Dim sfName As String

        On Error Resume Next

        '-----------------------------------------------------------------------
        ' Returns a Feiertagsname if the day is a Feiertag
        '-----------------------------------------------------------------------
        sfName = ""

        ' With no public holidays loaded, the function returns an empty string; entries run from 1
        ' to cntFeiertage.
        If cntFeiertage = 0 Then Return sfName

        blnWork = False

        '-----------------------------------------------------------------------
        '    prüfen ob Datum in einen Feiertagsbereich fällt:
        '    Es kann aber keine Unterscheidung nach Bundesland erfolgen!
        '-----------------------------------------------------------------------
        For idx = 1 To cntFeiertage

            ' Termin holds comma-separated single dates with no ranges, and entries are never
            ' filtered by Bundesland.
            sF = arrFeiertage(idx).Termin
            arrTermine = Split(sF, ",")

            For idxTermin = 0 To UBound(arrTermine)

                ' Invalid date text is skipped because CDate runs only after IsDate has accepted
                ' it.
                If IsDate(arrTermine(idxTermin)) AndAlso dtDate = CDate(arrTermine(idxTermin)) Then
                    blnWork = True
                End If

                If blnWork = True Then
                    ' Unlike FerienCheck, the result carries no Bundesland: only the name, a line
                    ' feed and the matching date text.
                    sfName = arrFeiertage(idx).Bezeichnung & ", " & vbLf & arrTermine(idxTermin)
                    Exit For
                End If

            Next idxTermin
            ' This repeats the inner exit so the outer loop stops too and the earliest matching
            ' entry is kept.
            If blnWork = True Then Exit For

        Next idx

        Return sfName

    End Function
#End Region

#Region "SetSpecialCellBackground"
    ''' <summary>
    ''' On version 12 or later with gradients ticked, rng gets a two-stop linear gradient at
    ''' GradientDegrees, running from the light theme colour to theme colour ThemeMainIdx. Otherwise
    ''' it gets a solid fill in the heading sample's first colour. After that it gets a thin right
    ''' edge and no inner lines, and with ThisAndNextRow the row below is formatted the same way.
    ''' </summary>
    Public Sub SetSpecialCellBackground(ByVal rng As Excel.Range, ByVal GradientDegrees As Integer, ByVal ThisAndNextRow As Boolean)
        '---------------------------------------------------------------------------------------
        ' Procedure : SetSpecialCellBackground
        ' Purpose   : Setzt die Hintergrundfarbe einer  "Font"- oder "Feiertage"-Zelle
        '---------------------------------------------------------------------------------------

        On Error Resume Next

        '-----------------------------------------------------------------------
        ' The interior gray cell:
        '-----------------------------------------------------------------------
        If GetApplicationVersion() > 11 And Me.cbGradients.Checked Then
            With rng.Interior
                .Pattern = xlPatternLinearGradient
                .Gradient.Degree = GradientDegrees
                ' Clearing the stops first leaves exactly the two stops added below, whatever the
                ' cell had before.
                .Gradient.ColorStops.Clear()
            End With
            With rng.Interior.Gradient.ColorStops.Add(0)
                .ThemeColor = xlThemeColorDark1
                .TintAndShade = 0
            End With
            With rng.Interior.Gradient.ColorStops.Add(1)
                ' ThemeMainIdx is used directly as the theme colour number of the end stop.
                .ThemeColor = Me.ThemeMainIdx
                .TintAndShade = 0
            End With
        Else
            With rng.Interior
                ' ToOle converts the .NET colour into the integer form that Excel's Color property
                ' takes.
                .Color = System.Drawing.ColorTranslator.ToOle(Me.frHeadingSample.StateCommon.Back.Color1)
                .Pattern = Excel.XlPattern.xlPatternSolid
                .PatternColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With
        End If

        '-----------------------------------------------------------------------
        ' and the border arround:
        '-----------------------------------------------------------------------
        With rng.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            ' TintAndShade is set only when the version is above 11, the same bound used for the
            ' gradient branch.
            If GetApplicationVersion() > 11 Then
                .TintAndShade = 0
            End If
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        ' Inner lines are removed so a multi-cell range shows as one block with only its right
        ' edge drawn.
        rng.Borders(Excel.XlBordersIndex.xlInsideVertical).LineStyle = Excel.Constants.xlNone
        rng.Borders(Excel.XlBordersIndex.xlInsideHorizontal).LineStyle = Excel.Constants.xlNone

        If ThisAndNextRow = True Then
            ' The recursive call passes False, so it formats exactly one more row, the cell one
            ' row down, and stops there.
            SetSpecialCellBackground(rng.Offset(1, 0), GradientDegrees, False)
        End If

    End Sub
#End Region

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        On Error Resume Next

        ' When the button reads Unchecked, a full sheet is built with umAlles and btnDoIt is
        ' labelled to apply it; otherwise the preview sheet is deleted and the label returns to
        ' create.
        If Me.btnPreview.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked Then

            Call FillSheet(eUpdateMode.umAlles)
            Me.btnDoIt.Text = " Übernehmen"

        Else
            Dim dispAlerts As Boolean

            dispAlerts = gobjExcel.DisplayAlerts
            ' Alerts are turned off so Excel deletes the sheet without a prompt, then the earlier
            ' value is restored.
            gobjExcel.DisplayAlerts = False
            Me.wsPreview.Delete()
            gobjExcel.DisplayAlerts = dispAlerts

            ' Clearing wsPreview drops the reference to the deleted sheet.
            Me.wsPreview = Nothing

            Me.btnDoIt.Text = " Anlegen"

        End If

    End Sub

    Private Sub btnDoIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoIt.Click

        On Error Resume Next

        Dim newName As String

        ' In the Unchecked state the preview sheet already exists and only receives the name typed
        ' in txtSheetName; in the other state the sheet is built now.
        If Me.btnPreview.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked Then

            newName = Me.txtSheetName.Text
            Me.wsPreview.Name = newName

        Else
            ' If CheckLicenses returns True, the handler leaves without filling the sheet and
            ' without closing the form.
            If CheckLicenses() = True Then Exit Sub
            Call FillSheet(eUpdateMode.umAlles)

        End If

        ' Every path except the early license exit reaches this line and closes the form.
        Me.Close()

    End Sub

End Class
