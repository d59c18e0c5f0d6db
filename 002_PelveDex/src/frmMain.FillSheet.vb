' Builds a yearly calendar for CurrYear on an Excel worksheet through the gobjExcel application
' object, or refreshes parts of an existing one, depending on UpdateMode. A full build checks the
' workbook and the form's inputs, then creates and names a new sheet. It writes a heading or year
' cell, then month and day labels, then one three-cell block per date styled from weekday,
' week-number, FerienCheck and FeiertageCheck settings, and finishes with a logo, a link and
' frozen panes. umMonate rewrites only the month labels and umKWs only each date's text, both on
' the active sheet. Every section recomputes its start Row and Col from obVertical/obHorizontal,
' cbHeading and cbDatesInCells, so a change to one placement formula needs matching changes in the
' others.
Imports System.Reflection
Imports ComponentFactory.Krypton.Toolkit
Imports VB = Microsoft.VisualBasic

Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Methods"

    ''' <summary>
    ''' UpdateMode selects the path: umKWs and umMonate act on the sheet that is already active and
    ''' skip all checks and sheet creation, while any other value builds a new sheet from scratch.
    ''' The results are the worksheet, the clipboard contents and, in preview mode, wsPreview.
    ''' </summary>
    Public Sub FillSheet(ByVal UpdateMode As eUpdateMode)

        ' Row and Col form one cursor shared by all sections; each section sets its own start
        ' position from the layout flags before writing.
        Dim lngYear, Row, Col As Long
        Dim SpecialDayColor As Integer
        Dim Month As Integer
        Dim CurrDate As Date
        Dim Day, Cnt1 As Integer
        Dim KW As String
        Dim SpecialDay As Boolean
        Dim DaysInMonth As Integer
        ' LocRng is the cell being written and LocRng2 a cell one or two rows below it. LocRng1
        ' keeps the January 1 cell so the full build can select it at the end.
        Dim LocRng, LocRng2 As Excel.Range

        Dim LocRng1 As Excel.Range = Nothing
        ' FoundDayNote gathers the FerienCheck and FeiertageCheck texts for one date, joined by a
        ' line feed, and becomes that date's cell comment.
        Dim FoundDayNote As String
        Dim HeadingText As String = ""
        Dim SheetName As String = ""
        FoundDayNote = ""

        ' From here on, any statement that raises a run-time error is skipped and execution
        ' continues with the next one, so failing Excel calls leave no trace and the method still
        ' reaches its cleanup label.
        On Error Resume Next

        Dim objSheet As Object
        Dim wsWorksheet As Excel.Worksheet
        Dim strText As String

        ' Every dotted call below goes to the Excel application; Cells, Range, Columns and
        ' Selection act on the active sheet, which after Sheets.Add is the newly added sheet.
        With gobjExcel

            Select Case UpdateMode

                ' Week-number refresh on an existing sheet: no sheet is created and no labels are
                ' written. The day loop below rewrites each day's text with or without its week
                ' number but skips all colouring, names and notes. The logo, link and freeze steps
                ' after the loop were done when the sheet was built and are skipped.
                Case eUpdateMode.umKWs
                    .ScreenUpdating = False
                    GoTo DoNotTouchMeAnyFurther

                ' Month-label refresh: leaves the Select and enters the month loop, which rewrites
                ' the twelve labels and then jumps to the cleanup label before the day section.
                Case eUpdateMode.umMonate
                    .ScreenUpdating = False

                Case Else

                    ' Only this message follows CurrLang: 0 picks the German text and any other
                    ' value the English one, while the messages below are always German.
                    If .ActiveWorkbook Is Nothing Then
                        MsgBoxEx(IIf(CurrLang = 0, "Keine Arbeitsmappe geöffnet...", "No workbook loaded..."), Nothing, modMsgBoxExInpBoxEx.eIcons.vbExclamation, 0, 0, False, txtTitel, "", "Diese Meldung nicht mehr anzeigen")
                        Exit Sub
                    End If

                    ' Workbook protected?
                    If .ActiveWorkbook.ProtectWindows Or gobjExcel.ActiveWorkbook.ProtectStructure Then
                        If btnPreview.Checked = ButtonCheckState.Checked Then
                            MsgBoxEx("Arbeitsmappe ist geschützt, Vorschau nicht möglich...", Nothing, eIcons.vbExclamation, 0, 0, False, txtTitel, "", "Diese Meldung nicht mehr anzeigen")
                            btnPreview.Checked = ButtonCheckState.Unchecked
                            ' Protected windows still take the plan's sheet, built without a preview;
                            ' a protected structure takes no new sheet, so nothing is built.
                            If .ActiveWorkbook.ProtectStructure Then Exit Sub
                        Else
                            MsgBoxEx("Arbeitsmappe ist geschützt, bitte Schutz aufheben und Add-In erneut aufrufen...", Nothing, eIcons.vbExclamation, 0, 0, False, txtTitel, "", "Diese Meldung nicht mehr anzeigen")
                            ' Runs the cancel button's handler directly, as if it had been
                            ' clicked, before leaving.
                            btnCancel_Click(btnCancel, Nothing)
                            Exit Sub
                        End If
                    End If

                    ' A preview always goes to a sheet named Vorschau; the loop below deletes any
                    ' existing sheet of that name without asking.
                    If btnPreview.Checked = ButtonCheckState.Checked Then
                        SheetName = "Vorschau"
                    Else
                        SheetName = txtSheetName.Text & ""
                        ' An empty name switches to the page holding the name box, beeps and puts
                        ' the focus there so the user can fill it in and start again; Excel has
                        ' not been touched yet.
                        If SheetName = "" Then
                            regSubs.SelectedPage = pgSubInsertTab
                            Beep()
                            txtSheetName.Focus()
                            Exit Sub
                        End If
                    End If

                    ' Same check for the heading text; the two leading spaces added afterwards
                    ' indent the heading inside its cell.
                    If cbHeading.Checked Then
                        HeadingText = txtHeading.Text & ""
                        If HeadingText = "" Then
                            regSubs.SelectedPage = pgSubHeading
                            Beep()
                            txtHeading.Focus()
                            Exit Sub
                        End If
                        HeadingText = "  " & HeadingText
                    End If

                    ' All early exits above happen before this point, so the Excel settings change
                    ' only once the inputs are accepted. With DisplayAlerts off, Delete and Merge
                    ' run without Excel's confirmation prompts.
                    .ScreenUpdating = False
                    .DisplayAlerts = False

                    ' Compares each sheet name with SheetName. For a normal build the user chooses
                    ' between replacing and renaming through InpBoxEx, while a preview replaces
                    ' silently.
                    For Each objSheet In .ActiveWorkbook.Sheets

                        If objSheet.Name = SheetName Then
                            If btnPreview.Checked = ButtonCheckState.Unchecked Then
                                strText = InpBoxEx("Es ist bereits ein Tabellenblatt '" & SheetName & "' vorhanden - bitte wählen Sie einen anderen Namen:", txtTitel, SheetName & "_2", eIcons.vbQuestion, "OK", "", True, "Tabellenblatt ersetzen", False)
                                ' An empty answer cancels: nothing is built, and only the Excel
                                ' settings are restored.
                                If strText = "" Then GoTo DoNotChangethisRoutine

                                ' The answer's last character decides: an answer ending in 1
                                ' deletes the existing sheet and keeps the name. Otherwise the
                                ' last two characters are dropped and the rest becomes the new
                                ' name, so an answer of ten characters yields an eight-character
                                ' name.
                                If strText.EndsWith("1") Then
                                    objSheet.Delete()
                                Else
                                    SheetName = VB.Left(strText, Len(strText) - 2)
                                End If
                            Else
                                objSheet.Delete()
                            End If

                        End If
                    Next

                    ' Index 0 of lstInsertSheets puts the new sheet in front of the workbook's
                    ' first sheet; any other choice puts it after the active sheet.
                    If lstInsertSheets.SelectedIndex = 0 Then
                        wsWorksheet = .ActiveWorkbook.Sheets.Add(.ActiveWorkbook.Sheets(1))
                    Else
                        wsWorksheet = .ActiveWorkbook.Sheets.Add(, .ActiveSheet)
                    End If

                    wsWorksheet.Name = SheetName

                    If btnPreview.Checked = ButtonCheckState.Checked Then wsPreview = wsWorksheet

                    ' White counts as no choice, so the tab then keeps Excel's default colour.
                    If frTabColorSample.StateCommon.Back.Color1 <> Color.White Then
                        gobjExcel.ActiveSheet.Tab.Color = ColorTranslator.ToOle(frTabColorSample.StateCommon.Back.Color1)
                    End If

                    ' Sets the base font and size 10 on every cell before anything else is
                    ' written, so the per-cell fonts set later override it.
                    .Cells.Select()
                    With .Selection.Font
                        .Name = clBaseFont.Text
                        .Size = 10
                    End With

                    .Range("A1").Select()

                    If cbHeading.Checked Then
                        ' Make a header
                        lngYear = 2
                        Row = 1
                        ' The heading starts in column A only for vertical dates-in-cells sheets,
                        ' where the months fill columns A to L; in the other layouts column A
                        ' holds labels and the heading starts in B.
                        Col = IIf(cbDatesInCells.Checked And obVertical.Checked, 1, 2)
                        LocRng = .Cells(Row, Col)
                        With LocRng
                            .Value = HeadingText
                            .Font.Name = clHeadingFont.Text
                            .Font.Size = CSng(clHeadingSize.Text)
                            .Font.Bold = cbHeadingBold.Checked
                            .Font.Italic = cbHeadingItalic.Checked
                            .Font.Underline = cbHeadingUnderline.Checked
                            .Font.Color = ColorTranslator.ToOle( _
                                        lblHeadingCell.ForeColor)
                            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter

                            ' Offset(1, -1) from the heading cell B1 reaches A2, the corner where
                            ' the month-label line meets the day-label line. That corner only
                            ' exists when labels are drawn, hence the check.
                            If Not cbDatesInCells.Checked Then
                                ' Colorize cell below
                                With LocRng.Offset(1, -1)
                                    .Interior.ColorIndex = Excel.XlColorIndex.xlColorIndexNone
                                    .Interior.Color = ColorTranslator.ToOle(frHeadingSample.StateCommon.Back.Color1)
                                    .Interior.Pattern = Excel.XlPattern.xlPatternSolid
                                    .Interior.PatternColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                                End With
                            End If

                        End With

                        ' The heading band spans the used columns: 12 months for vertical
                        ' dates-in-cells (A:L), one label column plus 12 months for vertical
                        ' (A:M), and one label column plus 31 days for horizontal (A:AF).
                        If obVertical.Checked And cbDatesInCells.Checked Then
                            .Range("A1:L1").Select()
                        ElseIf obVertical.Checked And Not cbDatesInCells.Checked Then
                            .Range("A1:M1").Select()
                        ElseIf obHorizontal.Checked Then
                            .Range("A1:AF1").Select()
                        End If

                        ' Make the heading somewhat taller...
                        .Selection.RowHeight = 40

                        ' Lets the form process pending window messages during the long run of
                        ' Excel calls.
                        DoEvents()

                        Call SetSpecialCellBackground(.Selection, 90, False)
                        With .Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Excel.XlLineStyle.xlDouble
                            .Weight = Excel.XlBorderWeight.xlThin
                            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With
                    Else
                        ' Don't make a header
                        lngYear = 1
                        ' Without a heading, A1 holds the year in its place, filled with the
                        ' heading sample colour.
                        Row = 1
                        Col = 1
                        LocRng = .Cells(Row, Col)
                        With LocRng
                            .Value = CStr(CurrYear)
                            .Font.Size = 14
                            .Font.Bold = True
                            .HorizontalAlignment = _
                                Excel.XlHAlign.xlHAlignCenter
                            .Interior.Color = ColorTranslator.ToOle( _
                                frHeadingSample.StateCommon.Back.Color1)
                            .Interior.Pattern = Excel.XlPattern.xlPatternSolid
                            .Interior.PatternColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With
                    End If

            End Select

#Region "Main loop..."

            ' Column
            Row = IIf(cbHeading.Checked, 2, 1)

            ' Start of the month labels. Horizontal sheets with day labels leave one row for the
            ' day numbers, so with a heading the first month label lands in row 3 and later ones
            ' follow every three rows.
            If obHorizontal.Checked And Not cbDatesInCells.Checked Then
                Row = Row + 1
            End If

            ' Vertical sheets with day labels keep column A for them, so January goes to B and
            ' December to M; in the other layouts the months start in column A.
            Col = IIf(obVertical.Checked And Not cbDatesInCells.Checked, 2, 1)

            For Month = 1 To 12

                ' In vertical mode this widens each month column to 18. In horizontal mode Col
                ' stays 1, so column A is set on each pass and autofitted after the loop.
                .Columns(Col).Select()
                .Selection.ColumnWidth = 18

                LocRng = .Cells(Row, Col)
                LocRng.Select()
                With LocRng
                    ' cbMonatKurz picks either the three-letter or the full German month name;
                    ' Choose returns the Month-th entry of its list.
                    .Value = IIf(cbMonatKurz.Checked, Choose(Month, "Jan", "Feb", "Mär", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"), _
                            Choose(Month, "Januar", "Februar", "März", "April", "Mai", "Juni", "Juli", "August", "September", "Oktober", "November", "Dezember"))
                    .Font.Size = 12
                    .Font.Bold = True
                    ' Theme indexes 2 and 4 get white label text and all others black, for
                    ' contrast with the ThemeMainColor fill used on labels.
                    If (ThemeMainIdx = 2 Or ThemeMainIdx = 4) Then
                        .Font.Color = ColorTranslator.ToOle(Color.White)
                    Else
                        .Font.Color = ColorTranslator.ToOle(Color.Black)
                    End If

                    If obVertical.Checked Then
                        .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                        .Interior.Color = ThemeMainColor
                        .Interior.Pattern = Excel.XlPattern.xlPatternSolid
                        .Interior.PatternColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        With .Borders(Excel.XlBordersIndex.xlEdgeRight)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .Weight = Excel.XlBorderWeight.xlMedium
                            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With
                        ' The month cell was selected just above, so this Selection is LocRng and
                        ' the double bottom line goes under the month label.
                        With gobjExcel.Selection.Borders( _
                         Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Excel.XlLineStyle.xlDouble
                            .Weight = Excel.XlBorderWeight.xlThin
                            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With
                        Col = Col + 1
                    Else
                        ' Horizontal labels sit in column A, right aligned with two trailing
                        ' spaces as padding. The third row of each month's three-row block gets
                        ' height 30 and a medium bottom line, and the cursor moves down three rows
                        ' to the next month.
                        .Value = .Value & "  "
                        .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        Call SetSpecialCellBackground(LocRng, 360, True)
                        LocRng2 = LocRng.Offset(2, 0)

                        Call SetSpecialCellBackground(LocRng2, 360, False)
                        With LocRng2
                            .RowHeight = 30
                            With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                                .LineStyle = Excel.XlLineStyle.xlContinuous
                                .Weight = Excel.XlBorderWeight.xlMedium
                                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                            End With
                        End With

                        Row = Row + 3
                    End If
                End With
            Next

            ' AutoFit on column A replaces the width 18 set in the loop, since in horizontal mode
            ' that column holds only month labels.
            If Not obVertical.Checked Then
                .Columns("A:A").EntireColumn.AutoFit()
            End If

            ' The month-label refresh ends here and leaves the day labels and date cells as they
            ' were.
            If UpdateMode = eUpdateMode.umMonate Then GoTo DoNotChangethisRoutine

            ' Day of Month
            Row = IIf(cbHeading.Checked, 2, 1)
            ' Day-number labels: in vertical mode they run down column A starting one row below
            ' the month labels, and in horizontal mode along the row above the first month, from
            ' column B.
            If obVertical.Checked And Not cbDatesInCells.Checked Then
                Row = Row + 1
            End If

            Col = IIf(obVertical.Checked, 1, 2)

            If Not cbDatesInCells.Checked Then

                For Day = 1 To 31

                    .Columns(Col).Select()
                    .Selection.ColumnWidth = 15

                    LocRng = .Cells(Row, Col)
                    LocRng.Select()
                    With LocRng
                        ' Writes 1. to 31. regardless of month; each label heads the day position
                        ' shared by all months.
                        .Value = Day & "."
                        .Font.Size = 12
                        .Font.Bold = True
                        If (ThemeMainIdx = 2 Or ThemeMainIdx = 4) Then
                            .Font.Color = ColorTranslator.ToOle(Color.White)
                        Else
                            .Font.Color = ColorTranslator.ToOle(Color.Black)
                        End If
                        .Interior.Color = ThemeMainColor
                        .Interior.Pattern = Excel.XlPattern.xlPatternSolid
                        .Interior.PatternColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                        ' In vertical mode each day label takes a three-row block like the date
                        ' cells beside it, so its third row gets height 30 and a medium bottom
                        ' line and Row advances by three. In horizontal mode the labels sit side
                        ' by side, one column per day.
                        If obVertical.Checked Then
                            ' Colorize MonthDay cell below
                            Call SetSpecialCellBackground(LocRng, 360, True)
                            LocRng2 = LocRng.Offset(2, 0)

                            Call SetSpecialCellBackground(LocRng2, 360, False)
                            LocRng2.RowHeight = 30

                            ' Border
                            Call SetSpecialCellBackground(LocRng2, 360, False)
                            With LocRng2.Borders(Excel.XlBordersIndex.xlEdgeBottom)
                                .LineStyle = Excel.XlLineStyle.xlContinuous
                                .Weight = Excel.XlBorderWeight.xlMedium
                                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                            End With

                            Row = Row + 3

                        Else
                            Col = Col + 1
                        End If
                    End With

                Next

            Else

                ' With dates in cells there are no day labels; the 31 columns from the start
                ' column only get width 18 (A to AE vertical, B to AF horizontal).
                For Day = 1 To 31
                    .Columns(Col).Select()
                    .Selection.ColumnWidth = 18
                    Col = Col + 1
                Next

            End If

            ' In this layout column A holds the day labels, so it is fitted to them.
            If obVertical.Checked And Not cbDatesInCells.Checked Then
                .Columns("A:A").EntireColumn.AutoFit()
            End If

DoNotTouchMeAnyFurther:

            ' Position of the first date, matching the label sections above. With a heading,
            ' vertical gives row 3 in column B (column A with dates in cells), and horizontal
            ' gives row 3, or row 2 with dates in cells, in column B.
            Row = IIf(cbHeading.Checked, 2, 1)
            If obVertical.Checked Or (obHorizontal.Checked And Not cbDatesInCells.Checked) Then
                Row = Row + 1
            End If
            Col = IIf(cbDatesInCells.Checked And obVertical.Checked, 1, 2)

            For Month = 1 To 12

                ' CurrDate restarts at the first of each month from CurrYear. The inner loop runs
                ' for the count that DaysOfMonth returns and steps CurrDate one day per pass.
                CurrDate = DateSerial(CurrYear, Month, 1)
                DaysInMonth = DaysOfMonth(CurrDate)

                For Day = 1 To DaysInMonth

                    LocRng = .Cells(Row, Col)

                    ' The January 1 cell is remembered so the full build can select it at the end.
                    If CurrDate.Month = 1 And CurrDate.Day = 1 Then
                        LocRng1 = LocRng
                    End If

                    With LocRng
                        ' Each date owns three cells stacked vertically: the date text on top, an
                        ' entry line below it and a third cell. All three are aligned to the top.
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                        LocRng.Offset(1, 0).VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                        LocRng.Offset(2, 0).VerticalAlignment = Excel.XlVAlign.xlVAlignTop

                        ' With dates in cells the text carries the day number and the abbreviated
                        ' weekday name; otherwise it carries only the weekday name, since the
                        ' labels already show the day number. Both follow the current culture.
                        If cbDatesInCells.Checked Then
                            strText = Format(CurrDate, "d ddd")
                        Else
                            strText = Format(CurrDate, "ddd")
                        End If

                        ' Insert calendar week number ...
                        If cbKWs.Checked And CurrDate.DayOfWeek = DayOfWeek.Monday Then
                            KW = "KW " & WOY(CurrDate)

                            strText = strText & "        " & KW
                            .Value = strText
                            ' ... but make it appear in a normal font
                            With .Characters(Len(strText) - Len(KW) + 1, _
                                Len(KW)).Font
                                .FontStyle = "Standard"
                                .Size = 8
                            End With
                        Else
                            .Value = strText
                        End If

                        ' The week-number refresh stops here for each date; colours, names,
                        ' borders and comments are written only during a full build.
                        If UpdateMode <> eUpdateMode.umKWs Then

                            ' First check for a Public Holiday
                            FoundDayNote = ""
                            SpecialDayColor = -1

                            ' FerienCheck returns a text for the date or an empty string. A hit
                            ' names the cell after its row and column, for example Ferien_3_2, and
                            ' fills the whole three-cell block with the holidays sample colour.
                            If cbFerien.Checked Then

                                strText = FerienCheck(CurrDate)

                                If Not strText = "" Then
                                    LocRng.Name = "Ferien_" & CStr(Row) & "_" & CStr(Col)
                                    FoundDayNote = strText

                                    SpecialDayColor = ColorTranslator.ToOle(lblHolidaysCell.BackColor)

                                    ' Colorize cell and the cells below
                                    .Interior.Color = SpecialDayColor
                                    .Interior.Pattern = Excel.XlPattern.xlPatternSolid
                                    .Interior.PatternColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic

                                    For Cnt1 = 1 To 2

                                        LocRng2 = LocRng.Offset(Cnt1, 0)

                                        With LocRng2
                                            .Interior.Color = SpecialDayColor
                                            .Interior.Pattern = Excel.XlPattern.xlPatternSolid
                                            .Interior.PatternColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                                        End With

                                    Next

                                End If

                            End If

                            ' Check if it's a special weekday
                            SpecialDay = False

                            ' At most one branch can match, because a date has a single weekday;
                            ' the checkbox for that weekday decides whether the date is marked.
                            If cbSa.Checked And CurrDate.DayOfWeek = DayOfWeek.Saturday Then
                                SpecialDay = True

                            ElseIf cbSo.Checked And CurrDate.DayOfWeek = DayOfWeek.Sunday Then
                                SpecialDay = True

                            ElseIf cbMo.Checked And CurrDate.DayOfWeek = DayOfWeek.Monday Then
                                SpecialDay = True

                            ElseIf cbDi.Checked And CurrDate.DayOfWeek = DayOfWeek.Tuesday Then
                                SpecialDay = True

                            ElseIf cbMi.Checked And CurrDate.DayOfWeek = DayOfWeek.Wednesday Then
                                SpecialDay = True

                            ElseIf cbDo.Checked And CurrDate.DayOfWeek = DayOfWeek.Thursday Then
                                SpecialDay = True

                            ElseIf cbFr.Checked And CurrDate.DayOfWeek = DayOfWeek.Friday Then
                                SpecialDay = True

                            End If

                            ' Saturday and Sunday each have their own style, and any other checked
                            ' weekday shares the MoFr style. The two cells below copy the date
                            ' cell's new fill, so a marked weekday replaces a Ferien fill on the
                            ' whole block.
                            If SpecialDay Then
                                ' Colorize cell and the cells below
                                If CurrDate.DayOfWeek = DayOfWeek.Saturday Then
                                    LocRng.Name = "Sa_" & CStr(Row) & "_" & CStr(Col)
                                    LocRng.Font.Bold = cbSaBold.Checked
                                    LocRng.Font.Color = ColorTranslator.ToOle(lblSaCell.ForeColor)
                                    LocRng.Interior.Color = ColorTranslator.ToOle(lblSaCell.BackColor)
                                ElseIf CurrDate.DayOfWeek = DayOfWeek.Sunday Then
                                    LocRng.Name = "So_" & CStr(Row) & "_" & CStr(Col)
                                    LocRng.Font.Bold = cbSoBold.Checked
                                    LocRng.Font.Color = ColorTranslator.ToOle(lblSoCell.ForeColor)
                                    LocRng.Interior.Color = ColorTranslator.ToOle(lblSoCell.BackColor)
                                Else
                                    LocRng.Name = "MoFr_" & CStr(Row) & "_" & CStr(Col)
                                    LocRng.Font.Bold = cbMoFrBold.Checked
                                    LocRng.Font.Color = ColorTranslator.ToOle(lblMoFrCell.ForeColor)
                                    LocRng.Interior.Color = ColorTranslator.ToOle(lblMoFrCell.BackColor)
                                End If
                                LocRng.Interior.Pattern = Excel.XlPattern.xlPatternSolid
                                LocRng.Interior.PatternColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic

                                For Cnt1 = 1 To 2

                                    LocRng2 = LocRng.Offset(Cnt1, 0)

                                    With LocRng2
                                        .Interior.Color = LocRng.Interior.Color
                                        .Interior.Pattern = Excel.XlPattern.xlPatternSolid
                                        .Interior.PatternColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                                    End With

                                Next

                            End If

                            ' If the example day is a custom day mark it so
                            If cbFeiertage.Checked Then

                                ' Look for a matching special day
                                strText = FeiertageCheck(CurrDate)

                                ' A FeiertageCheck hit is applied last, so its colour wins over
                                ' both the Ferien and the weekday fill. Its text is appended to
                                ' FoundDayNote after a line feed when a Ferien text is already
                                ' there.
                                If strText <> "" Then
                                    LocRng.Name = "Feiertag_" & CStr(Row) & "_" & CStr(Col)
                                    FoundDayNote = FoundDayNote & IIf(Not FoundDayNote = "", vbLf, "") & strText
                                    SpecialDayColor = ColorTranslator.ToOle(lblEntryCell.BackColor)

                                    LocRng.Interior.Color = SpecialDayColor

                                    LocRng.Font.Color = ColorTranslator.ToOle(lblEntryCell.ForeColor)

                                    ' Row below, too
                                    LocRng2 = LocRng.Offset(1, 0)
                                    With LocRng2

                                        .VerticalAlignment = Excel.XlVAlign.xlVAlignTop

                                        ' Special day text
                                        .Value = Trim(Split(strText, vbLf)(0))
                                        ' Commas are removed from that first line, so 'A, B'
                                        ' followed by a line feed and 'C' ends up as 'A B'; the
                                        ' full text remains available for the cell comment.
                                        .Value = Replace(.Value, ",", "")

                                        .Font.Name = clEntryFont.Text
                                        ' Val reads the leading number of the size text, so a text
                                        ' without one gives 0.
                                        .Font.Size = Val(clEntrySize.Text)
                                        .Font.Bold = cbEntryBold.Checked
                                        .Font.Italic = cbEntryItalic.Checked
                                        .Font.Underline = cbEntryUnderline.Checked

                                        .Font.Color = ColorTranslator.ToOle( _
                                            lblEntryCell.ForeColor)

                                        .Interior.Color = SpecialDayColor

                                    End With

                                    ' And the row below that, too
                                    LocRng2 = LocRng2.Offset(1, 0)
                                    ' This is the third cell of the block, two rows below the
                                    ' date, and it takes only the fill colour.
                                    With LocRng2
                                        .Interior.Color = SpecialDayColor
                                    End With

                                End If

                            End If

                            ' Small cell border
                            With LocRng.Borders(Excel.XlBordersIndex.xlEdgeTop)
                                .LineStyle = Excel.XlLineStyle.xlContinuous
                                .Weight = Excel.XlBorderWeight.xlThin
                                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                            End With

                            With LocRng.Borders(Excel.XlBordersIndex.xlEdgeLeft)
                                .LineStyle = Excel.XlLineStyle.xlContinuous
                                .Weight = Excel.XlBorderWeight.xlThin
                                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                            End With

                            With LocRng.Borders(Excel.XlBordersIndex.xlEdgeRight)
                                .LineStyle = Excel.XlLineStyle.xlContinuous
                                .Weight = Excel.XlBorderWeight.xlThin
                                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                            End With

                            ' The two cells below get left and right lines, and only the third
                            ' gets a bottom line. It is thin in vertical mode, where blocks stack
                            ' down a column, and medium in horizontal mode, where it closes the
                            ' month's row band.
                            For Cnt1 = 1 To 2
                                LocRng2 = LocRng.Offset(Cnt1, 0)

                                With LocRng2.Borders( _
                                    Excel.XlBordersIndex.xlEdgeLeft)
                                    .LineStyle = Excel.XlLineStyle.xlContinuous
                                    .Weight = Excel.XlBorderWeight.xlThin
                                    .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                                End With

                                With LocRng2.Borders( _
                                    Excel.XlBordersIndex.xlEdgeRight)
                                    .LineStyle = Excel.XlLineStyle.xlContinuous
                                    .Weight = Excel.XlBorderWeight.xlThin
                                    .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                                End With

                                If Cnt1 = 2 Then
                                    With LocRng2.Borders( _
                                       Excel.XlBordersIndex.xlEdgeBottom)
                                        .LineStyle = Excel.XlLineStyle.xlContinuous
                                        .Weight = IIf(obVertical.Checked, _
                                            Excel.XlBorderWeight.xlThin, Excel.XlBorderWeight.xlMedium)
                                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                                    End With

                                End If

                            Next

                            ' The comment is added hidden with width 180, so it shows when the
                            ' pointer rests on the cell. Adding a comment fails on a cell that
                            ' already has one; in a full build the sheet is new, and the
                            ' week-number refresh never reaches this step.
                            If FoundDayNote <> "" Then

                                'Note on callout

                                .AddComment(Missing.Value)
                                .Comment.Shape.Width = 180
                                .Comment.Visible = False
                                .Comment.Text(FoundDayNote, Missing.Value, Missing.Value)

                            End If

                        End If

                    End With

                    ' row & column pointer
                    If obVertical.Checked Then
                        ' Vertical sheets step down one three-row block per day, and horizontal
                        ' sheets one column to the right.
                        Row = Row + 3
                    Else
                        Col = Col + 1
                    End If

                    CurrDate = DateAdd(DateInterval.Day, 1, CurrDate)

                Next

                ' Increase column
                If obVertical.Checked Then
                    ' Vertical: back to the first date row and over to the next month's column, so
                    ' with a heading and day labels February starts at row 3, column 3.
                    ' Horizontal: down three rows per finished month, so with a heading and day
                    ' labels the row after January is 2 + 1 + 3 = 6, in column B.
                    Row = IIf(cbHeading.Checked, 2, 1) + _
                        1
                    Col = IIf(cbDatesInCells.Checked And obVertical.Checked, 1, 2) + _
                        Month
                Else
                    Row = IIf(cbHeading.Checked, 2, 1)
                    If Not cbDatesInCells.Checked Then
                        Row = Row + 1
                    End If
                    Row = Row + ((Month * 3))
                    Col = IIf(cbDatesInCells.Checked And obVertical.Checked, 1, 2)
                End If

            Next Month

#End Region

            ' Jumps straight to restoring Excel's settings.
            If UpdateMode = eUpdateMode.umKWs Then GoTo DoNotChangethisRoutine

' Runs after a full build. The logo travels through the Windows clipboard, so whatever the user
' had copied there is replaced.
DoesNothing:
            ' Paste logo into calender sheet
            Clipboard.SetData(DataFormats.Bitmap, picLogo.Image)

            ' Set range
            If obVertical.Checked Then
                ' The logo row lies below the last date block. Vertical blocks with a heading end
                ' at row 3 + 30 × 3 + 2 = 95, giving row 99; horizontal blocks with a heading end
                ' at row 38, giving 42. Without a heading both shift up by one.
                Row = 98 + IIf(cbHeading.Checked, 1, 0)
            Else
                Row = 41 + IIf(cbHeading.Checked, 1, 0)
            End If

            .Range("C" & CStr(Row)).Select()
            ' Pastes the clipboard bitmap as a picture positioned at column C of that row.
            .ActiveSheet.PasteSpecial(Format:="Bitmap", Link:=False, DisplayAsIcon:=False)

            .Range("E" & CStr(Row)).Select()
            ' Hyperlink hinzufügen
            .ActiveSheet.Hyperlinks.Add(Anchor:=.Selection, _
                Address:="http://www.office-tools.example/katalog", _
                TextToDisplay:="Klicken Sie hier für weitere kostenlose Office-Add-Ins...")

            ' C to K over two rows is centred without wrapping and then merged. DisplayAlerts is
            ' still off, so Excel's merge prompt does not appear.
            .Range("C" & CStr(Row) & ":K" & CStr(Row + 1)).Select()

            With .Selection

                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .WrapText = False
                .Orientation = 0

            End With

            .Selection.Merge()

            ' The split keeps the labels in view: it falls after the heading row and the label
            ' row, and after column A when that column holds labels. For example, vertical with a
            ' heading and day labels freezes rows 1 to 2 and column A, while horizontal with dates
            ' in cells freezes only column A.
            With .ActiveWindow

                Row = 1
                Col = 1

                If obVertical.Checked Then

                    If cbHeading.Checked Then Row = Row + 1

                    If cbDatesInCells.Checked Then
                        Col = 0
                    Else
                        Col = 1
                    End If

                Else

                    If cbHeading.Checked Then Row = Row + 1

                    If cbDatesInCells.Checked Then
                        Row = 0
                    End If

                End If

                ' Lock at X,Y
                .SplitColumn = Col
                .SplitRow = Row
                .FreezePanes = True
                ' Hides the window's row and column headers.
                .DisplayHeadings = False

            End With

            ' Select first day cell
            LocRng1.Select()

' Every path that turned ScreenUpdating off ends here. DisplayAlerts is switched back on even on
' the refresh paths, which never turned it off.
DoNotChangethisRoutine:
            .ScreenUpdating = True
            .DisplayAlerts = True

        End With

        ' Lets the form process pending messages once Excel's screen updating is back on.
        DoEvents()

    End Sub

#End Region

End Class
