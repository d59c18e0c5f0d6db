Module Feiertage
    ' Variablen Deklarieren

    'Für die Arbeit mit der INI-Datei
    Public Const cstrININame As String = "STHolidays.ini"
    Public strINIPath As String
    Public Const cstrRegApp As String = "DranoNia"
    Public Const cstrRegSec As String = "OLFeiertage"
    Public Const cstrRegKey As String = "InstallPath"
    Public Const cstrRegistryErr As String = "Fehler beim Zugriff auf die Registrierungsdatenbank. DranoNia Feiertags-Assistent kann nicht geladen werden."

    'Standard Fehlermeldung
    Public Const cstrStdError As String = "Es ist ein Fehler aufgetreten."
    Public Const cstrErrNr As String = "Fehlernummer "

    'Grundlegende String-Variablen
    Public Const cstrBefore As String = "vor"
    Public Const cstrAfter As String = "nach"
    Public Const cstrBefore2 As String = "vor dem"
    Public Const cstrAfter2 As String = "nach dem"
    Public Const cstrIn As String = "im"
    Public Const cstrFirst As String = "ersten"
    Public Const cstrSecnd As String = "zweiten"
    Public Const cstrThird As String = "dritten"
    Public Const cstrFourth As String = "vierten"
    Public Const cstrFifth As String = "fünften"
    Public Const cstrLast As String = "letzten"
    Public Const cJan As String = "Januar"
    Public Const cFeb As String = "Februar"
    Public Const cMar As String = "März"
    Public Const cApr As String = "April"
    Public Const cMay As String = "Mai"
    Public Const cJun As String = "Juni"
    Public Const cJul As String = "Juli"
    Public Const cAug As String = "August"
    Public Const cSep As String = "September"
    Public Const cOct As String = "Oktober"
    Public Const cNov As String = "November"
    Public Const cDez As String = "Dezember"
    Public Const cSun As String = "Sonntag"
    Public Const cMon As String = "Montag"
    Public Const cTue As String = "Dienstag"
    Public Const cWed As String = "Mittwoch"
    Public Const cThu As String = "Donnerstag"
    Public Const cFri As String = "Freitag"
    Public Const cSat As String = "Samstag"
    Public Const cstrDateSample As String = "Testen für"

    '(Kurz-)Datumsausgabeformat mit der Funktion "Format" erzeugen
    Public Const cLDate As String = "ddd, dd.MM.yyyy"

    'Variablen für das "Edit"-Dialog
    Public Const cstrEditDlgInvalidChr As String = "Der Name darf nicht mit '[' beginnen."
    Public Const cstrEditDlgInputErr As String = "Sie haben einen ungültigen Wert eingegeben!"
    Public Const cstrEditDlgTxtName As String = "Geben Sie bitte einen Namen ein."
    Public Const cstrEditDlgChgName1 As String = "Die bisherige Bezeichnung"
    Public Const cstrEditDlgChgName2 As String = "wird geändert in"
    Public Const cstrEditDlgChgName3 As String = "Wollen Sie fortfahren?"

    'Variablen für das "Main"-Dialog
    Public Const cstrMainDlgGroupDel1 As String = "Wollen Sie die Gruppe"
    Public Const cstrMainDlgGroupDel2 As String = "tatsächlich löschen?"
    Public Const cstrMainDlgGroupDel3 As String = "WARNUNG!"
    Public Const cstrMainDlgGroupDel4 As String = "Wenn Sie die Gruppe löschen, löschen Sie auch alle zugeordneten Ereignisse."
    Public Const cstrMainDlgGroupDel5 As String = "Wollen Sie fortfahren?"
    '----------------------------------
    Public Const cstrMainDlgGroupAdd1 As String = "Möchten Sie eine neue Gruppe anlegen?"
    Public Const cstrMainDlgGroupAdd2 As String = "Ja - erstellt eine neue Gruppe"
    Public Const cstrMainDlgGroupAdd3 As String = "Nein - ändert den Namen der Gruppe"
    Public Const cstrMainDlgGroupAdd4 As String = "Abbrechen - macht Ihre Änderungen rückgängig"
    '----------------------------------
    Public Const cstrMainDlgKeyDel1 As String = "Wollen Sie den Feiertag/das Ereignis"
    Public Const cstrMainDlgKeyDel2 As String = "komplett aus den Listen entfernen?"
    '----------------------------------
    Public Const cstrMainDlgAddCal1 As String = "Alle Termine aus dem Listenfeld "
    Public Const cstrMainDlgAddCal2 As String = "mit den ausgewählten Ereignissen "
    Public Const cstrMainDlgAddCal3a As String = "werden für das Jahr "
    Public Const cstrMainDlgAddCal3b As String = "werden für die Jahre "
    Public Const cstrMainDlgAddCal4 As String = " bis "
    Public Const cstrMainDlgAddCal5 As String = "in den Kalender eingetragen."
    Public Const cstrMainDlgAddCal6 As String = "Sie werden informiert, "
    Public Const cstrMainDlgAddCal7 As String = "wenn der Vorgang abgeschlossen ist."
    Public Const cstrMainDlgAddCal8 As String = "Es sind keine Termine für den Kalender ausgewählt!"
    Public Const cstrMainDlgFinished As String = "Termine wurden in den Kalender eingetragen."
    '----------------------------------
    Public Const cstrManualInput As String = "In Outlook 2000 müssen Sie die Kategorie(n) von Hand eingeben."

    Public intPubList As Integer
    Public strPubSection As String
    Public strPubEvtName As String
    Public blnPubNew As Boolean

    ' Deklarationen für die Funktionen "GetPrivateProfileSection" und "WritePrivateProfileSection"
    Private Declare Function GetPrivateProfileSectionNames Lib "kernel32.dll" _
                    Alias "GetPrivateProfileSectionNamesA" _
                    (ByVal lpszReturnBuffer As String, _
                    ByVal nSize As Integer, _
                    ByVal lpFileName As String) As Integer

    Private Declare Function GetPrivateProfileString Lib "kernel32" _
                        Alias "GetPrivateProfileStringA" _
                    (ByVal lpApplicationName As String, _
                     ByVal lpKeyName As String, _
                     ByVal lpDefault As String, _
                    ByVal lpReturnedString As String, _
                    ByVal nSize As Integer, _
                    ByVal lpFileName As String) As Integer

    Private Declare Function WritePrivateProfileSection Lib "kernel32" _
                Alias "WritePrivateProfileSectionA" _
                (ByVal lpAppName As String, _
                ByVal lpString As String, _
                ByVal lpFileName As String) As Integer

    Private Declare Function WritePrivateProfileString Lib "kernel32" _
                Alias "WritePrivateProfileStringA" _
                (ByVal lpApplicationName As String, _
                ByVal lpKeyName As String, _
                ByVal lpString As String, _
                ByVal lpFileName As String) As Integer

    ' Deklarationen für API-Aufruf von SHGetFolderPath
    Private Declare Function SHGetFolderPath Lib "shfolder" _
        Alias "SHGetFolderPathA" (ByVal hWndOwner As Long, _
                                ByVal nFolder As Long, _
                                ByVal hToken As Long, _
                                ByVal dwFlags As Long, _
                                ByVal pszPath As String) As Long

    Public Const CSIDL_FOLDER_MASK As Long = 255
    Private Const SHGFP_TYPE_CURRENT As Integer = 0
    Private Const SHGFP_TYPE_DEFAULT As Integer = 1
    Private Const CSIDL_FLAG_DONT_VERIFY As Long = &H4000&
    Private Const CSIDL_FLAG_MASK As Long = &HFF00&
    Private Const MAX_PATH As Integer = 260

    Public Function INICodeToDate(ByVal INICode As String, _
                Optional ByVal yr As Integer = 0) As Date
        'Die Funktion nimmt den ihr übergebenen Wert und versucht, ihn als 15-stelligen
        'Einsprungscode mit folgendem Aufbau zu interpretieren.

        'Syntax:
        'ab Pos.  Name      Beispiel
        '1        Option    02   (1 = Fixdatum, 2 = Tage um Ostern, 3 = x-ter Wochentag, 4/5 = Wochentag relativ zu einem Tag)
        '3        Tag       015
        '6        Monat     10
        '8        NR.       01   (1 = erster,2 = zweiter, usw
        '10       WTag      3    (siehe Wochentagsnamen im Modul)
        '11       Richtung  1    (0 = davor, 1 = danach)
        '12       X-ter-Tag 1
        '13       Tag2      09

        Dim def_date As Date

        Dim op As Integer           'Enthält Option
        Dim d As Integer            'Macht den absoluten Tag aus
        Dim d2 As Integer           'Enthält Tag2
        Dim M As Integer            'Enthält Monat
        Dim ord As Integer          'Enthält Ordnungszahl bzw. Tag im Monat
        Dim wd As Integer           'Enthält Wochentag
        Dim ba1 As Integer          'Enthält Vorzeichen des Zahlenwertes
        Dim ba2 As Integer          'Enthält Betrag des Zahlenwertes

        ' Only 15-character codes are read. Any other length returns the default Date, 1 January
        ' of year 1. A non-digit character in a field raises a conversion error. Position 15 is
        ' never read.
        If Len(INICode) = 15 Then
            If yr = 0 Then yr = Now.Year 'falls autom. ergänzt
            op = CType(Left(INICode, 2), Integer)
            d = CType(Mid(INICode, 3, 3), Integer)
            M = CType(Mid(INICode, 6, 2), Integer)
            ord = CType(Mid(INICode, 8, 2), Integer)
            wd = CType(Mid(INICode, 10, 1), Integer)
            ba1 = CType(Mid(INICode, 11, 1), Integer)
            ba2 = CType(Mid(INICode, 12, 1), Integer)
            d2 = CType(Mid(INICode, 13, 2), Integer)
            ' An op outside 1 to 5 leaves def_date at its default, and so does a ba2 outside 0 to
            ' 2 in case 5.
            Select Case op
                Case 1
                    'Wenn der Code mit "1" beginnt, dann heißt das Fixdatum.
                    'Was jetzt bleibt, sind d und M also eine Datumsangabe
                    def_date = DateSerial(yr, M, d)
                ' ba1 0 becomes -1, and any other digit is used as the multiplier itself. Example:
                ' d = 2 with direction 0 in 2026 gives 5 April minus 2 = 3 April.
                Case 2
                    'Tage vor oder nach Ostern. d enthält die Differenz in Tagen.
                    If ba1 = 0 Then
                        'Richtung 0 heißt: Tage vor Ostern, also negative Differenz.
                        ba1 = -1
                    End If
                    'EasterSunday steht im Modul.
                    def_date = DateAdd(DateInterval.Day, d * ba1, EasterSunday(yr))
                Case 3
                    ' ord 6 or higher means the last such weekday. Example: for the last Sunday of
                    ' October 2026, the first Sunday of November is the 1st, and 7 days back gives
                    ' 25 October. For M = 12, M + 1 = 13 rolls into January of the next year
                    ' through DateSerial.
                    If ord < 6 Then
                        'Der ord-te Wochentag wd im Monat M.
                        def_date = FirstXofY(yr, M, wd, ord, 1)
                    Else
                        'Der letzte Wochentag soundso im Monat: es wird der erste
                        'des Folgemonats ermittelt und von da 7 Tage zurückgezählt.
                        def_date = DateAdd(DateInterval.Day, -7, FirstXofY(yr, M + 1, wd, 1, 1))
                    End If
                Case 4
                    ' Only 0 means before; any other digit counts as after.
                    If ba1 = 0 Then
                        'Richtung davor: ord Wochen vor dem ersten Wochentag ab dem Tag d.
                        def_date = DateAdd(DateInterval.Day, -(ord * 7), FirstXofY(yr, M, wd, 1, d))
                    Else
                        'Richtung danach: der ord-te Wochentag ab dem Tag d.
                        def_date = FirstXofY(yr, M, wd, ord, d)
                    End If
                Case 5
                    'Wochentag relativ zu einem Tag im Monat, verschoben um d Tage.
                    'Falls ba1 0 ist, wird die Verschiebung abgezogen.
                    If ba1 = 0 Then ba1 = -1
                    ' In case 5, ba1 only sets the sign of the d-day shift. ord, wd and d2 place
                    ' the weekday as in case 4.
                    Select Case ba2
                        Case 0
                            'ord Wochen vor dem ersten Wochentag ab Tag2, um d Tage verschoben
                            def_date = DateAdd(DateInterval.Day, -(ord * 7) + (ba1 * d), FirstXofY(yr, M, wd, 1, d2))
                        Case 1
                            'der ord-te Wochentag ab Tag2, um d Tage verschoben
                            def_date = DateAdd(DateInterval.Day, ba1 * d, FirstXofY(yr, M, wd, ord, d2))
                        Case 2
                            'der ord-te Wochentag im Monat, um d Tage verschoben
                            def_date = DateAdd(DateInterval.Day, ba1 * d, FirstXofY(yr, M, wd, ord, 1))
                    End Select
            End Select
            INICodeToDate = def_date
        End If
    End Function

    Public Function EasterSunday(ByVal y As Integer) As Date
        ' Berechnet den Ostersonntag als Datum des Jahres y
        ' Fehler 5, wenn y < 1583 oder > 8202
        Dim a As Integer, b As Integer, c As Integer, d As Integer, e As Integer, m As Integer, n As Integer, q As Integer
        ' This function has no handler, so error 5 passes up through INICodeToDate to the caller's
        ' handler. Op 2 codes therefore fail for years outside this range.
        If y < 1583 Or y > 8202 Then Err.Raise(5)
        n = y \ 100                  ' Berechnung von n fuer julian/gregorian. Kalender
        q = y \ 400
        m = 15 + n - q - (8 * n + 13) \ 25
        n = 6 + n - q - 2
        a = y Mod 19
        b = y Mod 4
        c = y Mod 7
        d = (19 * a + m) Mod 30
        e = (2 * b + 4 * c + 6 * d + n) Mod 7
        ' Example 2026: a = 12, d = 12 and e = 2, so n = 36. DateSerial(2026, 3, 36) gives 5
        ' April.
        n = 22 + d + e
        ' n is a day of March, and values above 31 roll into April through DateSerial. n = 57 (26
        ' April) becomes 19 April. n = 56 with a > 10 and d = 28 becomes 18 April.
        If n = 57 Then
            n -= 7
        ElseIf n = 56 And
               a > 10 And
               d = 28 Then
            n -= 7
        End If
        EasterSunday = DateSerial(y, 3, n)
    End Function

    ''' <summary>
    ''' With ord 1 and start 1 the result is the first wday in month mon. Each further ord adds one
    ''' week.
    ''' </summary>
    Public Function FirstXofY(ByVal y As Integer, ByVal mon As Integer, ByVal wday As Integer, _
                        Optional ByVal ord As Integer = 1, Optional ByVal start As Integer = 1) As Date
        ' Amerikanischer Wochentag: So:1, Mo:2, usw.
        Dim xday As Integer, dfo As Integer
        Dim lwds As Long, lwdi As Long, ld As Long, lfx As Long

        ' Weekday is counted from the day after wday, so wday itself is day 7 and dfo runs 0 to 6:
        ' the days from the 1st to the first wday of the month. Example: October 2026 starts on a
        ' Thursday. For Sunday (1) the week starts Monday, xday is 4 and dfo is 3, which gives the
        ' 4th.
        xday = Weekday(DateSerial(y, mon, 1), wday Mod 7 + 1)
        '  Anzahl Tage bis 1. xday
        dfo = 7 - xday
        ld = (ord - 1) * 7
        ' Adds one week for every Monday-based week boundary between the 1st and day start. With
        ' start = 1 nothing is added.
        lwds = DateDiff("ww", DateSerial(y, mon, 1), DateSerial(y, mon, start), _
                                                    FirstDayOfWeek.Monday, _
                                                    FirstWeekOfYear.FirstFourDays)
        lwdi = lwds * 7
        lfx = ld + lwdi
        ' DateSerial carries day numbers past the month end into the next month. An ord with no
        ' matching weekday left therefore yields a date in the following month, with no error.
        FirstXofY = DateSerial(y, mon, 1 + dfo + lfx)
    End Function

    Public Function SetINICode(ByVal op As Integer, ByVal d As Integer, _
                                   ByVal M As Integer, ByVal ord As Integer, _
                                   ByVal wd As Integer, ByVal ba1 As Integer, _
                                   ByVal ba2 As Integer, ByVal d2 As Integer) _
                                   As String
        'Hier wird nach folgendem Schema gearbeitet:
        'Op  Tag    Mon  Nr  So  Vz.  Betrag Tag2
        'Die Funktion liefert einen 14-stelligen String zurück.
        'Kürzere Werte werden mit Nullen am Anfang aufgefüllt.

        Dim inicode(7) As String

        inicode(0) = Format(op, "00")
        inicode(1) = Format(d, "000")
        inicode(2) = Format(M, "00")
        inicode(3) = Format(ord, "00")
        inicode(4) = Format(wd, "0")
        inicode(5) = Format(ba1, "0")
        inicode(6) = Format(ba2, "0")
        inicode(7) = Format(d2, "00")

        ' Format pads but never cuts. A value wider than its field, or a negative one with its
        ' minus sign, lengthens the string and shifts every later field, which INICodeToDate reads
        ' by fixed position.
        SetINICode = inicode(0) & inicode(1) & inicode(2) & _
                     inicode(3) & inicode(4) & inicode(5) & _
                     inicode(6) & inicode(7)
    End Function

    Private Function SubstQuotes(ByVal strString As String) As String
        On Error Resume Next
        Dim strTemp As String
        ' Single quotes are doubled first, then double quotes, e.g. a"b'c becomes a""b''c.
        strTemp = Replace(strString, "'", "''")
        strTemp = Replace(strTemp, """", """""")
        SubstQuotes = strTemp
    End Function


    ''' <summary>
    ''' Points strINIPath at STHolidays.ini in the user's AppData folder and creates the file if
    ''' missing.
    ''' </summary>
    Public Sub SetINIFolder()
        On Error GoTo SetINIPath_Error
        Dim strTempPath As String               'AppDataPath
        Dim strTempFileName As String            'AppDataPath mit INI-Dateiname
        Dim intFreeFile As Integer

        ' Windows-Pfad für AppData des aktuellen Benutzers einsetzen
        strTempPath = AppDataPath()
        ' With no AppData path, strINIPath is cleared, so later reads have no file.
        If strTempPath = "" Then
            strINIPath = ""
            MsgBox(cstrRegistryErr, MsgBoxStyle.Critical, txtTitel)
            Exit Sub
        End If

        ' Ausgabepfad sicherstellen
        strTempPath = AddSlash(strTempPath)

        strTempFileName = strTempPath & cstrININame

        ' Dir returns "" for a missing file. Opening in Append mode creates it empty.
        If Dir(strTempFileName) = "" Then
            'Datei existiert noch nicht
            intFreeFile = FreeFile()
            FileOpen(intFreeFile, strTempFileName, OpenMode.Append)
            FileClose(intFreeFile)
        End If

        ' strINIPath is set only once the file exists. After an error it keeps its previous value.
        strINIPath = strTempFileName

SetINIPath_End:
        Exit Sub
SetINIPath_Error:
        FileClose(intFreeFile)
        MsgBox(cstrStdError & " (INI-Datei-Initialisierung)" & vbCr & cstrErrNr & Err.Number & ":" & vbCr & Err.Description, MsgBoxStyle.Critical, txtTitel)
        Resume SetINIPath_End
    End Sub


    Private Function MustBeChanged(ByVal Val1 As Object, _
            ByVal Val2 As Object, _
            Optional ByVal booDesc As Boolean = False) As Boolean

        'Diese Funktion vergleicht zwei Werte in Abhängigkeit vom übergebenen
        'Typ und der Sortierrichtung und kann selbsttätig erkennen, ob
        'z.B. 2 > 10 ist. Erkennt Strings, Zahlen und Datum.
        'Falls Val1 größer als Val2 ist, wird True zurückgegeben;
        'booDesc kehrt das Ergebnis um.

        If IsDate(Val1) And IsDate(Val2) Then
            ' The date test comes first, so two values that both pass IsDate are compared as
            ' dates, not as numbers or text.
            MustBeChanged = (CType(Val1, Date) > CType(Val2, Date)) 'Daten

        ElseIf IsNumeric(Val1) And IsNumeric(Val2) Then
            MustBeChanged = (Val1 > Val2)                           'Zahlen
        Else
            ' CompareMethod.Text ignores case. StrComp returns 1 only when Val1 sorts after Val2.
            MustBeChanged = (StrComp(CType(Val1, String), CType(Val2, String), _
                CompareMethod.Text) = 1)                            'String
        End If

        ' Equal values give False, but True when booDesc is set. In a descending sort a later
        ' equal entry is therefore moved ahead of an earlier one.
        MustBeChanged = MustBeChanged Xor booDesc                   'Richtung
    End Function

    ''' <summary>
    ''' Sorts in place. Arrays are reference types, so the caller's array changes although the
    ''' parameter is ByVal. After an error the array is left partly sorted.
    ''' </summary>
    Public Sub ShellSort1DArray(ByVal aSortArray As Object, Optional ByVal bDescending As Boolean = False)

        'Sortiert ein 1D-Array (Shellsort).
        'With the parameter bDescending you can sort in descending order

        On Error GoTo ShellSort_Error

        Dim lngGap As Long
        Dim lngLc As Long, lngCC As Long
        Dim lngLo, lngHi, lngR As Long

        Dim lngTemp As Object

        lngLo = LBound(aSortArray)
        lngHi = UBound(aSortArray)
        lngR = lngHi - lngLo + 1

        ' Gaps follow 1, 4, 13, 40 and so on. The gap grows until it exceeds the element count,
        ' and each pass divides it by 3 before use. Example: with 10 elements the gap reaches 13,
        ' and the passes run with 4 and then 1.
        Do
            lngGap = lngGap * 3 + 1
        Loop Until lngGap > lngR

        Do
            lngGap = lngGap \ 3
            For lngCC = lngGap + lngLo To lngHi
                lngLc = lngCC
                lngTemp = aSortArray(lngCC)
                Do While MustBeChanged(aSortArray(lngLc - lngGap), lngTemp, bDescending)
                    aSortArray(lngLc) = aSortArray(lngLc - lngGap)
                    lngLc = lngLc - lngGap
                    ' The loop condition reads index lngLc - lngGap, so this check must stay
                    ' inside the loop to keep that index at or above the lower bound.
                    If lngLc - lngGap < lngLo Then Exit Do
                Loop
                aSortArray(lngLc) = lngTemp
            Next
        Loop Until lngGap = 1

ShellSort_End:
        Exit Sub

ShellSort_Error:
        MsgBox(cstrStdError & " (1D-Sortierung)" & vbCr & cstrErrNr & Err.Number & ":" & vbCr & Err.Description, MsgBoxStyle.Critical, txtTitel)
        Resume ShellSort_End

    End Sub

    Public Sub ShellSort2DArray(ByVal aSortArray As Object, ByVal lngSortCol As Byte, Optional ByVal bDescending As Boolean = False)

        'Sortiert ein 2D-Array mit zwei Spalten nach der Spalte lngSortCol (Shellsort).
        'With the parameter bDescending you can sort in descending order

        On Error GoTo ShellSort2_Error

        Dim lngGap As Long
        Dim lngLc As Long, lngCC As Long
        Dim lngLo, lngHi, lngR As Long
        Dim lngMark As Long

        Dim lngTemp1, lngTemp2


        lngLo = LBound(aSortArray)
        lngHi = UBound(aSortArray)
        lngR = lngHi - lngLo + 1

        ' Picks the other column: sort column 0 gives 1, and 1 gives 0. The array must have
        ' exactly the columns 0 and 1.
        lngMark = lngSortCol * -1 + 1

        Do
            lngGap = lngGap * 3 + 1
        Loop Until lngGap > lngR

        Do
            lngGap = lngGap \ 3
            For lngCC = lngGap + lngLo To lngHi
                lngLc = lngCC
                lngTemp1 = aSortArray(lngCC, lngSortCol)
                lngTemp2 = aSortArray(lngCC, lngMark)

                ' Both columns move together, so each key stays with its value.
                Do While MustBeChanged(aSortArray(lngLc - lngGap, lngSortCol), lngTemp1, bDescending)
                    aSortArray(lngLc, lngSortCol) = aSortArray(lngLc - lngGap, lngSortCol)
                    aSortArray(lngLc, lngMark) = aSortArray(lngLc - lngGap, lngMark)
                    lngLc = lngLc - lngGap
                    If lngLc - lngGap < lngLo Then Exit Do
                Loop

                aSortArray(lngLc, lngSortCol) = lngTemp1
                aSortArray(lngLc, lngMark) = lngTemp2
            Next
        Loop Until lngGap = 1

ShellSort2_End:
        Exit Sub

ShellSort2_Error:
        MsgBox(cstrStdError & " (2D-Sortierung)" & vbCr & cstrErrNr & Err.Number & ":" & vbCr & Err.Description, MsgBoxStyle.Critical, txtTitel)
        Resume ShellSort2_End

    End Sub

    ''' <summary>
    ''' Fills aOutputArray with the "key=value" lines of section strSection. If there are none, it
    ''' holds one element that is Nothing.
    ''' </summary>
    Public Sub ReadINICode(ByVal strSection As String, ByRef aOutputArray() As String, ByVal intMark As Integer)

        ' General variables

        Dim intCount As Integer
        Dim objelement As String
        Dim aTempArray() As String
        Dim iIndex As Integer, i As Integer
        Dim intLength As Integer
        Dim strTempString As String
        Dim strTempIndex As String

        On Error Resume Next

        'Puffer in Dateigröße anlegen und Abschnitt lesen
        intLength = CType(FileLen(strINIPath), Integer)
        ' The buffer is as long as the file, since a section cannot hold more characters. If
        ' FileLen fails because of an empty or missing path, On Error Resume Next carries on with
        ' length 0, and the result is the one-element array.
        strTempString = StrDup(intLength, vbNullChar)
        ' The API writes the lines separated by null characters and returns the count written,
        ' without the final terminator.
        intLength = GetPrivateProfileSection(strSection, strTempString, Len(strTempString), strINIPath)
        strTempString = Left(strTempString, intLength)

        aTempArray = Split(strTempString, vbNullChar)

        'Initialize Element Count
        intCount = 0

        'Parse Multi Strings to an 1D Array
        For iIndex = LBound(aTempArray) To UBound(aTempArray)
            ' The first empty piece marks the end of the list.
            If aTempArray(iIndex) = "" Then Exit For

            ReDim Preserve aOutputArray(intCount)
            aOutputArray(intCount) = aTempArray(iIndex)
            intCount = intCount + 1
        Next

        'found NOTHING?
        If intCount = 0 Then
            'keine Feiertage im aktuellen INI-File
            ReDim aOutputArray(intCount)
        End If

        ReDim aTempArray(0)
    End Sub

    ''' <summary>
    ''' Turns the 1D "key=value" array into a 2D array. Column 0 holds the key and column 1 the date
    ''' in aYear as "MMdd" text, the layout ShellSort2DArray sorts.
    ''' </summary>
    Public Sub SplitINICode(ByRef aOutputArray As Object, ByVal aYear As Integer)

        On Error GoTo SplitINICode_Fehler
        Dim aTemp As Object
        Dim iIndex As Integer
        Dim l_uBound As Long
        Dim strOrigStr As String

        'Store Array
        aTemp = aOutputArray

        'Read UBound
        l_uBound = UBound(aTemp, 1)

        'Clear original array
        ReDim aOutputArray(l_uBound, 1)

        'get key/value pairs
        For iIndex = 0 To l_uBound
            strOrigStr = aTemp(iIndex)

            ' An entry without "=" makes InStr return 0, and Left then raises an error. The
            ' handler puts the original 1D array back.
            aOutputArray(iIndex, 0) = Left(strOrigStr, InStr(strOrigStr, "=") - 1)
            ' "MMdd" text sorts in calendar order within one year, e.g. 0403 before 1025. A code
            ' INICodeToDate cannot read because of its length gives "0101".
            aOutputArray(iIndex, 1) = Format(INICodeToDate(Mid(strOrigStr, InStr(strOrigStr, "=") + 1, Len(strOrigStr)), aYear), "MMdd")
        Next
SplitINICode_Ende:
        Exit Sub
SplitINICode_Fehler:
        MsgBox(cstrStdError & " (1D-Sortierung)" & vbCr & cstrErrNr & Err.Number & ":" & vbCr & Err.Description, MsgBoxStyle.Critical, txtTitel)
        aOutputArray = aTemp
        Resume SplitINICode_Ende
    End Sub

End Module
