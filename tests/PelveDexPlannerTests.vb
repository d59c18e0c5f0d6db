Imports System.Globalization
Imports System.IO
Imports Xunit
Imports PelveDex
Imports XL = Microsoft.Office.Interop.Excel

''' <summary>"Jahresplan anlegen": the planner sheet FillSheet builds, and the rules it rests on.</summary>
Public Class PelveDexPlannerTests

    ''' <summary>
    ''' xUnit makes a new instance for every test, so each test starts with the add-in's settings,
    ''' shared variables and data folder reset.
    ''' </summary>
    Sub New()
        PelveDexTests.ResetAddin()
    End Sub

    ''' <summary>The plan's year: the dialog preselects the next one.</summary>
    Private Shared ReadOnly Year As Integer = Date.Today.Year + 1
    ''' <summary>
    ''' Easter Sundays that the tests compare against. The lookup Easter(Year) throws when the
    ''' plan's year is not a key, so the table must cover every year Year can take while these tests
    ''' run.
    ''' </summary>
    Private Shared ReadOnly Easter As New Dictionary(Of Integer, Date) From {
        {2027, New Date(2027, 3, 28)}, {2028, New Date(2028, 4, 16)}, {2029, New Date(2029, 4, 1)}, {2030, New Date(2030, 4, 21)}}

    ''' <summary>
    ''' Presses "Jahresplan anlegen", lets setup choose in the dialog, presses "Anlegen" and hands the
    ''' sheet it built and the dialog to check (the dialog is then opened once more for reopen).
    ''' </summary>
    Private Shared Sub BuildPlan(setup As Action(Of frmMain), check As Action(Of XL.Worksheet, frmMain), Optional reopen As Action(Of frmMain) = Nothing)
        ' The whole run happens inside UI.Run, whose d sees each dialog as it opens. One add-in
        ' stays connected for both presses of the ribbon button and is disconnected at the end.
        UI.Run(Sub(d)
                   Dim addin = PelveDexTests.Connect()
                   ' Stays Nothing until the first main dialog has been handled, which tells the
                   ' handler whether a dialog is the first opening (build the plan) or the second
                   ' (reopen).
                   Dim built As XL.Worksheet = Nothing
                   d.OnDialog = Sub(f)
                                    Dim frm = TryCast(f, frmMain)
                                    ' Message boxes, input boxes and other forms are not answered
                                    ' by this handler.
                                    If frm Is Nothing Then Return
                                    If built Is Nothing Then
                                        UI.InDialog(d, f, Sub()
                                                              setup(frm)
                                                              frm.btnDoIt.PerformClick()
                                                              ' Read right after the click, so the test relies on
                                                              ' the built plan being the active sheet when btnDoIt
                                                              ' returns.
                                                              built = CType(gobjExcel.ActiveSheet, XL.Worksheet)
                                                              check(built, frm)
                                                          End Sub)
                                    Else
                                        ' Reached only on the second press, and that press happens
                                        ' only when reopen was given, so reopen is never Nothing
                                        ' here.
                                        UI.InDialog(d, f, Sub() reopen(frm))
                                    End If
                                End Sub
                   addin.rbtnRunAddIn.PerformClick()
                   ' Without reopen, a second press would reach the Else branch and call a Nothing
                   ' delegate.
                   If reopen IsNot Nothing Then addin.rbtnRunAddIn.PerformClick()
                   addin.Disconnect()
               End Sub)
    End Sub

    ''' <summary>
    ''' Excel's Cells are 1-based, so Cell(sheet, 1, 1) is A1.
    ''' </summary>
    Private Shared Function Cell(sheet As XL.Worksheet, row As Integer, column As Integer) As XL.Range
        Return sheet.Cells(row, column)
    End Function

    ''' <summary>
    ''' Excel's Interior.Color holds a BGR integer, and ToOle gives a form's colour the same
    ''' encoding, so label colours and cell fills compare directly.
    ''' </summary>
    Private Shared Function Ole(c As Color) As Integer
        Return ColorTranslator.ToOle(c)
    End Function

    <Fact>
    Public Sub Plan_VerticalWithWeekNumbersHolidaysAndWeekends()
        BuildPlan(Sub(frm)
                      frm.obGermany.Checked = True
                      frm.obVertical.Checked = True
                      frm.cbKWs.Checked = True
                      frm.cbFeiertage.Checked = True
                      frm.clBaseFont.SelectedItem = "DejaVu Serif"
                  End Sub,
                  Sub(sheet, frm)
                      ' Row 1 heading, row 2 the months, then three rows a day; column = month.
                      Assert.Equal("  Jahresplan " & Year, Cell(sheet, 1, 1).Value)
                      ' The month names fill row 2, columns A to L, in the sheet's German
                      ' spelling.
                      Assert.Equal({"Januar", "Februar", "März", "April", "Mai", "Juni", "Juli", "August", "September", "Oktober", "November", "Dezember"},
                                   Enumerable.Range(1, 12).Select(Function(m) CStr(Cell(sheet, 2, m).Value)))
                      ' Vertical layout: day d of month m starts at row 3 + (d-1)*3 in column m.
                      ' Day 1 of month 1 is row 3, column 1, and day 3 of month 10 is row 9,
                      ' column 10.
                      Dim dayCell = Function(day As Date) Cell(sheet, 3 + (day.Day - 1) * 3, day.Month)
                      ' The expected text is built with the current culture ("d ddd" gives the day
                      ' number and abbreviated weekday), so the sheet must use the same culture's
                      ' abbreviations.
                      Assert.Equal(Format(New Date(Year, 1, 1), "d ddd"), dayCell(New Date(Year, 1, 1)).Value)
                      ' The base font, set on the whole sheet before any cell was written, is that of the day cells.
                      Assert.Equal({"DejaVu Serif", "10"}, {dayCell(New Date(Year, 1, 1)).Font.Name, CStr(dayCell(New Date(Year, 1, 1)).Font.Size)})

                      ' The year's first Monday, reached in at most six steps. The test expects
                      ' its cell to carry the week number.
                      Dim monday = New Date(Year, 1, 1)
                      Do Until monday.DayOfWeek = DayOfWeek.Monday
                          monday = monday.AddDays(1)
                      Loop
                      ' With FirstFourDayWeek and Monday as the first day, week 1 is the first
                      ' week with four days in the new year. The first Monday is therefore week 1
                      ' when it falls on days 1 to 4, and week 2 on days 5 to 7.
                      Dim week = CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(monday, CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday)
                      ' The week number follows the day text after eight spaces, as "KW n".
                      Assert.Equal(Format(monday, "d ddd") & "        KW " & week, dayCell(monday).Value)

                      ' Good Friday is two days before Easter Sunday. A holiday's name sits in the
                      ' row under its day cell, in the same month column.
                      Dim goodFriday = Easter(Year).AddDays(-2)
                      Assert.Equal("Karfreitag", Cell(sheet, dayCell(goodFriday).Row + 1, goodFriday.Month).Value)
                      ' Row 3 + 2*3 + 1 = 10, column 10: the name row under day 3 of month 10, a
                      ' holiday on a fixed date.
                      Assert.Equal("Tag der Deutschen Einheit", Cell(sheet, 3 + 2 * 3 + 1, 10).Value)
                      ' The holiday's day cell also gets an Excel comment holding the holiday
                      ' text, plus the fill colour shown on the dialog's entry label.
                      Assert.Contains("Tag der Deutschen Einheit", dayCell(New Date(Year, 10, 3)).Comment.Text())
                      Assert.Equal(Ole(frm.lblEntryCell.BackColor), CInt(dayCell(New Date(Year, 10, 3)).Interior.Color))

                      ' Five and six days after the first Monday fall on that week's weekend.
                      ' Eight days after is the following Tuesday, a workday that must have no
                      ' fill.
                      Dim saturday = monday.AddDays(5), sunday = monday.AddDays(6), tuesday = monday.AddDays(8)
                      Assert.Equal(Ole(frm.lblSaCell.BackColor), CInt(dayCell(saturday).Interior.Color))
                      Assert.Equal(Ole(frm.lblSoCell.BackColor), CInt(dayCell(sunday).Interior.Color))
                      ' Sundays are written in bold as well as filled.
                      Assert.True(CBool(dayCell(sunday).Font.Bold))
                      Assert.Equal(XL.XlColorIndex.xlColorIndexNone, dayCell(tuesday).Interior.ColorIndex)

                      ' Panes are frozen under row 2, so the heading and month rows stay in view.
                      ' No column is frozen in the vertical layout.
                      Assert.Equal({2, 0}, {sheet.SplitRow, sheet.SplitColumn})
                      Assert.True(sheet.FreezePanes)
                      Assert.False(sheet.DisplayHeadings)
                      ' Below the 31 day blocks (the last one ends at row 95), the sheet holds
                      ' exactly one hyperlink, at E99, and one picture, whose top left cell is
                      ' C99.
                      Assert.Equal("E99", sheet.Hyperlinks.Single().Anchor)
                      Assert.Equal("C99", sheet.Pictures.Single().TopLeftCell)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Plan_HorizontalForAustriaWithSchoolHolidays_ChosenWithTheMouse_AndTheChoicesAreKept()
        ' After obYear1 is clicked, the plan is for the current year rather than the preselected
        ' next year, hence the separate thisYear.
        Dim thisYear = Date.Today.Year
        BuildPlan(Sub(frm)
                      ' Real mouse clicks, rather than setting Checked, so the dialog's click
                      ' handlers run as they would for a user. The check boxes below are set
                      ' directly.
                      UI.MouseClick(frm.obYear1)
                      UI.MouseClick(frm.obAustria)
                      UI.MouseClick(frm.obHorizontal)
                      frm.cbFeiertage.Checked = True
                      frm.cbFerien.Checked = True
                  End Sub,
                  Sub(sheet, frm)
                      ' Row 1 heading, then three rows a month from row 2; column A the month, then a column a day.
                      Assert.Equal("  Jahresplan " & thisYear, Cell(sheet, 1, 2).Value)
                      ' Every heading cell (A1:AF1) has the heading's gradient, from background 1 to the theme's colour.
                      Dim stops = Function(column As Integer) String.Join(",", Cell(sheet, 1, column).Interior.Gradient.ColorStops.Cast(Of XL.ColorStop).Select(Function(s) s.ThemeColor))
                      ' The first colour stop is theme colour 1 and the second is some other theme
                      ' colour. A1's stops then serve as the reference for the whole row.
                      Assert.Matches("^1,\d+$", stops(1))
                      ' Columns 1 to 32 are A plus one column for each possible day, so all 32
                      ' heading cells must carry A1's stops.
                      Assert.Equal(Enumerable.Repeat(stops(1), 32), Enumerable.Range(1, 32).Select(stops))
                      ' Horizontal layout: month m starts at row 2 + (m-1)*3 in column A, its name
                      ' followed by two spaces. Day d sits in column d + 1, so day 1 of month 1 is
                      ' B2.
                      Assert.Equal("Januar  ", Cell(sheet, 2, 1).Value)
                      Assert.Equal("Oktober  ", Cell(sheet, 2 + 9 * 3, 1).Value)
                      Assert.Equal(Format(New Date(thisYear, 1, 1), "d ddd"), Cell(sheet, 2, 2).Value)
                      ' No base font chosen: the empty name is refused, the cells keep their font and take size 10.
                      Assert.Equal("", frm.clBaseFont.Text)
                      ' This is the workbook's default font name with size 10: when no font is
                      ' picked, only the size is set.
                      Assert.Equal({"Calibri", "10"}, {Cell(sheet, 2, 2).Font.Name, CStr(Cell(sheet, 2, 2).Font.Size)})
                      ' Row 2 + 9*3 + 1 = 30 is the name row of month 10, and column 27 is day 26.
                      Assert.Equal("Nationalfeiertag", Cell(sheet, 2 + 9 * 3 + 1, 27).Value)
                      ' 20 July lies in Austria's summer holidays, 1 October does not.
                      Assert.Equal(Ole(frm.lblHolidaysCell.BackColor), CInt(Cell(sheet, 2 + 6 * 3, 21).Interior.Color))
                      ' Besides the fill, the cell's comment names the holiday period.
                      Assert.Contains("Sommerferien", Cell(sheet, 2 + 6 * 3, 21).Comment.Text())
                      ' Day 1 of month 10 (row 29, column 2) gets no comment at all, so Comment is
                      ' Nothing.
                      Assert.Null(Cell(sheet, 2 + 9 * 3, 2).Comment)
                      ' In this layout the month column is frozen instead of the top rows.
                      Assert.Equal({0, 1}, {sheet.SplitRow, sheet.SplitColumn})
                  End Sub,
                  Sub(frm)
                      ' Runs in the dialog's second opening: the orientation, country and
                      ' school-holiday choice from the first build are still set.
                      Assert.True(frm.obHorizontal.Checked)
                      Assert.True(frm.obAustria.Checked)
                      Assert.True(frm.cbFerien.Checked)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Plan_ALateDecemberMondayOfTheNextYearsFirstWeekShowsKW1()
        ' The first year to come whose last Monday (29, 30 or 31 December) opens week 1 of the next year.
        Dim planYear = Enumerable.Range(Date.Today.Year + 1, 7).First(Function(y) New Date(y, 12, 31).DayOfWeek <= DayOfWeek.Wednesday AndAlso New Date(y, 12, 31).DayOfWeek <> DayOfWeek.Sunday)
        ' Walks back from the year's last day to its last Monday, in at most six steps.
        Dim monday = New Date(planYear, 12, 31)
        Do Until monday.DayOfWeek = DayOfWeek.Monday
            monday = monday.AddDays(-1)
        Loop
        BuildPlan(Sub(frm)
                      UI.MouseClick(frm.obYearOther)
                      ' Relies on the list holding the current year at index 0, so that index
                      ' planYear minus the current year picks planYear.
                      frm.clYearOther.SelectedIndex = planYear - Date.Today.Year
                      ' Another year button and the fourth one again: the year is still the list's.
                      UI.MouseClick(frm.obYear1)
                      UI.MouseClick(frm.obYearOther)
                      frm.obVertical.Checked = True
                      frm.cbKWs.Checked = True
                  End Sub,
                  Sub(sheet, frm)
                      Assert.Equal("  Jahresplan " & planYear, Cell(sheet, 1, 1).Value)
                      ' Column 12 is month 12. For a Monday on day 30, the row is 3 + 29*3 = 90.
                      ' Its week is numbered 1, as the first week of the next year.
                      Assert.Equal(Format(monday, "d ddd") & "        KW 1", Cell(sheet, 3 + (monday.Day - 1) * 3, 12).Value)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Plan_ProtectedWorkbook_LeavesTheUsersSheetAlone()
        ' Written out here rather than through BuildPlan, because no plan sheet is expected and
        ' the dialog only needs its build button pressed.
        UI.Run(Sub(d)
                   Dim addin = PelveDexTests.Connect()
                   ' With the workbook structure protected, no sheet can be added.
                   gobjExcel.ActiveWorkbook.ProtectStructure = True
                   d.OnDialog = Sub(f)
                                    Dim frm = TryCast(f, frmMain)
                                    If frm IsNot Nothing Then UI.InDialog(d, f, Sub() frm.btnDoIt.PerformClick())
                                End Sub
                   addin.rbtnRunAddIn.PerformClick()
                   Dim sheet = CType(gobjExcel.ActiveSheet, XL.Worksheet)
                   ' Only the one default sheet remains, with A1 still empty and no picture
                   ' placed, so nothing was written onto the user's sheet instead.
                   Assert.Equal({"Tabelle1"}, gobjExcel.ActiveWorkbook.Sheets.Cast(Of XL.Worksheet).Select(Function(s) s.Name))
                   Assert.Null(Cell(sheet, 1, 1).Value)
                   Assert.Empty(sheet.Pictures)
                   addin.Disconnect()
               End Sub)
    End Sub

    <Fact>
    Public Sub Plan_NewNameLeftEmpty_LeavesTheUsersSheetAlone()
        UI.Run(Sub(d)
                   Dim addin = PelveDexTests.Connect()
                   ' Protected windows: the plan is built at once under its name, which the user's sheet has.
                   Dim user = CType(gobjExcel.ActiveSheet, XL.Worksheet)
                   ' The user's sheet takes the name the plan would get, so a new name has to be
                   ' asked for.
                   user.Name = "Jahresplan " & Year
                   gobjExcel.ActiveWorkbook.ProtectWindows = True
                   Dim asked = False
                   d.OnDialog = Sub(f)
                                    Dim box = TryCast(f, frmInpBoxEx)
                                    ' Both statements after Then belong to the single-line If: the
                                    ' input box is noted, then cancelled, which leaves the new
                                    ' name empty.
                                    If box IsNot Nothing Then asked = True : UI.InDialog(d, f, Sub() box.btnCancel.PerformClick())
                                    ' Should the main dialog open, it is cancelled, so only the
                                    ' name prompt could lead to a build.
                                    If TypeOf f Is frmMain Then UI.InDialog(d, f, Sub() CType(f, frmMain).btnCancel.PerformClick())
                                End Sub
                   addin.rbtnRunAddIn.PerformClick()
                   Assert.True(asked)
                   ' Only the user's sheet remains, with no pictures or merged cells from a partly
                   ' built plan. Screen updating and alerts must be back on after the cancel.
                   Assert.Equal({user}, gobjExcel.ActiveWorkbook.Sheets.Cast(Of XL.Worksheet))
                   Assert.Empty(user.Pictures)
                   Assert.Empty(user.MergedAreas)
                   Assert.True(gobjExcel.ScreenUpdating AndAlso gobjExcel.DisplayAlerts)
                   addin.Disconnect()
               End Sub)
    End Sub

    <Fact>
    Public Sub HolidayCodes_FixedEasterRelativeAndNthWeekday()
        ' Each code string is checked against the date it must yield in the given year, covering
        ' fixed dates, dates relative to Easter and the nth weekday of a month.
        Assert.Equal(New Date(2027, 10, 3), INICodeToDate("010031000000000", 2027))
        Assert.Equal(New Date(2027, 3, 26), INICodeToDate("020020000000000", 2027))
        Assert.Equal(New Date(2028, 6, 5), INICodeToDate("020500000010000", 2028))
        Assert.Equal(New Date(2027, 9, 19), INICodeToDate("030000903100000", 2027))
        ' The last Sunday of October (ord 6).
        Assert.Equal(New Date(2027, 10, 31), INICodeToDate("030001006100000", 2027))
        ' A code that is too short gives Date.MinValue instead of a date.
        Assert.Equal(Date.MinValue, INICodeToDate("0100310", 2027))
        ' EasterSunday must agree with the table for every year in it.
        For Each e In Easter
            Assert.Equal(e.Value, EasterSunday(e.Key))
        Next
    End Sub

    <Fact>
    Public Sub SchoolAndPublicHolidays_MatchOnlyTheirDates()
        UI.Run(Sub(d)
                   Dim frm As New frmMain
                   ' Loads the German school holidays into arrFerien; the checks below depend on
                   ' that data holding an Easter holiday period.
                   FerienLaden("DE")
                   ' Items.Add returns the new item's index, so this adds "*" and selects it in
                   ' one step.
                   frm.clBundesland.SelectedIndex = frm.clBundesland.Items.Add("*")
                   ' The text is the holiday name with the region, a comma, a line feed and the
                   ' period. The period's last day still matches.
                   Assert.Equal("Osterferien *, " & vbLf & " 22.03.2027 - 02.04.2027", frm.FerienCheck(New Date(2027, 4, 2)))
                   ' The day after the period gives an empty string.
                   Assert.Equal("", frm.FerienCheck(New Date(2027, 4, 3)))
                   ' An empty item in a date list, as a trailing comma gives, matches no day.
                   arrFerien(1).Termine &= ","
                   Assert.Equal("", frm.FerienCheck(New Date(2027, 4, 3)))
                   ' Loads the public holidays for the same country and year into arrFeiertage,
                   ' whose entry 1 then gets the same trailing comma.
                   FeiertageLaden("DE", 2027)
                   arrFeiertage(1).Termin &= ","
                   ' The holiday still matches despite the empty item. Its text carries the single
                   ' date instead of a period.
                   Assert.Equal("Tag der Deutschen Einheit, " & vbLf & "03.10.2027", frm.FeiertageCheck(New Date(2027, 10, 3)))
                   Assert.Equal("", frm.FeiertageCheck(New Date(2027, 10, 4)))
                   ' With "BY" selected, the day that matched under "*" gives no text, so
                   ' FerienCheck goes by the selected region.
                   frm.clBundesland.SelectedIndex = frm.clBundesland.Items.Add("BY")
                   Assert.Equal("", frm.FerienCheck(New Date(2027, 4, 2)))
                   ' The form was never shown, so it is disposed here.
                   frm.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub Example_LoadsTheAddinAndWritesTheSheet()
        Dim folder = UI.NewProgramFolder()
        Try
            ' Host's script clicks btnDone, then the ribbon button, then the build button, and
            ' then closes the frontmost window. Each step waits until its control exists and is
            ' enabled.
            Dim output = UI.RunHost(folder, "PelveDexHost.exe", "", "", "btnDone;rbtnRunAddIn;btnDoIt;!close")
            ' The output lists a cell as sheet!address, a tab, its value and a tab. The plan sheet
            ' here is named Vorschau.
            Assert.Contains("Vorschau!A2" & vbTab & "Januar" & vbTab, output)
            Assert.Contains("Vorschau!A3" & vbTab & Format(New Date(Year, 1, 1), "d ddd") & vbTab, output)
            ' A line a sheet, and a cell's font after its fill and bold.
            Assert.Contains("Vorschau" & vbTab & "Blatt 1" & vbTab & "Register -" & vbLf, output)
            ' After the value come the fill as #RRGGBB, "fett" for bold, and the font as name,
            ' size and colour, all separated by tabs and ending the line.
            Assert.Matches("Vorschau!A2\tJanuar\t#[0-9A-F]{6}\tfett\tCalibri 12 #000000\n", output)
        Finally
            ' Deleted with its contents even when the run or an assertion fails.
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
