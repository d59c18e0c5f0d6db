''' <summary>
''' Reads a license file through a native license engine, copies its properties into the shared
''' LICInfos record, and maps the numeric license type onto the module-wide edition flags.
''' InitLICInfos is the entry point: it finds the file, calls ReadLicenseInfos (which opens the
''' engine, checks the read status, pulls each property through GetKeyValue and closes the engine),
''' then either computes trial days left from an encoded start date kept in the current-user
''' registry or checks the license's version string against v3.00. CheckLicenses and
''' Check30DaysPeriod read the flags and LICInfos afterwards, so InitLICInfos must run before either
''' of them. Check30DaysPeriod runs a trial for the GratisVers edition and shares the same registry
''' value as the type-0 trial.
''' </summary>
Module modXlSlicer

    ''' <summary>
    ''' Status codes returned by ReadLicFile and GetLicStatus. ReadLicenseInfos and ReportStatus
    ''' turn them into text, and properties are read only when the status is LIC_OKAY.
    ''' </summary>
    Private Const LIC_UNDEFINED As Byte = 0
    Private Const LIC_MISSING As Byte = 1
    Private Const LIC_INCOMPATIBLE As Byte = 2
    Private Const LIC_CORRUPTED As Byte = 3
    Private Const LIC_OKAY As Byte = 4
    Private Const LIC_FATAL As Byte = 5

    ''' <summary>
    ''' Holds the properties of one license. ReadLicenseInfos fills every field except strInstDate
    ''' and intDaysLeft, which the trial code derives. InitLICInfos resets all fields before each
    ''' read.
    ''' </summary>
    Public Structure tLICInfos
        Public strProdName As String
        Public strProdCode As String
        Public strVers As String
        Public strSerNum As String
        ''' <summary>
        ''' InitLICInfos branches on these values: 0 is a trial, 1 is single user, 2 to 250 is a
        ''' network seat count, and 251, 252 and 255 are separate editions. The value -1 is set by
        ''' the reset and means no license was read.
        ''' </summary>
        Public intLicType As Short
        Public strUserName As String
        Public strUserCompany As String
        Public strUserStreet As String
        Public strUserCity As String
        Public strExpires As String
        Public strInstDate As String
        Public intDaysLeft As Integer
    End Structure : Public LICInfos As tLICInfos

    ''' <summary>
    ''' Cleared by InitLICInfos and then set from intLicType. More than one flag can be true at
    ''' once: type 255 sets both EnterpriseVers and NetVers, and a running trial also sets NetVers.
    ''' </summary>
    Public LightVers As Boolean
    Public GratisVers As Boolean
    Public DemoVers As Boolean
    Public EnterpriseVers As Boolean
    Public SingleUserVers As Boolean
    Public NetVers As Boolean

    Public NoTimerCheck As Boolean

    ''' <summary>
    ''' Entry points of the native license engine. License is the handle returned by OpenLicEngine.
    ''' </summary>
    Public Declare Function ReadLicFile Lib "DranoNiaSlicer.dll" (ByVal License As Integer, ByVal Path As String) As Byte
    Private Declare Function UseLicScrambler Lib "DranoNiaSlicer.dll" (ByVal License As Integer, ByVal Scrambler As Integer) As Boolean
    Private Declare Function GetLicStatus Lib "DranoNiaSlicer.dll" (ByVal License As Integer) As Byte
    ''' <summary>
    ''' Writes into the caller's preallocated Buffer, up to Size characters, and returns the count
    ''' written, which the callers use to trim the padding.
    ''' </summary>
    Private Declare Function GetLicProperty Lib "DranoNiaSlicer.dll" (ByVal License As Integer, ByVal Key As String, ByVal Buffer As String, ByVal Size As Integer) As Integer

    ''' <summary>
    ''' Returns True for an expired trial, a light or gratis edition, or a single-user license when
    ''' frmLicense reports a shortage. For the network seat shortage it shows a message but still
    ''' returns False.
    ''' </summary>
    Function CheckLicenses() As Boolean

        On Error Resume Next

        Dim strMsg As String
        Dim iAns As MsgBoxResult

        CheckLicenses = False
        ' Nothing is reported unless frmLicense says more copies are running than the license
        ' covers, so the result stays False.
        If Not frmLicense.TooFewLICs Then Exit Function

        strMsg = ""
        ' A trial with days remaining produces no message. Only an exhausted trial does.
        If LICInfos.intLicType = 0 Then
            If LICInfos.intDaysLeft <= 0 Then
                strMsg = IIf(CurrLang = 0, "Testphase abgelaufen...", "Evaluation period expired...")
                Beep() : iAns = MsgBox(strMsg, vbExclamation, txtTitel)
                ' Cleared so that the shared MsgBox below does not show the expiry text a second
                ' time.
                strMsg = ""
                CheckLicenses = True
            End If
        ElseIf LICInfos.intLicType = 251 Or LICInfos.intLicType = 252 Then
            strMsg = IIf(CurrLang = 0, "Sie setzen eine Light-/Gratis-Version des Add-Ins auf mehr als 5 Rechnern ein - bitte Administrator verständigen, dass eine Netzwerk-Lizenz benötigt wird!", "You are running a light/gratis version on more than 5 machines - please inform administrator that a network license is required!")
            CheckLicenses = True
        ElseIf LICInfos.intLicType = 1 Then
            strMsg = IIf(CurrLang = 0, "Sie setzen eine Einzelplatz-Version des Add-Ins auf mehreren Rechnern ein - bitte Administrator verständigen, dass eine Netzwerk-Lizenz benötigt wird!", "You are running a single user version on different machines - please inform administrator that a network license is required!")
            CheckLicenses = True
        Else
            ' For network licenses intLicType is the seat count, so with 12 copies running and
            ' type 10 the message reads 12 against 10.
            strMsg = IIf(CurrLang = 0, "Es sind momentan " & frmLicense.UsedLICs & " Add-Ins im Einsatz, aber nur " & LICInfos.intLicType & " Lizenzen verfügbar - bitte Administrator informieren, dass mehr Lizenzen benötigt werden!", "There are " & frmLicense.UsedLICs & " add-ins running, but only " & LICInfos.intLicType & " licenses available - please inform administrator that more licenses are requiered!")
        End If

        If strMsg <> "" Then
            Beep() : MsgBox(strMsg, vbCritical, txtTitel)
        End If

        ' Errors skipped by On Error Resume Next are cleared so they do not reach the caller's Err
        ' object.
        Err.Clear()

    End Function

    ''' <summary>
    ''' The string is filled with 255 null characters because the native call writes into its
    ''' memory. The returned length then trims it, so a 7-character value comes back as
    ''' Left(sBuffer, 7). Values are capped at 255 characters by the Size argument.
    ''' </summary>
    Private Function GetKeyValue(ByVal Lic As Long, ByVal Key As String) As String

        Dim sBuffer As String
        Dim lSize As Long

        sBuffer = New String(vbNullChar, 255)
        lSize = GetLicProperty(Lic, Key, sBuffer, 255)
        GetKeyValue = Left(sBuffer, lSize)

    End Function

    ''' <summary>
    ''' Reads a property the same way as GetKeyValue but returns it as display text in the form "Key
    ''' = value".
    ''' </summary>
    Private Function KeyValuePair(ByVal Lic As Long, ByVal Key As String) As String

        Dim sBuffer As String
        Dim lSize As Long

        sBuffer = New String(vbNullChar, 255)
        lSize = GetLicProperty(Lic, Key, sBuffer, 255)
        KeyValuePair = Key & " = " & Left(sBuffer, lSize)

    End Function

    ''' <summary>
    ''' Returns True only when the engine opens and the file status is LIC_OKAY. In that case
    ''' LICInfos receives the file's properties. The engine handle is closed on every path.
    ''' </summary>
    Function ReadLicenseInfos(ByVal strFName As String) As Boolean

        Dim Lic As Long
        Dim strStatus As String
        Dim Status As Byte
        Dim DllPassword As String
        Dim sMsg As String

        ReadLicenseInfos = False
        strStatus = ""

        DllPassword = "<LIC_ENGINE_PASSWORD>"
        Lic = OpenLicEngine(DllPassword)

        ' A zero handle is treated as failure to open the engine. The function returns False after
        ' showing a message.
        If Lic = 0 Then
            sMsg = IIf(CurrLang = 0, "Lizenz kann nicht verifiziert werden!", "Can't verify license file!")
            Beep() : MsgBox(sMsg, vbOKOnly + vbCritical, txtTitel)
            CloseLicEngine(Lic)
        Else
            Status = ReadLicFile(Lic, strFName)
            ' Any status other than LIC_OKAY is turned into text for the message. A code outside
            ' the known constants leaves strStatus empty, so the message shows "()".
            If Status <> LIC_OKAY Then
                Select Case Status
                    Case LIC_UNDEFINED
                        strStatus = "Status undefined"
                    Case LIC_MISSING
                        strStatus = "License file missing"
                    Case LIC_INCOMPATIBLE
                        strStatus = "License file incompatible"
                    Case LIC_CORRUPTED
                        strStatus = "License file corrupted"
                    Case LIC_OKAY
                        strStatus = "License file okay"
                    Case LIC_FATAL
                        strStatus = "Fatal error"
                End Select
                Beep() : MsgBox("Can't read license file (" & strStatus & ")!", vbOKOnly + vbCritical, txtTitel)
                CloseLicEngine(Lic)
            Else
                ' Each property is looked up by its literal key as stored in the license file.
                LICInfos.strProdName = GetKeyValue(Lic, "Produktname")
                LICInfos.strProdCode = GetKeyValue(Lic, "Produktcode")
                LICInfos.strVers = GetKeyValue(Lic, "Version")
                LICInfos.strSerNum = GetKeyValue(Lic, "S/N#")
                ' Val reads only the leading digits, so a missing or non-numeric value gives 0,
                ' which InitLICInfos then handles as a trial license.
                LICInfos.intLicType = CShort(Val(GetKeyValue(Lic, "Lizenz")))
                LICInfos.strUserName = GetKeyValue(Lic, "Name")
                LICInfos.strUserCompany = GetKeyValue(Lic, "Firma")
                LICInfos.strUserStreet = GetKeyValue(Lic, "Strasse")
                LICInfos.strUserCity = GetKeyValue(Lic, "PLZOrt")
                LICInfos.strExpires = GetKeyValue(Lic, "Gültig bis")

                CloseLicEngine(Lic)
                ReadLicenseInfos = True
            End If
        End If

    End Function

    ''' <summary>
    ''' Shows a status as text after the given prefix. A code outside the known constants leaves the
    ''' text empty.
    ''' </summary>
    Private Sub ReportStatus(ByVal Prefix As String, ByVal Status As Byte)

        Dim Msg As String

        Msg = ""
        Select Case Status
            Case LIC_UNDEFINED
                Msg = "Status undefined"
            Case LIC_MISSING
                Msg = "License file missing"
            Case LIC_INCOMPATIBLE
                Msg = "License file incompatible"
            Case LIC_CORRUPTED
                Msg = "License file corrupted"
            Case LIC_OKAY
                Msg = "License file okay"
            Case LIC_FATAL
                Msg = "Fatal error"
        End Select
        MsgBox(Prefix & ": " & Msg & "...")

    End Sub

    ''' <summary>
    ''' Return codes are 0 for success, -1 when the file is not found (the initial value), -2 when
    ''' it cannot be read, -3 when the trial has expired or cannot be set up, and -4 for a version
    ''' mismatch. Every exit passes through ProcExit.
    ''' </summary>
    Function InitLICInfos(ByVal BeQuiet As Boolean) As Integer

        Dim sMsg As String, taskID As Long
        Dim strLicPath As String, strLicFile As String
        Dim dtSetupDate As Date, dtNow As Date, dtExpires As Date
        Dim intDateDiff As Integer, lngCurrentVersion As Integer, lngSmallVersion As Integer, intCurrToleranceLevel As Integer, intSmallToleranceLevel As Integer
        Dim strRegPath As String, strRegValue As String, strLICVers As String, strSmallVersion As String

        On Error Resume Next

        InitLICInfos = -1
        ' Flags and fields are reset so that a failed read keeps no edition left over from an
        ' earlier call.
        GratisVers = False : LightVers = False : DemoVers = False : EnterpriseVers = False
        SingleUserVers = False : NetVers = False

        LICInfos.intLicType = -1
        LICInfos.strUserCity = ""
        LICInfos.strSerNum = "" : LICInfos.strInstDate = "" : LICInfos.strExpires = ""
        LICInfos.intDaysLeft = 0
        LICInfos.strProdCode = "" : LICInfos.strProdName = "" : LICInfos.strUserCompany = "" : LICInfos.strUserName = "" : LICInfos.strUserStreet = "" : LICInfos.strVers = ""

        ' The LICFilePath folder is tried first. If the file is not there, the install path from
        ' the application's saved settings is used, and the check below decides.
        strLicPath = LICFilePath()
        If Dir(strLicPath & "obvato xl-jahresplan.lic", FileAttribute.Normal) = "" Then
            WriteLOG("! No LIC: " & strLicPath)
            strLicPath = AddSlash(GetSetting("DranoNia", "XlJahresplan", "InstallPath", ""))
            WriteLOG("! InstallPath: " & strLicPath)
        End If

        strLicFile = strLicPath & "obvato xl-jahresplan.lic"
        ' If the file is still not found, the function returns -1. BeQuiet suppresses only the
        ' message, not the result.
        If Dir(strLicFile, FileAttribute.Normal) = "" Then
            If Not BeQuiet Then
                sMsg = IIf(CurrLang = 0, "Lizenzdatei nicht gefunden - bitte Installation prüfen! Lizenzdatei 'obvato xl-jahresplan.lic' muss sich im Verzeichnis '" & PathOnly(strLicFile) & "' befinden...", "License file not found - please check installation! License file 'obvato xl-jahresplan.lic' must be available in '" & PathOnly(strLicFile) & "'...")
                Beep() : MsgBox(sMsg, vbOKOnly + vbCritical, txtTitel)
            End If
            GoTo ProcExit
        End If

        ' ReadLicenseInfos shows its own error message whatever BeQuiet is set to.
        If Not ReadLicenseInfos(strLicFile) Then InitLICInfos = -2 : GoTo ProcExit

        If LICInfos.intLicType = 0 Then

            DemoVers = True
            ' Within the trial branch, errors jump to ProcErr1 instead of being skipped, so a
            ' start date that cannot be read or written returns -3.
            On Error GoTo ProcErr1

            ' On first run today's date is written in encoded form. The code then applies Encr
            ' with the same key to the stored value to get the date back, so it relies on Encr
            ' being its own inverse.
            strRegPath = "Software\Microsoft\Office\Common\" & "QMSession" & UCase("PJPTS")
            strRegValue = My.Computer.Registry.CurrentUser.GetValue(strRegPath)
            If strRegValue = "" Then
                strRegValue = Encr(Format(Now, "Short Date"), 69)
                My.Computer.Registry.CurrentUser.SetValue(strRegPath, strRegValue)
                strRegValue = Encr(strRegValue, 69)
            Else
                strRegValue = Encr(strRegValue, 69)
            End If

            ' Both dates pass through Short Date, so the time of day is dropped and the
            ' differences below are whole days.
            dtNow = CDate(Format(Now, "Short Date"))

            dtSetupDate = CDate(Format(CStr(strRegValue), "Short Date"))
            LICInfos.strInstDate = Format(dtSetupDate, "Short Date")

            ' An expiry date in the file takes priority. An empty value or one starting with "??"
            ' means none, and the default window from the start date applies instead.
            If LICInfos.strExpires <> "" And Left(LICInfos.strExpires, 2) <> "??" Then
                dtExpires = CDate(Format(LICInfos.strExpires, "Short Date"))
                LICInfos.strExpires = Format(dtExpires, "Short Date")

                ' A clock set before the recorded start date, or a date past expiry, gives zero
                ' days left.
                If dtNow < dtSetupDate Or dtNow > dtExpires Then
                    LICInfos.intDaysLeft = 0
                Else
                    ' For example, with expiry on the 20th and today the 5th, 15 days are left.
                    intDateDiff = Int((dtExpires - dtNow).TotalDays)
                    LICInfos.intDaysLeft = intDateDiff
                End If
            Else
                If dtNow < dtSetupDate Then
                    LICInfos.intDaysLeft = 0
                Else
                    ' The default window is 31 days minus the days since the start date. A trial
                    ' started 10 days ago has 21 days left, and after 31 days the value is zero or
                    ' negative.
                    intDateDiff = Int(31 - Math.Abs(DateDiff(DateInterval.Day, dtNow, dtSetupDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)))
                    LICInfos.intDaysLeft = intDateDiff
                End If
            End If

            ' An exhausted trial returns -3 before any edition flag besides DemoVers is set.
            If LICInfos.intDaysLeft <= 0 Then
                sMsg = IIf(CurrLang = 0, "Testphase abgelaufen...", "Evaluation period expired...")
                Beep()
                If taskID = 1 Then
                    procShowOrder()
                ElseIf taskID = 2 Then
                    runURL("http://www.vendor-shop.example/katalog/xl-jahresplan")
                End If
                InitLICInfos = -3 : GoTo ProcExit
            End If

            ' A running trial gets NetVers either way. Only the last 7 days also prepare a warning
            ' text.
            If LICInfos.intDaysLeft <= 7 Then
                NetVers = True
                sMsg = IIf(CurrLang = 0, "Testphase läuft in " & CStr(LICInfos.intDaysLeft) & " Tag(en) ab...", "Evaluation period will end in " & CStr(LICInfos.intDaysLeft) & " day(s)...")
                Beep()
                If taskID = 1 Then
                    procShowOrder()
                ElseIf taskID = 2 Then
                    runURL("http://www.vendor-shop.example/katalog/xl-jahresplan")
                End If
            Else
                NetVers = True
            End If

            ' Resume Next is restored so that later steps cannot jump to ProcErr1.
            On Error Resume Next

        ElseIf LICInfos.intLicType = 1 Then
            SingleUserVers = True
        ElseIf LICInfos.intLicType > 1 And LICInfos.intLicType <= 250 Then
            NetVers = True
        ElseIf LICInfos.intLicType = 251 Then
            LightVers = True
        ElseIf LICInfos.intLicType = 252 Then
            GratisVers = True
        ElseIf LICInfos.intLicType = 255 Then
            EnterpriseVers = True
            NetVers = True
        End If

        ' From here on the edition is fixed, and only the version check can still change the
        ' result.
        InitLICInfos = 0

        ' Only paid editions are checked. A version string without a leading "!", or exactly
        ' "v3.00" after the "!", passes unchanged.
        If SingleUserVers Or NetVers Or EnterpriseVers Then
            strLICVers = Trim(LICInfos.strVers)
            If Left(strLICVers, 1) = "!" Then
                strLICVers = Mid(strLICVers, 2)
                If strLICVers <> "v3.00" Then
                    ' The leading "v" is dropped. The major number is taken from the digits before
                    ' the dot. The second value keeps one character past the dot, so for "3.00" it
                    ' takes "3.0", and Val then gives 3.
                    strSmallVersion = Mid(strLICVers, 2)
                    lngSmallVersion = CInt(Val(Left(strSmallVersion, InStr(strSmallVersion, ".", CompareMethod.Binary) - 1)))
                    intSmallToleranceLevel = CInt(Val(Left(strSmallVersion, InStr(strSmallVersion, ".", CompareMethod.Binary) + 1)))

                    strSmallVersion = Mid("v3.00", 2)
                    lngCurrentVersion = CInt(Val(Left(strSmallVersion, InStr(strSmallVersion, ".", CompareMethod.Binary) - 1)))
                    intCurrToleranceLevel = CInt(Val(Left(strSmallVersion, InStr(strSmallVersion, ".", CompareMethod.Binary) + 1)))

                    ' With equal major numbers, the license passes when both tolerance values are
                    ' on the same side of 50. A license major number above the current one also
                    ' passes. Every other case falls through to -4.
                    If lngCurrentVersion = lngSmallVersion Then
                        If intCurrToleranceLevel < 50 And intSmallToleranceLevel < 50 Then
                            GoTo ProcExit
                        ElseIf intCurrToleranceLevel >= 50 And intSmallToleranceLevel >= 50 Then
                            GoTo ProcExit
                        End If
                    ElseIf lngCurrentVersion < lngSmallVersion Then
                        GoTo ProcExit
                    End If
                    ' The mismatch is logged whatever BeQuiet is set to.
                    InitLICInfos = -4
                    WriteLOG("Wrong LIC: " & strLICVers & ", requiered: v3.00")
                    If Not BeQuiet Then
                        sMsg = IIf(CurrLang = 0, "Falsche Version der Lizenz (" & strLICVers & ") - Sie benötigen eine Lizenz für die Version ", "Wrong version of license (" & strLICVers & ") - you need a License for version ") & "v3.00" & "..."
                        Beep()
                        If taskID = 1 Then runURL("http://www.vendor-shop.example/katalog/xl-jahresplan")
                    End If
                End If
            End If
        End If

' The single exit point. It refreshes the title text and clears Err so that skipped errors do not
' reach the caller.
ProcExit:
        GetTitleText()
        Err.Clear()
        Exit Function

' Reached only from errors in the trial branch. It shows the error description, returns -3, and
' Resume ProcExit also resets the error state.
ProcErr1:
        sMsg = IIf(CurrLang = 0, "Demo-Version kann auf diesem System nicht eingesetzt werden - bitte Support verständigen...", "Demo version can't be initialized on this system - please contact support...")
        Beep() : MsgBox(sMsg & vbNewLine & vbNewLine & Err.Description, vbOKOnly + vbExclamation, txtTitel)
        InitLICInfos = -3

        Resume ProcExit

    End Function

    ''' <summary>
    ''' Only the GratisVers edition is gated, and every other edition gets True at once. The
    ''' function returns False when the user declines the trial or the 30 days have run out.
    ''' </summary>
    Function Check30DaysPeriod()

        On Error Resume Next

        Dim iAns As MsgBoxResult, strMsg As String
        Dim strRegValue As String, strInstallDate As String, strExpiryDate As String
        Dim lngDateDiff As Long, dtSetup As Date, dtExpiry As Date, dtNow As Date
        Dim sKey As String

        Check30DaysPeriod = True
        If Not GratisVers Then Exit Function

        sKey = "HKEY_CURRENT_USER\Software\Microsoft\Office\Common"
        ' The value is read by its full hive path, the same location InitLICInfos uses. An empty
        ' result means no trial has started yet, so the user is asked.
        strRegValue = My.Computer.Registry.GetValue(sKey, "QMSession" & UCase("PJPTS"), "")

        If strRegValue = "" Then
            Beep()
            iAns = MsgBox("Diese Funktion steht nur in der Pro-Version des SheetPicker zur Verfügung. Möchten Sie sie kostenlos für 30 Tage testen?", vbInformation + vbYesNo, txtTitel)
            ' Accepting starts the trial today, and the value is stored encoded just as in
            ' InitLICInfos.
            If iAns = vbYes Then
                strRegValue = Encr(Format(Now, "Short Date"), 69)
                My.Computer.Registry.SetValue(sKey, "QMSession" & UCase("PJPTS"), strRegValue)
                strRegValue = Encr(strRegValue, 69)
            Else
                Check30DaysPeriod = False : Exit Function
            End If
        Else
            strRegValue = Encr(strRegValue, 69)
        End If

        ' The same whole-day arithmetic as the trial branch in InitLICInfos: an expiry date in the
        ' file if there is one, otherwise 31 days from the start date.
        dtNow = CDate(Format(Now, "Short Date"))
        dtSetup = CDate(Format(CStr(strRegValue), "Short Date"))
        LICInfos.strInstDate = Format(dtSetup, "Short Date")

        If LICInfos.strExpires <> "" And Left(LICInfos.strExpires, 2) <> "??" Then
            dtExpiry = CDate(Format(LICInfos.strExpires, "Short Date"))
            LICInfos.strExpires = Format(dtExpiry, "Short Date")
            If dtNow < dtSetup Or dtNow > dtExpiry Then
                LICInfos.intDaysLeft = 0
            Else
                lngDateDiff = Int((dtExpiry - dtNow).TotalDays)
                LICInfos.intDaysLeft = lngDateDiff
            End If
        Else
            If dtNow < dtSetup Then
                LICInfos.intDaysLeft = 0
            Else
                lngDateDiff = 31 - Math.Abs(DateDiff(DateInterval.Day, dtNow, dtSetup, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                LICInfos.intDaysLeft = lngDateDiff
            End If
        End If

        ' An exhausted trial shows a message, opens the order page and returns False.
        If LICInfos.intDaysLeft <= 0 Then
            strMsg = "Diese Funktion steht nur in der Pro-Version des DranoNia SheetPicker zur Verfügung. Sie haben sie bereits für 30 Tage kostenlos getestet. Zur Freischaltung können Sie den DranoNia SheetPicker für einen geringen Betrag in die Pro-Version umwandeln und damit die Weiterentwicklung dieses Tools unterstützen."
            Beep()
            iAns = MsgBox(strMsg, vbExclamation, txtTitel)
            runURL("http://www.vendor-shop.example/katalog/xl-jahresplan-pro")
            Check30DaysPeriod = False : Exit Function
        End If

        ' In the last 7 days the user is warned and offered the order page, but the result stays
        ' True.
        If LICInfos.intDaysLeft <= 7 Then
            Dim strTage As String

            ' The German text needs a singular phrase when exactly one day is left.
            If LICInfos.intDaysLeft = 1 Then
                strTage = "einen weiteren Tag"
            Else
                strTage = "weitere " & LICInfos.intDaysLeft & " Tage"
            End If

            strMsg = "Diese Funktion steht Ihnen noch für " & strTage & " zum Testen zur Verfügung. Zur endgültigen Freischaltung können Sie den DranoNia SheetPicker für einen geringen Betrag in eine Pro-Version umwandeln und damit die Weiterentwicklung dieses Tools unterstützen. Bestellinformationen für Pro-Version anzeigen?"
            Beep()
            iAns = MsgBox(strMsg, vbYesNo + vbQuestion + vbCritical, txtTitel)
            If iAns = vbYes Then runURL("http://www.vendor-shop.example/katalog/xl-jahresplan-pro")
        Else
            Check30DaysPeriod = True
        End If

    End Function

End Module
