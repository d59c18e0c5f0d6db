Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Module modZenroRel
    ''' <summary>
    ''' Win32 constants and API declarations come first, then the module-wide state read by the
    ''' helpers below. SC_CLOSE and MF_GRAYED further down are the command id and flag that
    ''' DisableCloseButton passes to EnableMenuItem.
    ''' </summary>
    Private Const ERROR_SUCCESS As Short = 0
    Private Const MAX_DOMAIN_NAME_LEN As Short = 128
    Private Const MAX_HOSTNAME_LEN As Short = 128
    Private Const MAX_SCOPE_ID_LEN As Short = 256
    Private Const SC_CLOSE As Integer = 61536
    Private Const MF_GRAYED As Integer = 1

    ''' <summary>
    ''' ShowWindow commands. Several names share a value: SW_MAXIMIZE and SW_SHOWMAXIMIZED are both
    ''' 3, and SW_NORMAL and SW_SHOWNORMAL are both 1.
    ''' </summary>
    Public Const SW_HIDE As Integer = 0
    Public Const SW_MAXIMIZE As Integer = 3
    Public Const SW_MINIMIZE As Integer = 6
    Public Const SW_NORMAL As Integer = 1
    Public Const SW_SHOW As Integer = 5
    Public Const SW_RESTORE As Integer = 9
    Public Const SW_SHOWMAXIMIZED As Integer = 3
    Public Const SW_SHOWMINIMIZED As Integer = 2
    Public Const SW_SHOWMINNOACTIVE As Integer = 7
    Public Const SW_SHOWNA As Integer = 8
    Public Const SW_SHOWNOACTIVATE As Integer = 4
    Public Const SW_SHOWNORMAL As Integer = 1
    Public Const WM_KILLFOCUS As Long = 8

    ''' <summary>
    ''' ShellEx only matches ERROR_BAD_FORMAT from this group. The SE_ERR_ values are ShellExecute
    ''' failure codes, and each one is 32 or lower, which is why ShellEx treats any result above 32
    ''' as success.
    ''' </summary>
    Private Const ERROR_FILE_NOT_FOUND As Long = 2
    Private Const ERROR_PATH_NOT_FOUND As Long = 3
    Private Const ERROR_BAD_FORMAT As Long = 11
    Private Const SE_ERR_ACCESSDENIED As Integer = 5
    Private Const SE_ERR_ASSOCINCOMPLETE As Integer = 27
    Private Const SE_ERR_DDEBUSY As Integer = 30
    Private Const SE_ERR_DDEFAIL As Integer = 29
    Private Const SE_ERR_DDETIMEOUT As Integer = 28
    Private Const SE_ERR_DLLNOTFOUND As Integer = 32
    Private Const SE_ERR_FNF As Integer = 2
    Private Const SE_ERR_NOASSOC As Integer = 31
    Private Const SE_ERR_PNF As Integer = 3
    Private Const SE_ERR_OOM As Integer = 8
    Private Const SE_ERR_SHARE As Integer = 26

    ''' <summary>
    ''' PlaySound flags that are combined with Or into dwFlags. SND_SYNC is zero, so leaving out
    ''' SND_ASYNC means the call blocks until the sound ends.
    ''' </summary>
    Public Const SND_ALIAS As Integer = &H10000
    Public Const SND_ALIAS_ID As Integer = &H110000
    Public Const SND_APPLICATION As Integer = &H80
    Public Const SND_ASYNC As Integer = &H1
    Public Const SND_FILENAME As Integer = &H20000
    Public Const SND_LOOP As Integer = &H8
    Public Const SND_MEMORY As Integer = &H4
    Public Const SND_NODEFAULT As Integer = &H2
    Public Const SND_NOSTOP As Integer = &H10
    Public Const SND_NOWAIT As Integer = &H2000
    Public Const SND_PURGE As Integer = &H40
    Public Const SND_RESOURCE As Integer = &H40004
    Public Const SND_SYNC As Integer = &H0

    ''' <summary>
    ''' Late-bound host application object. When it is Nothing, GetApplicationName and
    ''' GetApplicationVersion use their own fallbacks instead of reading its Name or Version.
    ''' </summary>
    Public gobjApplication As Object
    Public gobjAssy As System.Reflection.Assembly

    ''' <summary>
    ''' mouse_event flags. Without an absolute flag, MOUSEEVENTF_MOVE treats dx and dy as a relative
    ''' move, and the button flags act at the current cursor position.
    ''' </summary>
    Public Const MOUSEEVENTF_LEFTDOWN As Integer = &H2
    Public Const MOUSEEVENTF_LEFTUP As Integer = &H4
    Public Const MOUSEEVENTF_MIDDLEDOWN As Integer = &H20
    Public Const MOUSEEVENTF_MIDDLEUP As Integer = &H40
    Public Const MOUSEEVENTF_RIGHTDOWN As Integer = &H8
    Public Const MOUSEEVENTF_RIGHTUP As Integer = &H10
    Public Const MOUSEEVENTF_MOVE As Integer = &H1

    ''' <summary>
    ''' Window the scheduled-click timer is bound to. SchedMouseClick sets it, and the timer
    ''' callback passes it to KillTimer.
    ''' </summary>
    Public hWndTimer As IntPtr
    ''' <summary>
    ''' SetTimer and KillTimer must receive the same window handle and this same id, otherwise the
    ''' kill does not cancel the timer and it keeps firing.
    ''' </summary>
    Private Const idTimer As Integer = 777
    ' Kept here so the delegate handed to SetTimer is not collected before the timer fires.
    Private SchedMouseclickTimer As dSchedMouseclickTimerProc = AddressOf SchedMouseclickTimerProc

    Private Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As IntPtr, ByVal bRevert As Integer) As IntPtr
    Private Declare Function EnableMenuItem Lib "user32" (ByVal hMenu As IntPtr, ByVal wIDEnableItem As Integer, ByVal wEnable As Integer) As Integer
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As Long) As Long
    Public Declare Function SetParent Lib "user32" (ByVal hWndChild As IntPtr, ByVal hWndNewParent As IntPtr) As Integer
    Public Declare Function ShowWindow Lib "user32" (ByVal hwnd As IntPtr, ByVal nCmdShow As Long) As Integer
    Private Declare Function GetNetworkParams Lib "iphlpapi.dll" (ByRef pFixedInfo As FIXED_INFO, ByRef pOutBufLen As Integer) As Integer
    Private Declare Function GetUserName Lib "advapi32.dll" Alias "GetUserNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer
    Private Declare Function GetComputerName Lib "kernel32" Alias "GetComputerNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function GetActiveWindow Lib "user32" () As Integer
    Public Declare Function ShellExecuteEx Lib "shell32.dll" Alias "ShellExecuteExA" (ByRef lpExecInfo As SHELLEXECUTEINFO) As Integer
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    Public Declare Function ShellExecuteForExplore Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As IntPtr, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As IntPtr, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    Public Declare Function PlaySound Lib "winmm.dll" Alias "PlaySoundA" (ByVal lpszName As String, ByVal hModule As Integer, ByVal dwFlags As Integer) As Integer
    Public Declare Sub mouse_event Lib "user32" (ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As Integer)
    Public Declare Function SetCursorPos Lib "user32" (ByVal X As Integer, ByVal Y As Integer) As Integer
    Public Declare Function GetCursorPos Lib "user32" (ByRef lpPoint As POINTAPI) As Integer
    Public Declare Function SetTimer Lib "user32" (ByVal hWnd As IntPtr, ByVal nIDEvent As Integer, ByVal uElapse As Integer, ByVal lpTimer As dSchedMouseclickTimerProc) As Integer
    Public Declare Function KillTimer Lib "user32" (ByVal hWnd As IntPtr, ByVal nIDEvent As Integer) As Integer

    ''' <summary>
    ''' Language index used directly as an array index: 0 selects the German strings and 1 the
    ''' English ones, both here and in the "|"-separated Tag texts read by TranslateControls.
    ''' </summary>
    Public CurrLang As Byte = 0
    Public Const elDeutsch As Byte = 0 ' CurrLang of German; 1 is English
    Public LangChanged As Boolean = False
    ''' <summary>
    ''' When False, WriteLOG drops every message except those starting with "!". TranslateControls
    ''' switches it on briefly so that translation errors are always logged.
    ''' </summary>
    Public DoProto As Boolean = False
    Public DoQuickInfos As Boolean = True
    Public ExitAddin As Boolean = False

    ''' <summary>
    ''' Runs ShellExecute on a file, document or folder. Returns True on success. On failure it sets
    ''' Err to a VB-style error number and description and returns False.
    ''' </summary>
    Public Function ShellEx(ByVal sFile As String, Optional ByVal eShowCmd As eShellShowConstants = eShellShowConstants.essSW_SHOWNORMAL, Optional ByVal sParameters As String = "", Optional ByVal sDefaultDir As String = "", Optional ByVal sOperation As String = "open", Optional ByVal Owner As Integer = 0) As Boolean

        On Error Resume Next

        ' Any path containing ".EXE" (case-insensitive) forces a hidden window. This only affects
        ' the ShellExecute branch, because the other branch passes SHOWNORMAL.
        If InStr(UCase(sFile), ".EXE") <> 0 Then eShowCmd = eShellShowConstants.essSW_HIDE

        Dim lErrNum As Long
        Dim hShellExec As Long
        Dim sErrDesc As String

        ' With neither parameters nor a directory, the call uses the IntPtr declaration so that a
        ' null pointer goes in as lpParameters. That branch always shows the target normally,
        ' whatever eShowCmd was passed.
        If sParameters = "" And sDefaultDir = "" Then
            hShellExec = ShellExecuteForExplore(CType(Owner, IntPtr), sOperation, sFile, CType(0, IntPtr), CType(0, String), eShellShowConstants.essSW_SHOWNORMAL)
        Else
            hShellExec = ShellExecute(Owner, sOperation, sFile, sParameters, sDefaultDir, eShowCmd)
        End If

        ' ShellExecute returns a value above 32 on success. Negative values are also accepted,
        ' because a large handle value can wrap to a negative number when stored in this Long.
        If hShellExec < 0 Or hShellExec > 32 Then Return True

        ' Default number for codes without their own mapping, e.g. SE_ERR_NOASSOC (31) gives
        ' vbObjectError + 1079. The cases below replace it with the matching VB runtime error
        ' number where one exists.
        lErrNum = vbObjectError + 1048 + hShellExec

        Select Case hShellExec
            Case 0
                lErrNum = 7
                sErrDesc = "Out of memory"
            Case SE_ERR_FNF
                lErrNum = 53
                sErrDesc = "File not found"
            Case SE_ERR_PNF
                lErrNum = 76
                sErrDesc = "Path not found"
            Case ERROR_BAD_FORMAT
                sErrDesc = "Executable file invalid or corrupt"
            Case SE_ERR_ACCESSDENIED
                lErrNum = 75
                sErrDesc = "Path/file access error"
            Case SE_ERR_ASSOCINCOMPLETE
                sErrDesc = "File type does not have a valid executable association"
            Case SE_ERR_DDEBUSY
                lErrNum = 285
                sErrDesc = "File could not be opened, the target application is busy, try again later"
            Case SE_ERR_DDEFAIL
                lErrNum = 285
                sErrDesc = "File could not be opened, DDE transaction failed, try again later"
            Case SE_ERR_DDETIMEOUT
                lErrNum = 286
                sErrDesc = "File could not be opened, time out, try again later"
            Case SE_ERR_DLLNOTFOUND
                lErrNum = 48
                sErrDesc = "Specified DLL not found"
            Case SE_ERR_NOASSOC
                sErrDesc = "No application is associated with this file type"
            Case SE_ERR_OOM
                lErrNum = 7
                sErrDesc = "Out of memory"
            Case SE_ERR_SHARE
                lErrNum = 75
                sErrDesc = "Sharing violation occurred"
            Case Else
                sErrDesc = "An error occurred when trying to open or print the selected file"
        End Select

        ' With On Error Resume Next active, Err.Raise does not throw to the caller. It only fills
        ' Err, and execution carries on to return False.
        Err.Raise(lErrNum, txtProgName, sErrDesc)

        Return False

    End Function
    ''' <summary>
    ''' Module-level wrapper that callers in this module reach instead of Application.DoEvents
    ''' directly. Any exception raised while pumping messages is swallowed and signalled only by a
    ''' beep.
    ''' </summary>
    Public Sub DoEvents()
        Try
            Application.DoEvents()
        Catch ex As Exception
            Beep()
        End Try
    End Sub

    ''' <summary>
    ''' Always returns False.
    ''' </summary>
    Public Function EscKey() As Boolean
        On Error Resume Next
        Return False

    End Function
    ''' <summary>
    ''' Returns the per-host data folder under the user's roaming AppData, with a trailing
    ''' backslash, and creates it if it is missing. WriteLOG and LICFilePath both build on it.
    ''' </summary>
    Public Function AppDataPath() As String
        Dim strPath As String

        On Error Resume Next

        ' Refreshes txtProgName for the current language before it becomes part of the folder
        ' name, so a language switch gives a different folder.
        GetTitleText()
        strPath = AddSlash(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
        ' The result is AppData, then a fixed subfolder, then a folder named host name, space,
        ' program name. For example, host "Word" and program "P" end in "\Word P\".
        strPath = strPath & "DranoNia\" & GetApplicationName() & " " & txtProgName & "\"

        CreatePathDirs(strPath)

        Return strPath

    End Function
    ''' <summary>
    ''' Appends a backslash unless one is already there. Blank or whitespace-only input is returned
    ''' unchanged and is not trimmed, e.g. "C:\Temp" becomes "C:\Temp\" but "  " stays "  ".
    ''' </summary>
    Public Function AddSlash(ByVal aPath As String) As String
        Dim strPath As String = aPath


        If Trim(aPath) = "" Then
            Return strPath
        End If

        If Right(aPath, 1) <> "\" Then
            strPath = aPath & "\"
        End If

        Return strPath

    End Function
    ''' <summary>
    ''' Called for its side effects: it rebuilds the shared title, command-bar text, program name
    ''' and manual base name from CurrLang and the edition flags.
    ''' </summary>
    Public Function GetTitleText() As String

        Dim strVers As String

        On Error Resume Next

        strVers = IIf(CurrLang = 0, txtTitel_0, txtTitel_1)

        ' Only the first true edition flag adds a suffix, checked in the order Light, Demo,
        ' Gratis, Enterprise.
        If LightVers Then
            strVers = strVers & "/Light"
        ElseIf DemoVers Then
            strVers = strVers & "/Testversion"
        ElseIf GratisVers Then
            strVers = strVers & (IIf(CurrLang = 0, "/Gratis", "/Free"))
        ElseIf EnterpriseVers Then
            strVers = strVers & "/Enterprise"
        ElseIf 0 And (InStr(strVers, "Pro") = 0) Then
            strVers = strVers & "/Pro"
        End If


        ' The network marker wins over the single-user marker. The single-user letter depends on
        ' language: " (E)" for German, " (S)" for English.
        If NetVers Then
            strVers = strVers & " (N)"
        ElseIf SingleUserVers Then
            strVers = strVers & IIf(CurrLang = 0, " (E)", " (S)")
        End If

        txtTitel = strVers & " " & txtVers


        ' Collapses doubled ampersands, which escape "&" in menu and label captions, back to a
        ' single character for plain title text.
        txtTitel = Replace(txtTitel, "&&", "&")

        txtCmdBar = IIf(CurrLang = 0, txtCmdBar_0, txtCmdBar_1)

        txtProgName = IIf(CurrLang = 0, txtProgName_0, txtProgName_1)

        txtProgName = Replace(txtProgName, "&&", "&")

        ' Base name of the manual file, without extension, that ShowHelp looks for in the program
        ' folder, e.g. English, program "P" and host "Word" give a name ending in "P for Word".
        DOCFile = (IIf(CurrLang = 0, "Dokumentation", "Manual") & " DranoNia " & txtProgName & (IIf(CurrLang = 0, " für ", " for "))) & GetApplicationName()
    End Function
    ''' <summary>
    ''' Removes one trailing backslash only, so "C:\a\\" becomes "C:\a\". An empty string returns
    ''' "".
    ''' </summary>
    Public Function SubSlash(ByVal strPath As String) As String
        If Right(strPath, 1) = "\" Then
            SubSlash = Left(strPath, Len(strPath) - 1)
        Else
            SubSlash = strPath
        End If
    End Function
    ''' <summary>
    ''' Returns the text after the last backslash, e.g. "C:\x\y.txt" gives "y.txt". Input without a
    ''' backslash is returned whole.
    ''' </summary>
    Public Function FilenameOnly(ByVal strFName As String) As String
        Dim strFile As String
        Dim intI As Integer
        Dim strRet As String = ""

        strFile = strFName

        If InStr(strFile, "\") Then
            intI = Len(strFile)
            Do Until Mid$(strFile, intI, 1) = "\" Or intI = 0
                intI = intI - 1
            Loop
            ' When the last backslash is the first character, as in "\y.txt", the result is ""
            ' rather than "y.txt".
            If intI = 1 Then Return strRet
            strFile = Mid$(strFile, intI + 1)
        End If

        strRet = strFile

        Return strRet

    End Function

    ''' <summary>
    ''' Returns the last folder or file name in a path, ignoring one trailing backslash, e.g.
    ''' "C:\a\b\" gives "b".
    ''' </summary>
    Public Function LastPathName(ByVal strPath As String) As String
        Dim strTemp As String
        Dim strParts() As String

        On Error Resume Next

        ' The result is set before the trailing slash is stripped, so input with no backslash
        ' comes back exactly as passed.
        LastPathName = strPath

        strPath = SubSlash(strPath)
        If InStr(strPath, "\") = 0 Then Exit Function

        strParts = Split(strPath, "\")

        strTemp = strParts(UBound(strParts))

        ' An empty last segment can remain after SubSlash, e.g. "C:\a\\" becomes "C:\a\". In that
        ' case the stripped path is returned instead.
        If strTemp = "" Then strTemp = strPath

        LastPathName = strTemp
    End Function

    ''' <summary>
    ''' Directory.CreateDirectory creates every missing level and does nothing for a folder that
    ''' already exists. The Boolean result only reports whether that call raised an error.
    ''' </summary>
    Public Function CreatePathDirs(ByVal strPath As String) As Boolean
        On Error Resume Next

        strPath = SubSlash(strPath)
        Directory.CreateDirectory(strPath)

        Return Err.Number = 0

    End Function
    ''' <summary>
    ''' Returns the major version of the host application, or of this assembly when there is no host
    ''' object, and -1 if reading the version fails.
    ''' </summary>
    Public Function GetApplicationVersion() As Integer
        Dim strAppVers As String

        On Error Resume Next

        If gobjApplication Is Nothing Then
            strAppVers = My.Application.Info.Version.ToString
        Else
            strAppVers = gobjApplication.Version
        End If

        If Err.Number Then
            GetApplicationVersion = -1
        Else
            ' Keeps only the text before the first dot, e.g. "16.0.5000" gives 16. Val turns
            ' non-numeric text into 0.
            If InStr(strAppVers, ".") Then strAppVers = Left(strAppVers, InStr(strAppVers, ".") - 1)

            GetApplicationVersion = Val(strAppVers)
        End If

        Err.Clear()
    End Function
    ''' <summary>
    ''' Maps the host's Name to one fixed display name by case-insensitive substring match. The
    ''' checks run in a fixed order and the first match wins.
    ''' </summary>
    Public Function GetApplicationName() As String

        On Error Resume Next

        If gobjApplication Is Nothing Then
            GetApplicationName = ""
        Else
            GetApplicationName = LCase(gobjApplication.Name)
        End If

        ' A failed late-bound read sets "IDE". That value matches none of the substrings below, so
        ' it then falls through to gstrAppName or "Office", just like the no-host case.
        If Err.Number Then GetApplicationName = "IDE"

        If InStr(GetApplicationName, "outlook") Then
            GetApplicationName = "Outlook"

        ElseIf InStr(GetApplicationName, "word") Then
            GetApplicationName = "Word"

        ElseIf InStr(GetApplicationName, "excel") Then
            GetApplicationName = "Excel"

        ElseIf InStr(GetApplicationName, "access") Then
            GetApplicationName = "Access"

        ElseIf InStr(GetApplicationName, "frontpage") Then
            GetApplicationName = "FrontPage"

        ElseIf InStr(GetApplicationName, "powerpoint") Then
            GetApplicationName = "PowerPoint"

        ElseIf (gstrAppName <> "") Then
            GetApplicationName = gstrAppName

        Else
            GetApplicationName = "Office"
        End If
    End Function

    ''' <summary>
    ''' Shortens text for display in a control by replacing its middle with "[...]" until it fits
    ''' within the control width minus a 25-pixel margin. Text that already fits is returned
    ''' unchanged.
    ''' </summary>
    Public Function AdjustedPath(ByVal str As String, ByVal ctrl As Control) As String
        Dim strMsg As String
        Dim trimstr As String
        Dim idxfront As Integer
        Dim idxend As Integer

        strMsg = "[...]"

        On Error Resume Next

        ' The width of the marker is measured once and added to every test, so the fit check
        ' always reserves room for it.
        Dim lngCutWidth As Integer = CInt(GetTextWidth(strMsg, ctrl))

        If GetTextWidth(str, ctrl) + lngCutWidth > ctrl.Width - 25 Then
            ' Both ends start at half the length minus 2 and then shrink by one character per
            ' pass. For a 40-character string, the first pass keeps 17 characters at each end.
            idxfront = Len(str) \ 2 - 2
            idxend = Len(str) \ 2 - 2
            trimstr = str
            Do Until GetTextWidth(trimstr, ctrl) + lngCutWidth <= ctrl.Width - 25 Or idxfront <= 0
                idxfront = idxfront - 1
                idxend = idxend - 1
                ' Rebuilds from the previous trimmed string. Because the old marker lies in the
                ' dropped middle, only one marker remains. The loop also stops once idxfront
                ' reaches 0, even if the text still does not fit.
                trimstr = Left(trimstr, idxfront) & strMsg & Right(trimstr, idxend)
            Loop
            Return trimstr
        Else
            Return str
        End If
    End Function


    ''' <summary>
    ''' Measures text in the control's font on a Graphics object created from the control, then
    ''' disposes that object. GetTextSizeF below does the same but returns width and height.
    ''' </summary>
    Public Function GetTextWidth(ByVal sStr As String, ByVal ctrl As Control) As Single

        Dim grfx As Graphics = ctrl.CreateGraphics()
        Dim szfTextSizeF As SizeF
        Dim sngWidth As Single

        On Error Resume Next

        szfTextSizeF = grfx.MeasureString(sStr, ctrl.Font)
        sngWidth = szfTextSizeF.Width


        grfx.Dispose()
        grfx = Nothing

        Return sngWidth

    End Function
    Public Function GetTextSizeF(ByVal sStr As String, ByVal ctrl As Control) As SizeF

        Dim grfx As Graphics = ctrl.CreateGraphics()
        Dim szReturn As SizeF

        On Error Resume Next

        szReturn = grfx.MeasureString(sStr, ctrl.Font)

        grfx.Dispose()
        grfx = Nothing

        Return szReturn

    End Function
    ''' <summary>
    ''' Sets captions and tooltips for the chosen language from "|"-separated Tag strings, walking
    ''' the whole control tree recursively. A form's own Tag holds one caption per language.
    ''' </summary>
    Public Sub TranslateControls(ByRef F As Control.ControlCollection, ByVal tt As System.Windows.Forms.ToolTip)
        Dim ctrl As Control
        Dim lngCount As Long

        On Error Resume Next

        ' The form caption gets a leading space and uses the Tag part at index CurrLang, e.g.
        ' "Titel|Title" with CurrLang 1 gives " Title".
        If TypeOf F.Owner Is Form Then
            If F.Owner.Tag <> "" Then
                Dim arrStr() As String = Split(F.Owner.Tag, "|")
                F.Owner.Text = " " & arrStr(CurrLang)
            End If
        End If

        For Each ctrl In F

            If InStr(ctrl.Tag, "|") Then
                Dim arrStr() As String = Split(ctrl.Tag, "|")
                Select Case TypeName(ctrl)
                    Case "TabControl"
                        Dim tbcontrol As TabControl = ctrl
                        ' A TabControl Tag lists all tab texts of language 0 followed by all of
                        ' language 1. With 3 tabs and CurrLang 1, tab 0 reads part 3.
                        For intI As Integer = 0 To tbcontrol.TabPages.Count - 1
                            ' Tabs that show an image, meaning a non-zero ImageIndex and a
                            ' non-empty ImageKey, get two leading spaces so that the text clears
                            ' the icon.
                            If tbcontrol.TabPages.Item(intI).ImageIndex = 0 Or tbcontrol.TabPages.Item(intI).ImageKey = "" Then
                                tbcontrol.TabPages.Item(intI).Text = (arrStr(intI + (CurrLang * tbcontrol.TabPages.Count)))
                            Else
                                tbcontrol.TabPages.Item(intI).Text = ("  " & arrStr(intI + (CurrLang * tbcontrol.TabPages.Count)))
                            End If
                        Next

                    Case Else
                        ' Other controls need exactly four parts: text0|tip0|text1|tip1. Any other
                        ' count is reported to the user and written to the log.
                        If UBound(arrStr) <> 3 Then

                            Beep()
                            Dim strErr As String = "Please check translation settings: (F: " & F.Owner.Name & ", C: " & ctrl.Name & ")"
                            MsgBox(strErr & vbCrLf & vbCrLf & "(Msg logged, send LOG file to Kai...)", MsgBoxStyle.Critical + 0, "An Kai:")

                            ' Logging is forced on just for this message and the previous setting
                            ' is restored afterwards, so the report is written even when DoProto
                            ' is off.
                            Dim bakProto As Boolean = DoProto
                            DoProto = True
                            WriteLOG(strErr)
                            DoProto = bakProto

                        Else
                            Err.Clear()
                            ' The text is at part CurrLang*2 and the tooltip at the part after it.
                            ' An empty tooltip part leaves any existing tooltip in place.
                            ctrl.Text = (arrStr(CurrLang * 2))

                            If arrStr(1 + (CurrLang * 2)) <> "" Then
                                tt.SetToolTip(ctrl, " " & arrStr(1 + (CurrLang * 2)))
                            End If
                        End If
                End Select

            End If

            Err.Clear()

            ' Reading Controls.Count is a probe. Recursion only happens if it raised no error, and
            ' it then covers every nested container.
            lngCount = ctrl.Controls.Count
            If Err.Number = 0 Then
                TranslateControls(ctrl.Controls, tt)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Appends a timestamped line to the log file in the AppDataPath folder. The special messages
    ''' "del" and "^" delete the file or write a separator line instead.
    ''' </summary>
    Public Sub WriteLOG(ByVal strMsg As String)

        On Error Resume Next

        ' Messages starting with "!" are warnings or notices and are always written. All other
        ' messages are dropped while DoProto is False.
        If Left(strMsg, 1) = "!" Then
            'entspricht Warnung oder Info:  keine Prozedur-Fehlermeldung
        ElseIf Not DoProto Then
            Exit Sub
        End If

        On Error Resume Next

        Dim strLOGPath As String
        Dim strLOG As String = AppDataPath()
        strLogPath = strLOG & LOGFile
        ' "del" removes the whole log file instead of writing the word into it.
        If strMsg = "del" Then
            Kill(strLogPath)
        Else
            ' "^" becomes a row of 75 carets, used as a visual separator in the log.
            If strMsg = "^" Then
                strMsg = StrDup(75, "^") & vbCr & vbLf
            End If

            ' FileMode.Append creates the file if it does not exist and otherwise writes at its
            ' end. Closing the writer also closes the underlying stream.
            Dim out As New FileStream(strLogPath, FileMode.Append, FileAccess.Write)
            Dim writer As New StreamWriter(out)
            writer.WriteLine(Format(Now, "General Date") & " - " & strMsg)
            writer.Close()
            writer = Nothing
            out = Nothing
        End If

        Err.Clear()

    End Sub
    ''' <summary>
    ''' Opens a URL, document or file through the shell's "open" verb in a maximized window. A
    ''' failure is shown to the user in a German message that includes the error description.
    ''' </summary>
    Public Sub runURL(ByVal strURL As String)
        Dim psi As New ProcessStartInfo()

        On Error Resume Next

        With psi
            .Verb = "open"
            .WindowStyle = ProcessWindowStyle.Maximized
            .FileName = strURL
            .UseShellExecute = True
        End With

        Process.Start(psi)

        If Err.Number Then
            Beep()
            MsgBox("Fehler beim Aufruf von '" & strURL & "':" & Err.Description, MsgBoxStyle.Exclamation, txtTitel)
        End If

    End Sub

    ''' <summary>
    ''' Starts a sound and returns without waiting for it. The default argument is the name of a
    ''' system sound event. The return value from PlaySound is not passed back.
    ''' </summary>
    Public Function PlayWave(Optional ByVal lpszName As String = "SystemAsterisk")
        ' This local constant has the same value as the module's SND_ASYNC and hides it inside
        ' this function.
        Const SND_ASYNC = &H1
        'Plays a Wave file asynchronously

        Dim flags As Long
        Dim lngRet As Long

        On Error Resume Next

        flags = SND_ASYNC

        lngRet = PlaySound(lpszName, 0, flags)

    End Function

    ''' <summary>
    ''' Shows a "not available yet" notice in the current language, quoting the feature name when
    ''' one is given.
    ''' </summary>
    Public Sub NochNicht(Optional ByVal strMsg As String = "")

        On Error Resume Next

        If strMsg <> "" Then strMsg = "'" & strMsg & "'"

        Beep()
        MsgBox(IIf(CurrLang = 0, "Funktion " & strMsg & " noch nicht freigegeben...", "Function " & strMsg & " not available yet..."), MsgBoxStyle.Information, txtTitel)

    End Sub

    ''' <summary>
    ''' Shows the info form modally and disposes it once the dialog closes.
    ''' </summary>
    Public Sub ShowInfo()
        On Error Resume Next

        Dim frmNew As New frmInfo()
        frmNew.ShowDialog()

        frmNew.Dispose()

    End Sub
    ''' <summary>
    ''' Opens the documentation. It first tries the per-user setting "Doku", then the machine-wide
    ''' registry value, and then a file in the program folder named DOCFile with any extension. Each
    ''' step is written to the log.
    ''' </summary>
    Public Sub ShowHelp()

        Dim strInfo As String

        On Error Resume Next

        strInfo = GetSetting(txtApp, txtSect, "Doku", "")

        WriteLOG("HKCU/Doku: " & strInfo)

        ' The machine-wide value is only read when the per-user setting is empty.
        If strInfo = "" Then
            strInfo = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\DranoNia\XlJahresplan", "Doku", "")
            WriteLOG("HKLM/Doku: " & strInfo)
        End If

        ' Dir$ returns "" when the file does not exist, so a configured path pointing to a deleted
        ' file also falls through to the program-folder search.
        If strInfo = "" Or Dir$(strInfo) = "" Then
            Dim strNoInfo As String
            Dim strPath As String = AddSlash(My.Application.Info.DirectoryPath)

            WriteLOG("DOCFile: " & DOCFile)
            WriteLOG("strPath: " & strPath)

            WriteLOG("Dir$(strPath & DOCFile & '.*'): " & Dir$(strPath & DOCFile & ".*"))

            ' Uses the first file Dir$ finds matching DOCFile followed by any extension. Dir$
            ' returns only the file name, so the folder is added back before the file is opened.
            strInfo = Dir$(strPath & DOCFile & ".*")
            If strInfo = "" Or Dir$(strPath & strInfo) = "" Then
                strNoInfo = (IIf(CurrLang = 0, "Sie finden eine Kurz-Anleitung zu diesem Add-In im Start-Menü unter 'Programme-DranoNia'...", "You'll find a first steps documentation in 'Start-Programs-DranoNia'..."))
                Beep()
                MsgBox(strNoInfo, MsgBoxStyle.Information, txtTitel)
                Exit Sub
            Else
                strInfo = (strPath & strInfo)
            End If

        End If

        runURL(strInfo)

        Err.Clear()

    End Sub

    ''' <summary>
    ''' Opens the order page. It first tries a configured order URL; if there is none, it runs a
    ''' configured order document through clsExecProg. If that fails, it offers the online shop
    ''' instead.
    ''' </summary>
    Public Sub procShowOrder()
        Dim strOrd As String
        Dim cExec As New clsExecProg()

        On Error Resume Next

        ' A non-empty URL setting takes priority. The document setting is only read when no URL is
        ' configured.
        strOrd = GetSetting("DranoNia", "XlJahresplan", "BestellURL", "")

        If strOrd <> "" Then
            runURL(strOrd)
        Else
            strOrd = GetSetting("DranoNia", "XlJahresplan", "BestellDOC", "")
            If strOrd = "" Then
                strOrd = (IIf(CurrLang = 0, "Sie finden eine Bestellmöglichkeit zu diesem Add-In im Start-Menü unter 'Programme-DranoNia'...", "You'll find an order form in 'Start-Programs-DranoNia'..."))
                Beep()
                MsgBox(strOrd, MsgBoxStyle.Information, txtTitel)
                Exit Sub
            End If

            ' The order document is passed as the parameter with no program name, so clsExecProg
            ' has to start it through its file association.
            With cExec
                .ProgName = ""
                .ProgParas = strOrd
                .WinMode = vbMaximizedFocus
                .ExecProg()
                ' On failure the message names the document's extension from ExtOnly, and the
                ' online shop opens only if the user chooses OK.
                If .EPError Then
                    Beep()
                    strOrd = (IIf(CurrLang = 0, "Das Bestellformular (" & ExtOnly(strOrd) & ") kann auf diesem System nicht angezeigt werden, weil die dazugehörende Anwendung nicht installiert ist - nutzen Sie statt dessen einfach die Online-Bestellung im Internet...", "The order form (" & ExtOnly(strOrd) & ") can't be displayed on this system, because the corresponding application can't be found - we'll use the internet online shop instead..."))
                    Dim bRet = MsgBox(strOrd, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, txtTitel)
                    If bRet = vbOK Then
                        runURL("http://www.shop.example/bestellung/xl-jahresplan-net")
                    End If


                End If
            End With

            cExec = Nothing

        End If

        Err.Clear()


    End Sub
    ''' <summary>
    ''' Returns the same folder as AppDataPath, so it also refreshes the title texts and creates the
    ''' folder.
    ''' </summary>
    Public Function LICFilePath() As String

        On Error Resume Next

        LICFilePath = AppDataPath()

    End Function

    ''' <summary>
    ''' Returns the file name without its folder and without the part after the last dot, e.g.
    ''' "C:\a\b.tar.gz" gives "b.tar".
    ''' </summary>
    Public Function NameOnly(ByVal aFile As String) As String
        Dim strFile As String
        Dim intI As Integer
        Dim strRet As String = ""

        strFile = aFile
        If InStr(strFile, "\") Then
            intI = Len(strFile)
            Do Until Mid$(strFile, intI, 1) = "\" Or intI = 0
                intI = intI - 1
            Loop
            If intI = 1 Then Return strRet
            strFile = Mid$(strFile, intI + 1)
        End If

        If InStr(strFile, ".") Then
            intI = Len(strFile)
            Do Until Mid$(strFile, intI, 1) = "." Or intI = 0
                intI = intI - 1
            Loop
            ' A name whose only dot is its first character, such as ".cfg", gives "". So does a
            ' path whose last backslash is its first character.
            If intI = 1 Then Return strRet
            strFile = Left(strFile, intI - 1)
            strRet = strFile
        Else
            strRet = strFile
        End If

        Return strRet


    End Function

    ''' <summary>
    ''' Returns everything up to and including the last backslash, e.g. "C:\a\b.txt" gives "C:\a\".
    ''' The result is "" when there is no backslash or the only one is at position 1.
    ''' </summary>
    Public Function PathOnly(ByVal strPath As String) As String
        Dim intI As Integer
        Dim strRet As String = ""

        If InStr(strPath, "\") Then
            intI = Len(strPath)
            Do Until Mid$(strPath, intI, 1) = "\" Or intI = 0
                intI = intI - 1
            Loop
            If intI > 1 Then
                strRet = Left(strPath, intI)
            End If
        End If

        Return strRet

    End Function

    ''' <summary>
    ''' Returns the text after the last dot in upper case, e.g. "report.pdf" gives "PDF". Input
    ''' without a dot gives "". The Object argument is converted with CStr first.
    ''' </summary>
    Public Function ExtOnly(ByVal aStr As Object) As String
        Dim intLast As Integer
        Dim strRet As String = ""

        On Error Resume Next

        If InStr(CStr(aStr), ".") = 0 Then Return strRet

        intLast = InStrRev(CStr(aStr), ".")
        If intLast > 0 Then
            strRet = UCase(Mid$(CStr(aStr), intLast + 1))
        End If

        Return strRet
    End Function

    Public Function NetworkDomainName() As String
        Dim strDomName As String
        Dim strNTUserName As String

        strNTUserName = System.Security.Principal.WindowsIdentity.GetCurrent().Name
        strDomName = strNTUserName.Substring(0, strNTUserName.IndexOf("\") + 1)

        Return strDomName
    End Function

    ''' <summary>
    ''' Reads the machine name through the ANSI API into a pre-filled buffer, returning "???" if the
    ''' call fails.
    ''' </summary>
    Public Function NetworkComputerName() As String

        'returns Computer/Machine Name( no domain)
        Dim dwLength As Long
        Dim strMachineName As String
        Dim lngLenResult As Integer
        Dim lngResult As Integer


        'Make API call to get computer name
        dwLength = 16
        ' The buffer holds 16 characters: the longest NetBIOS computer name plus its terminating
        ' null. A longer name makes the call fail.
        strMachineName = New String(vbNullChar, dwLength)
        lngLenResult = dwLength

        lngResult = GetComputerName(strMachineName, lngLenResult)
        dwLength = lngLenResult

        'Evalute return value
        If lngResult Then
            ' On success the API sets the size to the character count without the null, so Left
            ' cuts off exactly the name.
            NetworkComputerName = Trim(Left(strMachineName, dwLength))
        Else
            NetworkComputerName = "???"
        End If

    End Function

    ''' <summary>
    ''' Reads the logged-on user name through the ANSI API into a 255-character buffer, returning ""
    ''' if the call fails.
    ''' </summary>
    Public Function NetworkUserName() As String
        Dim dwLength As Long
        Dim strUserName As String
        Dim lngLenResult As Integer
        Dim lngResult As Integer


        'Make API call to the NT network for the current user name
        dwLength = 255
        strUserName = New String(vbNullChar, dwLength)
        lngLenResult = dwLength

        lngResult = GetUserName(strUserName, lngLenResult)
        dwLength = lngLenResult

        'Evalute return value
        If lngResult Then
            ' GetUserName reports a length that includes the terminating null, so one character is
            ' subtracted.
            NetworkUserName = Left(strUserName, dwLength - 1)
        Else
            NetworkUserName = ""
        End If

    End Function

    ''' <summary>
    ''' Greys out the Close item of the form's system menu, which also disables the title-bar close
    ''' button. Passing 0 as bRevert returns the menu copy that can be changed.
    ''' </summary>
    Public Sub DisableCloseButton(ByVal aForm As System.Windows.Forms.Form)

        EnableMenuItem(GetSystemMenu(aForm.Handle, 0), SC_CLOSE, MF_GRAYED)

    End Sub

    ''' <summary>
    ''' Sorts arrStrings between Low and High in place by recursive partitioning. Arrays are
    ''' reference types, so the caller's array changes even though it is passed ByVal. The result is
    ''' always True.
    ''' </summary>
    Public Function QuickSortStrings(ByVal arrStrings() As String, _
                                   ByVal Low As Integer, ByVal High As Integer) As Boolean

        Dim i As Integer
        Dim j As Integer
        Dim X

        If High > Low Then
            ' The pivot is the value of the middle element. Because it is copied, later swaps
            ' cannot change it.
            X = arrStrings((Low + High) \ 2)

            i = Low
            j = High
            Do While i <= j
                ' Swaps a pair that sits on the wrong sides of the pivot and moves both indices
                ' inward. Otherwise each index moves past elements that are already on its correct
                ' side.
                If arrStrings(i) >= X And arrStrings(j) <= X Then
                    Dim Temp As String = arrStrings(i)
                    arrStrings(i) = arrStrings(j)
                    arrStrings(j) = Temp

                    i = i + 1
                    j = j - 1
                Else
                    If arrStrings(i) < X Then i = i + 1
                    If arrStrings(j) > X Then j = j - 1
                End If
            Loop
            ' Once i and j cross, the two sub-ranges Low..j and i..High are sorted separately. A
            ' range with High <= Low does no work.
            QuickSortStrings = QuickSortStrings(arrStrings, Low, j)
            QuickSortStrings = QuickSortStrings(arrStrings, i, High)
        End If

        Return True

    End Function

    Public Function GetBuild() As String

        On Error Resume Next

        Dim strBuild As String = ""

        GetBuild = strBuild
    End Function

    Public Function FileSysName(ByVal strFName As String) As String
        Dim intI As Integer
        Dim strCHRList As String
        Dim strRet As String

        On Error Resume Next

        ' Characters replaced by "_": backslash, slash, colon, plus, asterisk, question mark, both
        ' angle brackets, pipe and double quote. For example, "a/b:c" gives "a_b_c".
        strCHRList = Chr(92) & Chr(47) & Chr(58) & Chr(43) & Chr(42) & Chr(63) & Chr(60) & Chr(62) & Chr(124) & Chr(34)
        strRet = strFName

        For intI = 1 To Len(strRet)
            If InStr(strCHRList, Mid(strRet, intI, 1)) Then
                Mid(strRet, intI, 1) = "_"
            End If
        Next

        Return strRet

    End Function
    ''' <summary>
    ''' Shows a save dialog and returns the chosen full path, or "" on cancel. OpenFile below builds
    ''' its filter the same way.
    ''' </summary>
    Public Function SaveFile(ByVal strTitle As String, ByVal strPath As String, ByVal strFName As String, Optional ByVal strExt As String = "", Optional ByVal strFilter As String = "") As String
        Dim dlgFile As New SaveFileDialog

        On Error Resume Next

        SaveFile = ""
        strExt = UCase(strExt)

        With dlgFile
            .Title = strTitle

            If strExt <> "" Then
                .DefaultExt = strExt
                .AddExtension = True
            End If

            ' With only an extension given, a filter for it is built, e.g. "csv" gives
            ' "CSV-Dateien (*.CSV)|*.CSV".
            If strFilter = "" And strExt <> "" Then
                strFilter = strExt & "-Dateien (*." & strExt & ")|*." & strExt
            End If

            If strFilter <> "" Then
                strFilter = strFilter & "|"
            End If
            ' An all-files entry is always appended after any caller or generated filter, joined
            ' with "|".
            strFilter = strFilter & "Alle Dateien (*.*)|*.*"

            .Filter = strFilter
            .FilterIndex = 0

            .InitialDirectory = strPath
            ' Only the name part of strFName is preset. Its folder is ignored in favour of
            ' strPath.
            .FileName = FilenameOnly(strFName)

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                SaveFile = .FileName
            End If

        End With

        dlgFile = Nothing

    End Function

    ''' <summary>
    ''' Shows a folder picker starting at strPath and returns the chosen folder, or "" on cancel.
    ''' </summary>
    Public Function OpenFolder(ByVal strTitle As String, ByVal strPath As String, ByVal blnNewFolder As Boolean) As String
        Dim fbd As New System.Windows.Forms.FolderBrowserDialog

        On Error Resume Next

        OpenFolder = ""

        With fbd
            .Description = strTitle
            .SelectedPath = strPath
            .ShowNewFolderButton = blnNewFolder
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                OpenFolder = .SelectedPath
            End If

        End With

        fbd = Nothing

    End Function

    ''' <summary>
    ''' Shows an open-file dialog and returns the chosen full path, or "" on cancel. Its filter is
    ''' built exactly as in SaveFile.
    ''' </summary>
    Public Function OpenFile(ByVal strTitle As String, ByVal strPath As String, ByVal strFName As String, Optional ByVal strExt As String = "", Optional ByVal strFilter As String = "")
        Dim dlgFile As New System.Windows.Forms.OpenFileDialog

        On Error Resume Next

        OpenFile = ""

        strExt = UCase(strExt)

        With dlgFile
            .Title = strTitle

            If strExt <> "" Then
                .DefaultExt = strExt
                .AddExtension = True
            End If

            If strFilter = "" And strExt <> "" Then
                strFilter = strExt & "-Dateien (*." & strExt & ")|*." & strExt
            End If

            If strFilter <> "" Then
                strFilter = strFilter & "|"
            End If
            strFilter = strFilter & "Alle Dateien (*.*)|*.*"

            .Filter = strFilter
            .FilterIndex = 0

            .InitialDirectory = strPath
            .FileName = FilenameOnly(strFName)

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                OpenFile = .FileName
            End If

        End With

        dlgFile = Nothing

    End Function

    ''' <summary>
    ''' Busy-waits for about dblSecs seconds of wall-clock time, pumping window messages so the UI
    ''' stays responsive. A value of 0 returns almost at once.
    ''' </summary>
    Public Sub Delay(ByVal dblSecs As Double)
        Dim dtStart As Date
        Dim dtCurr As Date

        On Error Resume Next

        dtStart = Now

        dtCurr = dtStart.AddSeconds(1 / 86400).AddSeconds(dblSecs)
        Do Until Now > dtCurr
            System.Windows.Forms.Application.DoEvents()
        Loop

    End Sub

    ''' <summary>
    ''' XORs the code of each character with aValue. Applying it twice with the same value restores
    ''' the text, e.g. "A" (65) XOR 1 gives "@" (64) and back again.
    ''' </summary>
    Public Function Encr(ByVal X As String, ByVal aValue As Byte) As String
        Dim IntI As Integer


        For intI = 1 To Len(X)
            Mid(X, intI, 1) = Chr(Asc(Mid(X, intI, 1)) Xor aValue)
        Next

        Encr = X

    End Function

    ''' <summary>
    ''' DES-encrypts UTF-8 text and returns Base64. Decrypt only reverses it with the same first 8
    ''' key characters and the same IV bytes. Empty text returns "".
    ''' </summary>
    Public Function Encrypt(ByVal strText As String, _
ByVal strEncrKey As String) As String

        Dim byKey() As Byte = {&H1, &H2, &H3, _
&H4, &H5, &H6, &H7, &H8}
        Dim IV() As Byte = byKey
        If strText = "" Then Return ""

        Try
            ' DES needs exactly 8 key bytes. A key shorter than 8 characters, or one whose first 8
            ' characters take more than 8 UTF-8 bytes, makes CreateEncryptor throw.
            Dim byKey1() As Byte = _
            System.Text.Encoding.UTF8.GetBytes(Strings. _
            Left(strEncrKey, 8))

            Dim inputByteArray() As Byte = _
            System.Text.Encoding.UTF8.GetBytes(strText)

            Dim des As New System.Security. _
            Cryptography.DESCryptoServiceProvider()
            Dim ms As New System.IO.MemoryStream()
            Dim cs As System.Security.Cryptography. _
            CryptoStream = New System.Security. _
            Cryptography.CryptoStream(ms, des. _
            CreateEncryptor(byKey1, IV), System. _
            Security.Cryptography.CryptoStreamMode.Write)

            cs.Write(inputByteArray, 0, _
            inputByteArray.Length)
            ' FlushFinalBlock writes the padded last block. Without it the output would be shorter
            ' and could not be decrypted.
            cs.FlushFinalBlock()
            Encrypt = Convert.ToBase64String(ms.ToArray())

        Catch ex As Exception
            ' On any exception, the exception message is returned in place of the Base64 text.
            Encrypt = ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Reverses Encrypt: decodes Base64, decrypts with DES using the first 8 characters of the key
    ''' and the fixed IV, then reads the result as UTF-8.
    ''' </summary>
    Public Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String

        Dim IV() As Byte = {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8}
        Dim inputByteArray(strText.Length) As Byte

        If strText = "" Then Return ""

        Try
            Dim byKey1() As Byte = _
                System.Text.Encoding.UTF8. _
                GetBytes(Strings.Left(sDecrKey, 8))
            Dim des As New _
            System.Security.Cryptography. _
                DESCryptoServiceProvider()
            ' Input that is not valid Base64 throws here and ends up as the exception message in
            ' the result.
            inputByteArray = _
            Convert.FromBase64String(strText)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New System.Security. _
            Cryptography.CryptoStream(ms, des. _
            CreateDecryptor(byKey1, IV), _
            System.Security.Cryptography. _
            CryptoStreamMode.Write)

            cs.Write(inputByteArray, 0, _
            inputByteArray.Length)
            cs.FlushFinalBlock()
            Dim encoding As System.Text.Encoding = _
            System.Text.Encoding.UTF8
            Decrypt = encoding.GetString(ms.ToArray)

        Catch ex As Exception
            ' A wrong key usually fails padding removal in FlushFinalBlock, and that message is
            ' then returned as if it were the plain text.
            Decrypt = ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Searches depth-first for a control by Name. Each control is checked before its own children,
    ''' and the first match found is returned. The result is Nothing when no control matches.
    ''' </summary>
    Public Function FindControl(ByVal aControl As Object, ByVal aName As String)
        'sucht rekursiv in aControl nach dem Ctrl namens aName
        Dim contrl As Object

        On Error Resume Next

        For Each contrl In aControl.Controls

            If contrl.Name = aName Then
                FindControl = contrl
                Exit Function
            End If

            ' The recursive result is checked straight away, so the search ends at the first match
            ' in any branch.
            Dim objFound As Object = FindControl(contrl, aName)
            If objFound IsNot Nothing Then
                FindControl = objFound
                Exit Function
            End If

        Next

    End Function

    ''' <summary>
    ''' Returns the whole file as one string, using the given encoding or StreamReader's default
    ''' detection otherwise. On failure it shows a message box and returns "".
    ''' </summary>
    Public Function LoadTextFile(ByVal strFName As String, Optional ByRef tb As TextBox = Nothing, Optional ByVal ec As System.Text.Encoding = Nothing) As String

        Dim objReader As StreamReader

        LoadTextFile = ""

        Try
            If ec IsNot Nothing Then
                objReader = New StreamReader(strFName, ec)
            Else
                objReader = New StreamReader(strFName)
            End If

            Dim strData As String = objReader.ReadToEnd()
            objReader.Close()
            LoadTextFile = strData
        Catch ex As Exception
            MsgBox("LoadTextFile: " & ex.Message, MsgBoxStyle.Exclamation, "Oops ;)")
        End Try

    End Function

    ''' <summary>
    ''' Replaces the file with strData and reports whether the write completed. Errors from opening
    ''' or writing are shown in a message box and give False.
    ''' </summary>
    Public Function SaveTextFile(ByVal strData As String, ByVal strFName As String, Optional ByVal ec As System.Text.Encoding = Nothing) As Boolean
        Dim objWriter As StreamWriter
        Dim blnWasWritten As Boolean = False

        ' The existing file is deleted first, so the append mode used below with an explicit
        ' encoding still starts an empty file.
        If IO.File.Exists(strFName) Then Kill(strFName)

        Try
            If ec IsNot Nothing Then
                objWriter = New StreamWriter(strFName, True, ec)
            Else
                objWriter = New StreamWriter(strFName)
            End If

            objWriter.Write(strData)
            objWriter.Close()
            blnWasWritten = True
        Catch ex As Exception
            MsgBox("SaveTextFile: " & ex.Message, MsgBoxStyle.Exclamation, "Oops ;)")
        End Try

        Return blnWasWritten

    End Function

    ''' <summary>
    ''' Concatenates the hex code of each character with no separator or padding, e.g. "AB" gives
    ''' "4142". Codes below 16 give one digit, so the output length is not always twice the input
    ''' length.
    ''' </summary>
    Public Function NameToHex(ByVal aName As String) As String
        Dim intI As Long
        Dim strHex As String = ""

        On Error Resume Next
        For intI = 1 To Len(aName)
            strHex = strHex & Hex(Asc(Mid(aName, intI, 1)))
        Next

        NameToHex = strHex

    End Function

    ''' <summary>
    ''' Week number with Monday as the first day and week 1 as the first week with at least four
    ''' days.
    ''' </summary>
    Public Function WOY(ByVal MyDate As Date) As Integer
        WOY = DatePart("ww", MyDate, vbMonday, vbFirstFourDays)
        ' When the week comes out above 52, the date seven days later is checked. If that date is
        ' in week 2, this date belongs to week 1 of the next year, so 53 becomes 1.
        If WOY > 52 Then
            MyDate = DateAdd(DateInterval.Day, 7, MyDate)
            If DatePart("ww", MyDate, vbMonday, vbFirstFourDays) = 2 Then WOY = 1
        End If
    End Function

    Public Function VarPtr(ByVal o As Object) As IntPtr

        Dim g As GCHandle, VPtr As IntPtr

        g = GCHandle.Alloc(o, GCHandleType.Pinned)

        VPtr = g.AddrOfPinnedObject

        g.Free()

        Return VPtr

    End Function

    ''' <summary>
    ''' Removes every occurrence of strItem and every empty entry from a delimited list, keeping the
    ''' order of the rest. For example, "a;b;;a;c" without "a" gives "b;c".
    ''' </summary>
    Public Function DeleteItem(ByVal strFrom As String, ByVal strItem As String, ByVal strDelimiter As String) As String
        Dim intI As Integer
        Dim strList() As String
        Dim strRet As String = ""

        On Error Resume Next

        strList = Split(strFrom, strDelimiter)
        For intI = 0 To UBound(strList)
            If strList(intI) <> "" And strList(intI) <> strItem Then
                strRet = strRet & strList(intI) & strDelimiter
            End If
        Next

        ' Strips the delimiter added after the last kept item. The delimiter may be several
        ' characters long.
        If strRet <> "" Then strRet = Left(strRet, Len(strRet) - Len(strDelimiter))

        Return strRet

    End Function

    ''' <summary>
    ''' Opens the online catalog page for the given product code, then pumps messages once.
    ''' </summary>
    Public Sub ShowINetInfos(ByVal strProduktcode As String)

        On Error Resume Next

        Dim strURL As String = "http://www.shop.example/katalog/" & strProduktcode

        runURL(strURL)
        DoEvents()

        Err.Clear()

    End Sub

    ''' <summary>
    ''' Explains the extra functions of the Pro edition and offers three buttons. It passes a German
    ''' "do not show again" option text to MsgBoxEx.
    ''' </summary>
    Public Sub InfoProVersion(Optional ByVal strAddMsg As String = "")
        Dim strAddinfos As String = ""
        Dim biResult As Int32
        Dim strOptionAusgeblendetVersion As String = "Diese Meldung nicht mehr anzeigen"

        On Error Resume Next

        If strAddMsg <> "" Then strAddinfos = strAddMsg & vbCrLf & vbCrLf

        strAddinfos = strAddinfos & (IIf(CurrLang = 0, "Einige Zusatzfunktionen stehen Ihnen in vollem Umfang erst in der Pro-Version des Add-Ins zur Verfügung. Klicken Sie auf 'Bestellung', um die Pro-Version zu bestellen oder auf 'Infos', um weitere Informationen zur Pro-Version im Internet abzurufen...", "Some additonal functions are only available in the Pro version of this add in. Click on 'Order' to order the Pro version or on 'Infos' to get more infos about the Pro version... "))

        biResult = MsgBoxEx(strAddinfos, _
                            IIf(CurrLang = 0, _
                                New Object() {"Bestellung", "Infos", "OK"}, _
                                New Object() {"Order", "Infos", "OK"}), _
                            eIcons.vbExclamation, 0, 0, False, txtTitel, "", strOptionAusgeblendetVersion)

        DoEvents()

        ' The result is a button index in the order the captions were passed: 1 opens the order
        ' page and 2 the product info page. Any other result does nothing.
        If biResult = 1 Then
            runURL("http://www.shop.example/bestellung/xl-jahresplan-pro")
        ElseIf biResult = 2 Then
            ShowINetInfos("xl-jahresplan-pro")
        End If

        DoEvents()

        Err.Clear()

    End Sub

    ''' <summary>
    ''' True only for values that parse as a date, contain no date part, and are not written like a
    ''' dotted date. The result stays False on any other path.
    ''' </summary>
    Public Function IsTime(ByVal Time As Object) As Boolean
        On Error Resume Next
        If (IsDate(Time)) Then
            ' Rejects any text with a digit, a dot and a digit, such as "1.2.24" or "12.30".
            If Not (CStr(Time) Like "*#*.*#*") Then
                ' Requires the date part to be zero, so values that also carry a calendar date are
                ' rejected.
                If (Fix(CDate(Time)) = 0) Then
                    ' Rejects hours 13 to 23 combined with an AM/PM marker, such as "14:00 pm",
                    ' which IsDate would otherwise accept.
                    If Not (CStr(Time) Like "1[3-9]*[aApP]*") Then
                        If Not (CStr(Time) Like "2[0-3]*[aApP]*") Then
                            IsTime = True
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Timer callback for SchedMouseClick. The timer is killed before clicking so the right click
    ''' runs only once.
    ''' </summary>
    Public Sub SchedMouseclickTimerProc(ByVal hWnd As IntPtr, ByVal uMsg As Integer, ByVal idEvent As IntPtr, ByVal dwTime As Integer)

        KillTimer(hWndTimer, idTimer)
        RightClick()

    End Sub

    Public Sub SchedMouseClick(ByVal hWnd As IntPtr)

        hWndTimer = hWnd
        ' Fires after 20 ms. The delegate is stored in a module field so it stays alive after this
        ' call returns. Calling this again before the timer fires replaces the pending timer.
        SetTimer(hWndTimer, idTimer, 20, SchedMouseclickTimer)

    End Sub

    ''' <summary>
    ''' GetCursorPos fills POINTAPI with screen coordinates. The two functions below each make a
    ''' separate call, so X and Y can come from different moments.
    ''' </summary>
    Public Function GetCurrentX() As Integer
        Dim Position As POINTAPI

        GetCursorPos(Position)
        GetCurrentX = Position.X

    End Function

    Public Function GetCurrentY() As Integer
        Dim Position As POINTAPI

        GetCursorPos(Position)
        GetCurrentY = Position.Y

    End Function

    Public Function GetMousePos() As Integer

        GetCurrentX()
        GetCurrentY()

    End Function

    ''' <summary>
    ''' Down followed at once by up gives a click at the current cursor position. The middle and
    ''' right variants below work the same way.
    ''' </summary>
    Public Sub LeftClick()
        LeftDown()
        LeftUp()
    End Sub

    Public Sub LeftDown()
        mouse_event(MOUSEEVENTF_LEFTDOWN, 0, 0, 0, 0)
    End Sub

    Public Sub LeftUp()
        mouse_event(MOUSEEVENTF_LEFTUP, 0, 0, 0, 0)
    End Sub

    Public Sub MiddleClick()
        MiddleDown()
        MiddleUp()
    End Sub

    Public Sub MiddleDown()
        mouse_event(MOUSEEVENTF_MIDDLEDOWN, 0, 0, 0, 0)
    End Sub

    Public Sub MiddleUp()
        mouse_event(MOUSEEVENTF_MIDDLEUP, 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The move is relative to the current position, so the cursor ends up xMove and yMove counts
    ''' away from where it was.
    ''' </summary>
    Public Sub MoveMouse(ByVal xMove As Integer, ByVal yMove As Integer)
        mouse_event(MOUSEEVENTF_MOVE, xMove, yMove, 0, 0)
    End Sub

    Public Sub RightClick()
        RightDown()
        RightUp()
    End Sub

    Public Sub RightDown()
        mouse_event(MOUSEEVENTF_RIGHTDOWN, 0, 0, 0, 0)
    End Sub

    Public Sub RightUp()
        mouse_event(MOUSEEVENTF_RIGHTUP, 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Fixed 16-byte buffers for dotted IP text. VBFixedArray(15) means upper bound 15, and
    ''' Initialize must run before use to allocate the arrays.
    ''' </summary>
    Private Structure IP_ADDRESS_STRING
        <VBFixedArray(15)> Public IpAddr() As Byte

        Public Sub Initialize()
            ReDim IpAddr(15)
        End Sub
    End Structure

    Private Structure IP_MASK_STRING
        <VBFixedArray(15)> Public IpMask() As Byte

        Public Sub Initialize()
            ReDim IpMask(15)
        End Sub
    End Structure

    Private Structure IP_ADDR_STRING
        Public dwNext As Integer
        Public IpAddress As IP_ADDRESS_STRING
        Public IpMask As IP_MASK_STRING
        Public dwContext As Integer

        Public Sub Initialize()
            IpAddress.Initialize()
            IpMask.Initialize()
        End Sub
    End Structure

    ''' <summary>
    ''' Layout for GetNetworkParams. The name buffers are 132 bytes (upper bound 131) and the scope
    ''' buffer 260 bytes (upper bound 259). Initialize allocates them, but the nested IP_ADDR_STRING
    ''' members need their own Initialize call.
    ''' </summary>
    Private Structure FIXED_INFO
        <VBFixedArray(131)> Public HostName() As Byte
        <VBFixedArray(131)> Public DomainName() As Byte
        Public CurrentDnsServer As IP_ADDR_STRING
        Public DnsServerList As IP_ADDR_STRING
        Public NodeType As Integer
        <VBFixedArray(259)> Public ScopeId() As Byte
        Public EnableRouting As Integer
        Public EnableProxy As Integer
        Public EnableDns As Integer

        Public Sub Initialize()
            ReDim HostName(131)
            ReDim DomainName(131)
            ReDim ScopeId(259)
        End Sub
    End Structure

    ''' <summary>
    ''' Screen coordinates as filled by GetCursorPos.
    ''' </summary>
    Public Structure POINTAPI
        Public X As Integer
        Public Y As Integer
    End Structure

    ''' <summary>
    ''' Argument block for ShellExecuteEx. cbSize must be set to the structure's size before the
    ''' call.
    ''' </summary>
    Public Structure SHELLEXECUTEINFO
        Public cbSize As Integer
        Public fMask As Integer
        Public hwnd As Integer
        Public lpVerb As String
        Public lpFile As String
        Public lpParameters As String
        Public lpDirectory As String
        Public nShow As Integer
        Public hInstApp As Integer
        Public lpIDList As Integer
        Public lpClass As String
        Public hkeyClass As Integer
        Public dwHotKey As Integer
        Public hIcon As Integer
        Public hProcess As Integer
    End Structure

    ''' <summary>
    ''' Signature of the SetTimer callback, matching SchedMouseclickTimerProc.
    ''' </summary>
    Public Delegate Sub dSchedMouseclickTimerProc(ByVal hWnd As IntPtr, ByVal uMsg As Integer, ByVal idEvent As IntPtr, ByVal dwTime As Integer)

    ''' <summary>
    ''' Show commands for ShellEx. Maximize and ShowMaximized share the value 3, and
    ''' essSW_SHOWDEFAULT (10) lets the started program choose.
    ''' </summary>
    Public Enum eShellShowConstants
        essSW_HIDE = 0
        essSW_MAXIMIZE = 3
        essSW_MINIMIZE = 6
        essSW_SHOWMAXIMIZED = 3
        essSW_SHOWMINIMIZED = 2
        essSW_SHOWNORMAL = 1
        essSW_SHOWNOACTIVATE = 4
        essSW_SHOWNA = 8
        essSW_SHOWMINNOACTIVE = 7
        essSW_SHOWDEFAULT = 10
        essSW_RESTORE = 9
        essSW_SHOW = 5
    End Enum

End Module
