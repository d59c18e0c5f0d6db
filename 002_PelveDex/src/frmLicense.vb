#Region "License Management Form"
''' <summary>
''' Form showing the installed license and, through a mailslot, a list of users running the add-in
''' on the network. TimerSend announces this session, and TimerCheck gathers announcements from
''' others into Messages, from which UsedLICs and TooFewLICs are computed. Most handlers start with
''' On Error Resume Next, so a failing step is skipped silently and the following steps still run.
''' </summary>
Public Class frmLicense

#Region "API Definitions"
    '================================================
    ' API definitions for managing the system menu:
    '================================================

    Private Declare Function RemoveMenu Lib "user32" _
                    (ByVal hMenu As IntPtr, _
                     ByVal nPosition As Integer, _
                     ByVal wFlags As Long) As IntPtr
    ''' <summary>
    ''' Called with bRevert False, which returns the window's own modifiable copy of the system menu
    ''' instead of resetting it.
    ''' </summary>
    Private Declare Function GetSystemMenu Lib "user32" _
                                         (ByVal hWnd As IntPtr, _
                                          ByVal bRevert As Boolean) As IntPtr
    Private Declare Function GetMenuItemCount Lib "user32" _
                                         (ByVal hMenu As IntPtr) As Integer
    Private Declare Function DrawMenuBar Lib "user32" _
                                         (ByVal hwnd As IntPtr) As Boolean

    ''' <summary>
    ''' MF_BYPOSITION makes RemoveMenu treat nPosition as a zero-based index rather than a command
    ''' ID; DisableCloseButton combines it with MF_DISABLED.
    ''' </summary>
    Private Const MF_BYPOSITION = &H400%
    Private Const MF_REMOVE = &H1000
    Private Const MF_DISABLED = 2

    '================================================
    ' API definitions for mailslots:
    '================================================
    Private Const INVALID_HANDLE_VALUE As Short = -1
    ''' <summary>
    ''' Sentinel for a mailslot that was never created; it differs from INVALID_HANDLE_VALUE (-1),
    ''' so InitDialog can tell a never-tried slot from one that failed or was closed.
    ''' </summary>
    Private Const UNUSED_HANDLE_VALUE As Short = -2

    Private Const GENERIC_WRITE = &H40000000
    Private Const FILE_SHARE_READ = 1

    Private Const OPEN_EXISTING As Short = 3
    Private Const FILE_ATTRIBUTE_NORMAL = &H80

    '=================================================

    ' API definitions for mailslots:
    Private Declare Function CreateMailslot Lib "kernel32" Alias "CreateMailslotA" _
              (ByVal lpName As String, _
               ByVal nMaxMessageSize As Integer, _
               ByVal lReadTimeout As Integer, _
               ByVal lpSecurityAttributes As Integer) As Integer

    ''' <summary>
    ''' Lets TimerCheck poll the slot without blocking: a nonzero return means success, msgCount
    ''' gives the number of waiting messages and nextMsgSize the size of the next one.
    ''' </summary>
    Private Declare Function GetMailslotInfo Lib "kernel32" _
                (ByVal hMailslot As Integer, _
                 ByRef lpMaxMessageSize As Integer, _
                 ByRef lpNextSize As Integer, _
                 ByRef lpMessageCount As Integer, _
                 ByRef lpReadTimeout As Integer) As Integer

    ''' <summary>
    ''' Opening a mailslot name through CreateFile gives a write-only client handle; with the "\\*\"
    ''' prefix a write is broadcast to every computer in the primary domain that has a slot of that
    ''' name.
    ''' </summary>
    Private Declare Function CreateFile Lib "kernel32" Alias "CreateFileA" _
               (ByVal lpFileName As String, _
                ByVal dwDesiredAccess As Integer, _
                ByVal dwShareMode As Integer, _
                ByVal lpSecurityAttributes As Integer, _
                ByVal dwCreationDisposition As Integer, _
                ByVal dwFlagsAndAttributes As Integer, _
                ByVal hTemplateFile As Integer) As Integer

    ''' <summary>
    ''' The byte array is passed ByVal, which marshals a pointer to its data, so WriteFile reads
    ''' straight from the managed buffer.
    ''' </summary>
    Private Declare Function WriteFile Lib "kernel32" _
              (ByVal hFile As Integer, _
               ByVal lpBuffer() As Byte, _
               ByVal nNumberOfBytesToWrite As Integer, _
               ByRef lpNumberOfBytesWritten As Integer, _
               ByVal lpOverlapped As Integer) As Integer

    Private Declare Function ReadFile Lib "kernel32" _
             (ByVal hFile As Integer, _
              ByVal lpBuffer() As Byte, _
              ByVal nNumberOfBytesToRead As Integer, _
              ByRef lpNumberOfBytesRead As Integer, _
              ByVal lpOverlapped As Integer) As Integer

    ''' <summary>
    ''' Releases both the client handles opened for each send and the server handle hSlot when the
    ''' form is disposed.
    ''' </summary>
    Private Declare Function CloseHandle Lib "kernel32" _
             (ByVal hObject As Integer) As Integer

    '=================================================

#End Region

#Region "Class Variables & Properties"
    Private strLastMsgID As String
    ''' <summary>
    ''' Set when the mailslot is first created; every logon broadcast from TimerSend carries it, so
    ''' it stays the same for the whole session.
    ''' </summary>
    Private LogOnDateTime As Date
    ''' <summary>
    ''' Server handle of this process's receiving slot: UNUSED_HANDLE_VALUE at start, the
    ''' CreateMailslot result after InitDialog, and INVALID_HANDLE_VALUE after Disposed closes it.
    ''' </summary>
    Private hSlot As Integer = UNUSED_HANDLE_VALUE
    Private strUserName As String
    Private strCompName As String
    ''' <summary>
    ''' One clsLicense per user/computer pair currently logged on, in arrival order; removal uses
    ''' the Collection's 1-based index.
    ''' </summary>
    Private Messages As New Collection
    Private DoUpdate As Boolean
    ''' <summary>
    ''' AutoUpdate gates the list refresh at the end of TimerCheck; InitDialog and UpdateList both
    ''' set it True.
    ''' </summary>
    Private AutoUpdate As Boolean

    ''' <summary>
    ''' These are Public Shared fields, so code outside the form can write them too; this class
    ''' recomputes them after each TimerCheck poll and at the end of btnReadLicense.
    ''' </summary>
    Public Shared m_TooFewLICs As Boolean ' Default both to False
    Public Shared m_UsedLICs As Integer ' Default both to 0

    ' Property Definitions:
    Public Shared ReadOnly Property TooFewLICs() As Boolean
        Get
            Return m_TooFewLICs
        End Get
    End Property

    ''' <summary>
    ''' Entry count of Messages at the last recomputation, i.e. distinct user/computer pairs seen
    ''' logged on.
    ''' </summary>
    Public Shared ReadOnly Property UsedLICs() As Integer
        Get
            Return m_UsedLICs
        End Get
    End Property
#End Region

#Region "Form Events"
    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Runs on every load: resets labels, reads network identity, sizes columns, creates the
    ''' receiving slot once, starts the timers and fills the license and user displays. The timers
    ''' are enabled only after strUserName and strCompName are set, because both go into every
    ''' broadcast.
    ''' </summary>
    Public Sub InitDialog()
        On Error Resume Next

        Me.Text = " " & txtTitel

        ' Übersetzung durchführen:
        TranslateControls(Me.Controls, ttToolTips)

        '----------------------------------------------------------------------------------------------
        ' Disable Close-X on Form:
        DisableCloseButton(Me.Handle)

        lblCUAU.Text = ""
        lblStatus.Text = ""

        strUserName = NetworkUserName()
        strCompName = NetworkComputerName()

        DoUpdate = True
        AutoUpdate = True

        imgLEDs_1.Image = ilLEDs.Images("Grün")

        ' Both flags take LED 1's position; UpdateLICInfos shows a flag only when there is no
        ' license, and then it hides the LEDs.
        imgFlag_0.Left = imgLEDs_1.Left
        imgFlag_1.Left = imgLEDs_1.Left


        ' The third column gets a fixed 120 and the rest is split evenly after holding back 20;
        ' e.g. width 500 gives 480, so columns 0 and 1 get (480-120)\2 = 180 each.
        Dim ColTotalWidth As Single = lvActive.Width - 20
        Dim ColFixedWidth As Single = 120
        With lvActive
            .Columns(0).Width = (ColTotalWidth - ColFixedWidth) \ 2
            .Columns(1).Width = (ColTotalWidth - ColFixedWidth) \ 2
            .Columns(2).Width = ColFixedWidth
        End With

        lblDomain.Text = NetworkDomainName()

        lblLicense.Text = "?????"
        lblReg.Text = "?????"

        ' The slot is created only on the first call and reused later. After Disposed sets
        ' INVALID_HANDLE_VALUE it is not recreated. Max size 0 accepts any message size, and read
        ' timeout 0 makes reads return at once when the slot is empty.
        If hSlot = UNUSED_HANDLE_VALUE Then
            LogOnDateTime = Now
            hSlot = CreateMailslot("\\.\mailslot\XlJahresplan", 0, 0, 0)
        End If

        ' Receiving runs only with a valid slot, while sending runs regardless, so this session is
        ' still announced to others even if it cannot listen.
        TimerCheck.Enabled = Not (hSlot = INVALID_HANDLE_VALUE)
        TimerSend.Enabled = True

        ' Grey LED 1 and yellow LED 2 signal that the local slot could not be created.
        If hSlot = INVALID_HANDLE_VALUE Then
            imgLEDs_1.Image = ilLEDs.Images("Grau")
            imgLEDs_2.Image = ilLEDs.Images("Gelb")
        End If

        With ttToolTips
            .SetToolTip(lblLICPath, LICFilePath())
            .SetToolTip(lblCUAU, AppDataPath())
        End With

        UpdateLICInfos()
        UpdateList()
    End Sub

    Private Sub frmLicense_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        On Error Resume Next
        ' The caption gets a single ampersand where txtTitel holds a doubled one; InitDialog uses
        ' txtTitel unchanged.
        Me.Text = " " & Replace(txtTitel, "&&", "&")

        ' Übersetzung durchführen:
        TranslateControls(Me.Controls, ttToolTips)

        UpdateLICInfos()
        UpdateList()

        ' NoTimerCheck is a shared flag, also set by btnReadLicense and Disposed; while it is
        ' True, TimerCheck skips polling, and the LEDs show that state.
        If NoTimerCheck Then
            imgLEDs_2.Image = ilLEDs.Images("Gelb")
            imgLEDs_3.Image = ilLEDs.Images("Blau")
        End If
    End Sub

    ''' <summary>
    ''' Stops both timers first so no tick touches the closing handle. Then it broadcasts "logoff"
    ''' so other instances drop this user/computer, empties Messages and closes the receiving slot.
    ''' </summary>
    Private Sub frmLicense_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        On Error Resume Next

        Dim rc As Long                          'The return code of the WriteFile function
        Dim bytesWritten As Long                'The number of bytes written to the mailslot
        Dim sMsg As String, lMsg As Long        'The message left for the master

        Dim MailslotHandle As Long
        Dim MessageString As String
        Dim ByteArray() As Byte

        NoTimerCheck = True
        TimerCheck.Enabled = False
        TimerSend.Enabled = False

        ' Same NUL-separated layout as TimerSend (send time, user, computer, slot ID, action);
        ' only the action differs, and receivers match it to an entry by user and computer name.
        MessageString = Format(Now, "yyyyMMddHHmmss") & Chr(0) & strUserName & Chr(0) & strCompName & Chr(0) & "XlJahresplan" & Chr(0) & "logoff" & Chr(0)

        ReDim ByteArray(Len(MessageString) - 1)
        ' UnicodeEncoding.Default is the shared Encoding.Default, i.e. the system default encoding
        ' (the ANSI code page on .NET Framework), not UTF-16.
        ByteArray = System.Text.UnicodeEncoding.Default.GetBytes(MessageString)

        MailslotHandle = CreateFile("\\*\mailslot\XlJahresplan", GENERIC_WRITE, FILE_SHARE_READ, 0, OPEN_EXISTING, FILE_ATTRIBUTE_NORMAL, 0)

        rc = WriteFile(MailslotHandle, ByteArray, UBound(ByteArray), bytesWritten, 0)

        CloseHandle(MailslotHandle)

        ' Removing index 1 repeatedly empties the Collection.
        Do While Messages.Count > 0
            Messages.Remove(1)
        Loop

        CloseHandle(hSlot)
        ' INVALID rather than UNUSED keeps InitDialog from creating the slot again and makes any
        ' later TimerCheck tick disable itself.
        hSlot = INVALID_HANDLE_VALUE

        Err.Clear()
    End Sub

    Private Sub frmLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitDialog()
        Err.Clear()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAct.Click
        Me.Cursor = Cursors.WaitCursor

    End Sub

    ''' <summary>
    ''' Replaces the license file. It asks first if a full version is active, backs up the current
    ''' file, copies the chosen file into LICFilePath and reloads it, restoring the backup when
    ''' InitLICInfos returns -4. Every path, including cancel and errors, reaches NoLIC, where
    ''' polling resumes and counts and displays are recomputed.
    ''' </summary>
    Private Sub btnReadLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadLicense.Click
        On Error Resume Next

        Dim Win7x64Type As Short
        Dim LegacyVersion As Boolean
        Dim strBackupFile As String = ""
        Dim strSrcFile As String
        Dim strDestFile As String
        Dim strDestPath As String
        Dim strLIC As String
        Dim strFilter As String
        Dim strTitle As String
        Dim strMsg As String
        Dim rc As Object

        ' Pauses TimerCheck while dialogs and copies run; NoLIC resets it. LegacyVersion records
        ' whether no license (type -1) was active beforehand, which later suppresses the success
        ' message.
        NoTimerCheck = True

        ' Check for legacy LIC template:
        LegacyVersion = (LICInfos.intLicType = -1)

        strLIC = LICFilePath() & "obvato xl-jahresplan.lic"

        ' Dir returns an empty string for a missing file; then no backup is made and strBackupFile
        ' stays empty, which later skips the restore step.
        If Dir(strLIC) = "" Then
            WriteLOG("ReadLIC/No LIC found: " & strLIC)
            strLIC = ""
        Else
            ' Create a Backup of the old license:
            WriteLOG("LIC found: " & strLIC)
            ' Only when one of the three full-version flags is set is the user asked; a No answer
            ' jumps straight to NoLIC.
            If SingleUserVers Or NetVers Or EnterpriseVers Then
                strMsg = IIf(CurrLang = 0, "Möchten Sie die vorhandene Lizendatei wirklich durch eine andere Lizenzdatei ersetzen?", "Do you really wish to replace the existing license file with another license file?")
                Beep()
                Win7x64Type = MsgBox(strMsg, vbQuestion Or vbYesNo, txtTitel)
                If Win7x64Type = vbNo Then GoTo NoLIC ' No=7 (Bestätigung des Benutzers, die vorhandene Lizenzdatei zu ersetzen)
            End If

            strDestPath = LICFilePath() & "Backup\"
            CreatePathDirs(strDestPath)
            ' The backup name carries a seconds-resolution timestamp; if that name already exists
            ' the loop rebuilds it until the clock moves on, so an existing backup is never
            ' overwritten.
            Do
                strBackupFile = AddSlash(strDestPath) & NameOnly("obvato xl-jahresplan.lic") & "-" & Format(Now, "yyyyMMddHHmmss") & ".bak"
            Loop While Not Dir(strBackupFile) = ""
            WriteLOG("LIC Backup: " & strLIC & " -> " & strBackupFile)
            ' Err is cleared right before each FileCopy so the following Err.Number test reflects
            ' only that copy under On Error Resume Next.
            Err.Clear()
            FileCopy(strLIC, strBackupFile)
            If Err.Number = 0 Then
                ' Var "strBackupFile" should have a nice value...
            Else
                strMsg = IIf(CurrLang = 0, "Fehler beim Anlegen der Sicherungskopie: ", "Error creating the backup file: ")
                Beep()
                MsgBox(strMsg & vbNewLine & vbNewLine & Err.Description, vbExclamation, txtTitel)
                GoTo NoLIC
            End If
        End If

        If CurrLang = 0 Then
            strTitle = "Speicherort der Lizenzdatei lokalisieren:"
            strFilter = "Lizenzdateien (*.lic)|*.lic|"
        Else
            strTitle = "Locate license file:"
            strFilter = "License files (*.lic)|*.lic|"
        End If

        With DlgFileOpen
            ' Initialize the CommonDialog Control:
            .Filter = "Lizenz-Dateien (*.lic)|*.lic"
            .Title = strTitle

            .ShowDialog()

            strSrcFile = .FileName
        End With

        ' An empty FileName is treated as a cancelled dialog.
        If strSrcFile = "" Then
            GoTo NoLIC ' Return to main window...
        End If

        ' Copy newly assigned license file to OBVATO 'data' path and return to main dialog:
        strDestPath = LICFilePath()
        CreatePathDirs(strDestPath)
        strDestFile = AddSlash(strDestPath) & "obvato xl-jahresplan.lic"
        WriteLOG("New LIC: " & strSrcFile & " -> " & strDestFile)
        Err.Clear()
        FileCopy(strSrcFile, strDestFile)
        If Err.Number = 0 Then
            ' InitLICInfos(False) rereads the copied file; a result of 0 is success, but the
            ' confirmation appears only if a license was active before this call.
            rc = InitLICInfos(False)

            If (rc = 0) And Not LegacyVersion Then
                strMsg = IIf(CurrLang = 0, "Neue Lizenzdatei wurde eingebunden", "New license file assigned")
                If Not strBackupFile = "" Then
                    strMsg = strMsg & IIf(CurrLang = 0, " - eine Sicherheitskopie der vorherigen Lizenz finden Sie unter" & vbNewLine & vbNewLine & PathOnly(strBackupFile) & vbNewLine & vbNewLine & "in der Datei '" & NameOnly(strBackupFile) & "'...", " - a backup of the previous license was created in" & vbNewLine & vbNewLine & PathOnly(strBackupFile) & vbNewLine & vbNewLine & "as file '" & NameOnly(strBackupFile) & "'...")
                Else
                    strMsg = strMsg & "..."
                End If
                MsgBox(strMsg, vbInformation, txtTitel)
            ElseIf (rc = -4) Then
                ' License was modified and became invalid - please make a clean install!
                Err.Clear()
                ' With -4 the new file is deleted; if a backup exists it is copied back and
                ' reloaded with InitLICInfos(True), otherwise no license file remains. Other
                ' nonzero results keep the copied file without any message.
                Kill(LICFilePath() & "obvato xl-jahresplan.lic")
                If Not strBackupFile = "" Then
                    Err.Clear()
                    FileCopy(strBackupFile, strDestFile)
                    rc = InitLICInfos(True)
                    If Err.Number = 0 Then
                        WriteLOG("Old LIC back in place: " & strDestFile)
                    End If
                End If
                Err.Clear()
            End If
            ' The dialog hides after any successful copy, whatever rc was.
            Me.Hide() ' Return to main window...

        Else
            strMsg = IIf(CurrLang = 0, "Fehler beim Einlesen der Lizenzdatei: ", "Error reading the license file: ")
            strMsg = strMsg & vbNewLine & vbNewLine & strSrcFile & vbNewLine & strDestFile
            Beep()
            MsgBox(strMsg & vbNewLine & vbNewLine & Err.Description, vbExclamation, txtTitel)
        End If
NoLIC:
        NoTimerCheck = False

        ' Light, Gratis and Demo allow 5 users, Enterprise never runs short, and every other
        ' edition uses intLicType as its user count; e.g. intLicType 10 with 11 entries sets
        ' TooFewLICs. TimerCheck applies the same rule, so keep both in step.
        If LightVers Or GratisVers Or DemoVers Then
            m_TooFewLICs = Messages.Count > 5
        ElseIf EnterpriseVers Then
            m_TooFewLICs = False
        Else
            m_TooFewLICs = Messages.Count > LICInfos.intLicType
        End If

        m_UsedLICs = Messages.Count

        UpdateLICInfos()
        UpdateList()
    End Sub

    ''' <summary>
    ''' Refreshes everything derived from LICInfos: install mode, license-path tooltip, the layout
    ''' that depends on whether a license exists (type -1), captions and the license name. For every
    ''' type other than -1 the registration text comes from GetRegInfos.
    ''' </summary>
    Public Sub UpdateLICInfos()
        On Error Resume Next
        Dim UserCnt As Long, MsgBoxHwnd As Long
        Dim Win7x64Type As Short
        Dim MinWidth As Single, MaxWidth As Single
        Dim rtn As String

        ' Setup Architectural Environment (CU/AU):
        If Not Dir(AddSlash(My.Application.Info.DirectoryPath) & "AllUserInstall.txt") = "" Then
            lblCUAU.Text = "AU"
        Else
            lblCUAU.Text = "CU"
        End If
        ttToolTips.SetToolTip(lblCUAU, AppDataPath())

        ' The tooltip shows where the license was found, checking LICFilePath first and then the
        ' application folder, and shows "???" when neither has it.
        rtn = LICFilePath()
        If Dir(rtn & "obvato xl-jahresplan.lic") = "" Then
            rtn = AddSlash(My.Application.Info.DirectoryPath)
            If Dir(rtn & "obvato xl-jahresplan.lic") = "" Then
                rtn = "???"
            End If
        End If
        ttToolTips.SetToolTip(lblLICPath, rtn)

        ' Line1's width is the base; without a license the registration labels get twice this
        ' width for the longer instruction text.
        MinWidth = Line1.Width

        lblActUser.Visible = Not (LICInfos.intLicType = -1)
        lvActive.Visible = Not (LICInfos.intLicType = -1)

        For UserCnt = 1 To 5
            Controls("imgLEDs_" & CStr(UserCnt)).Visible = Not (LICInfos.intLicType = -1)
        Next

        btnUpdateAct.Visible = Not (LICInfos.intLicType = -1)
        lblDomain.Visible = Not (LICInfos.intLicType = -1)
        lblReg.Width = IIf(LICInfos.intLicType = -1, MinWidth * 2, MinWidth)
        lblRegTxt.Width = IIf(LICInfos.intLicType = -1, MinWidth * 2, MinWidth)

        ' Without a license, the flag for the other language is shown: flag 0, which switches to
        ' language 0, appears while CurrLang is 1, and vice versa.
        imgFlag_0.Visible = ((LICInfos.intLicType = -1) And (CurrLang = 1))
        imgFlag_1.Visible = ((LICInfos.intLicType = -1) And (CurrLang = 0))

        ' Without a license the button reads Cancel, matching the instruction text that
        ' installation continues at the next start.
        btnDone.Text = IIf(Not (LICInfos.intLicType = -1), IIf(CurrLang = 0, "Schließen", "Close"), IIf(CurrLang = 0, "Abbrechen", "Cancel"))
        lblRegTxt.Text = IIf(LICInfos.intLicType = -1, IIf(CurrLang = 0, "Hinweis zum weiteren Vorgehen:", "Notes on further steps:"), IIf(CurrLang = 0, "Registriert für:", "Registered to:"))

        btnOrder.Text = IIf(CurrLang = 0, "Vollversion bestellen", "Order full version")

        ' The order button appears only if the per-user registry settings read by GetSetting hold
        ' an order document or, failing that, an order URL.
        rtn = GetSetting("DranoNia", "XlJahresplan", "BestellDOC", "")
        If rtn = "" Then rtn = GetSetting("DranoNia", "XlJahresplan", "BestellURL", "")

        btnOrder.Visible = Not (rtn = "")

        ' -1 means no license yet, 0 a trial, 1 a single user, and 251/252/255 are named editions.
        ' Any other value is shown as a network license for that many users, e.g. 25 gives "25
        ' user license/Network".
        Select Case LICInfos.intLicType
            Case -1
                lblLicense.Text = "Installation"
                If CurrLang = 0 Then
                    rtn = "Dies ist der erste Aufruf des Add-Ins 'DranoNia Jahresplan'." & vbNewLine & vbNewLine & "Zunächst ist die notwendige Lizenzdatei einzubinden, die Sie per E-Mail erhalten und auf Ihrer Festplatte gespeichert haben. Klicken Sie nun auf 'Lizenzdatei einlesen', um diese Datei zu lokalisieren." & vbNewLine & vbNewLine & "Sollte Ihnen diese Datei (obvato xl-jahresplan.lic) nicht vorliegen oder ist sie noch nicht auf der Festplatte gespeichert, klicken Sie jetzt auf 'Abbrechen' und stellen Sie die Verfügbarkeit der Datei sicher. Die Installation wird dann beim nächsten Start von " & GetApplicationName() & " fortgesetzt..."
                Else
                    rtn = "This is the first start of 'DranoNia Jahresplan'." & vbNewLine & vbNewLine & "In the first step it's necessary to read the requiered license file you've got by email and that you've saved to your harddisk. Click on 'Read license file' now to locate this file." & vbNewLine & vbNewLine & "If this file (obvato xl-jahresplan.lic) isn't available right now click on 'Cancel' and make it available on your harddisk. The installation will continoue next time you start " & GetApplicationName() & "..."
                End If
                lblReg.Text = rtn
                Beep()

            Case 0
                lblLicense.Text = IIf(CurrLang = 0, "Test-Version", "Evaluation version")
                GetRegInfos()

            Case 251
                lblLicense.Text = IIf(CurrLang = 0, "Light-Version", "Light Version")
                GetRegInfos()

            Case 252
                lblLicense.Text = IIf(CurrLang = 0, "5er-Lizenz Gratistools", "5 user gratis tools")
                GetRegInfos()

            Case 255
                lblLicense.Text = IIf(CurrLang = 0, "Enterprise-Lizenz", "Enterprise license")
                GetRegInfos()

            Case 1
                lblLicense.Text = IIf(CurrLang = 0, "Einzelplatzlizenz", "Single user license")
                GetRegInfos()

            Case Else
                lblLicense.Text = CStr(LICInfos.intLicType) & IIf(CurrLang = 0, "er-Lizenz/Netzwerk", " user license/Network")
                GetRegInfos()

        End Select
    End Sub

    ''' <summary>
    ''' Fills lblReg with the registered name and address; full versions append the serial number,
    ''' while a trial (type 0) appends the remaining days or an expiry notice.
    ''' </summary>
    Public Sub GetRegInfos()
        '------------------------------------------------------------------------
        ' Parameterangabe anpassen; siehe auch: Routine "InitLICInfos"
        '========================================================================
        On Error Resume Next

        Dim strExpTitel As String

        With LICInfos
            If Not .intLicType = 0 Then
                ' Vollversion
                lblReg.Text = Trim(.strUserName) & vbNewLine & Trim(.strUserCompany) & vbNewLine & _
                Trim(.strUserStreet) & vbNewLine & vbNewLine & Trim(.strUserCity) & vbNewLine & vbNewLine & Trim(.strSerNum)
            Else
                ' Zero or negative days means expired. The expiry date is appended only when it is
                ' non-empty and does not start with "??".
                If .intDaysLeft <= 0 Then
                    strExpTitel = IIf(CurrLang = 0, "Testphase abgelaufen", "Evaluation period expired")
                Else
                    strExpTitel = IIf(CurrLang = 0, "Noch " & CStr(.intDaysLeft) & " Tag(e) Testzeit", CStr(.intDaysLeft) & " day(s) evaluation time left")
                    If Not .strExpires = "" And Not Strings.Left(.strExpires, 2) = "??" Then
                        strExpTitel = strExpTitel & vbNewLine & IIf(CurrLang = 0, " (Ablauf am ", " (Expires on ") & .strExpires & ")"
                    End If
                End If

                ' Testversion
                lblReg.Text = Trim(.strUserName) & vbNewLine & Trim(.strUserCompany) & vbNewLine & _
                Trim(.strUserStreet) & vbNewLine & Trim(.strUserCity) & vbNewLine & vbNewLine & strExpTitel & "..."
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the list view from Messages and updates the counter label and LEDs. With no entries
    ''' it clears the rows and returns early, leaving lblActUser and the LEDs as they were.
    ''' </summary>
    Public Sub UpdateList()
        On Error Resume Next
        Dim objListItem As ListViewItem
        Dim cnt As Integer

        lvActive.Items.Clear()

        If Messages.Count = 0 Then Exit Sub

        ' Messages items are accessed late-bound; each row shows user, computer and logon time.
        For cnt = 1 To Messages.Count
            objListItem = New System.Windows.Forms.ListViewItem
            With objListItem
                .Text = Messages(cnt).strUserName
                .SubItems.Add(Messages(cnt).strCompName)
                .SubItems.Add(Format(Messages(cnt).dtLoggedOn, "dd.MM.yyyy HH:mm"))
            End With
            lvActive.Items.Add(objListItem)
        Next

        ' Only the time column is sized to its content; the name columns keep the widths set in
        ' InitDialog.
        lvActive.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.ColumnContent)

        lblActUser.Text = IIf(CurrLang = 0, "Aktive Anwender", "Currently active") & " (" & CStr(Messages.Count) & "):"
        DoUpdate = False
        AutoUpdate = True

        ' Red LED 4 with grey LED 1 flags more active users than licenses; otherwise LED 1 is
        ' green.
        If m_TooFewLICs Then
            imgLEDs_4.Image = ilLEDs.Images("Rot")
            imgLEDs_1.Image = ilLEDs.Images("Grau")
        Else
            imgLEDs_4.Image = ilLEDs.Images("Grau")
            imgLEDs_1.Image = ilLEDs.Images("Grün")
        End If

        Err.Clear()
    End Sub

    Private Sub imgFlag_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgFlag_0.Click
        SwitchLanguage(0)
    End Sub

    Private Sub imgFlag_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgFlag_1.Click
        SwitchLanguage(1)
    End Sub

    ''' <summary>
    ''' Stores the choice in the registry, rebuilds the title and retranslates the controls.
    ''' UpdateLICInfos reruns because many of its captions are picked by CurrLang rather than by
    ''' TranslateControls.
    ''' </summary>
    Public Sub SwitchLanguage(ByVal SwitchToWhich As Integer)
        On Error Resume Next

        CurrLang = SwitchToWhich
        SaveSetting("DranoNia", "XlJahresplan", "CurrLang", SwitchToWhich)

        Call GetTitleText()

        Me.Text = txtTitel & IIf(CurrLang = 0, " · Lizenz", " · License")

        ' Übersetzung durchführen:
        TranslateControls(Me.Controls, ttToolTips)
        UpdateLICInfos()
    End Sub

    ''' <summary>
    ''' Broadcasts a logon for this session on every tick. Repeating it lets instances started later
    ''' add this session, since TimerCheck adds an entry whenever it sees a logon from a pair it
    ''' does not know.
    ''' </summary>
    Private Sub TimerSend_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSend.Tick
        On Error Resume Next

        Dim rc As Integer                       'The return code of the WriteFile function
        Dim bytesWritten As Integer             'The number of bytes written to the mailslot
        Dim sMsg As String, lMsg As Integer     'The message left for the master

        Dim MailslotHandle As Integer
        Dim MessageString As String
        Dim ByteArray() As Byte

        ' NUL-separated fields: send time, user, computer, slot ID "XlJahresplan", then "logon|"
        ' and LogOnDateTime, which does not change between ticks.
        MessageString = Format(Now, "yyyyMMddHHmmss") & Chr(0) & strUserName & Chr(0) & strCompName & Chr(0) & "XlJahresplan" & Chr(0) & "logon|" & Format(LogOnDateTime, "General Date") & Chr(0)

        ReDim ByteArray(Len(MessageString) - 1)
        ByteArray = System.Text.UnicodeEncoding.Default.GetBytes(MessageString)

        ' -1 means the slot name could not be opened; LED 3 turns blue, LED 1 grey, and this tick
        ' sends nothing.
        MailslotHandle = CreateFile("\\*\mailslot\XlJahresplan", GENERIC_WRITE, FILE_SHARE_READ, 0, OPEN_EXISTING, FILE_ATTRIBUTE_NORMAL, 0)

        If MailslotHandle = -1 Then
            imgLEDs_3.Image = ilLEDs.Images("Blau")
            imgLEDs_1.Image = ilLEDs.Images("Grau")
            Exit Sub
        End If

        ' The count is UBound, one less than the array length, so the final NUL byte is not
        ' transmitted.
        rc = WriteFile(MailslotHandle, ByteArray, UBound(ByteArray), bytesWritten, 0)

        CloseHandle(MailslotHandle)

        Err.Clear()
    End Sub

    ''' <summary>
    ''' Drains the queued messages on each tick. A logon from a known pair leaves its entry
    ''' untouched, any other action removes it, and a logon from an unknown pair adds it. Then the
    ''' license counts are recomputed, and the list is redrawn if something changed.
    ''' </summary>
    Private Sub TimerCheck_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCheck.Tick
        On Error Resume Next

        Dim bytesRead As Integer            'The number of bytes read from the mailslot
        Dim maxMsgSize As Integer
        Dim nextMsgSize As Integer
        Dim msgCount As Integer
        Dim readTimeout As Integer
        Dim rc As Integer
        Dim ByteArray() As Byte
        Dim ErrStx As String
        Dim RetVal As Integer
        Dim MessageFound As Boolean, _
        i As Integer, _
        MsgRemoved As Boolean
        Dim CurMsg As clsLicense, CurRcvr As clsLicense

        ' Returns while btnReadLicense or Disposed has paused polling.
        If NoTimerCheck Then Exit Sub

        If hSlot = INVALID_HANDLE_VALUE Then
            TimerCheck.Enabled = False
            Exit Sub
        End If

        If GetMailslotInfo(hSlot, maxMsgSize, nextMsgSize, msgCount, readTimeout) Then
            ' msgCount is read once per tick and counted down; nextMsgSize from the same call
            ' sizes each buffer.
            While msgCount > 0
                msgCount = msgCount - 1
                ReDim ByteArray(nextMsgSize - 1)
                ErrStx = "NS: " & CStr(nextMsgSize)
                rc = ReadFile(hSlot, ByteArray, nextMsgSize, bytesRead, 0)
                CurRcvr = New clsLicense
                CurRcvr.ParseMessage(ByteArray)
                With CurRcvr
                    ' Messages with another slot ID are dropped without touching the list.
                    If Not .strSlotID = "XlJahresplan" Then GoTo NoMessage
                    MessageFound = False
                    ' i tracks CurMsg's 1-based position so Messages.Remove(i) deletes that entry;
                    ' the loop exits right after, so the enumeration never continues over a
                    ' changed Collection.
                    i = 1
                    For Each CurMsg In Messages
                        If CurMsg.strUserName = .strUserName And CurMsg.strCompName = .strCompName Then
                            MessageFound = True
                            If .strAction = "logon" Then
                                ' Do nothing here - just skip to the next message...
                            Else
                                Messages.Remove(i)
                                MsgRemoved = True
                            End If
                            Exit For
                        End If
                        i = i + 1
                    Next
                    ' A non-logon action from an unknown pair is ignored; MsgRemoved marks any
                    ' change, additions included.
                    If Not MessageFound Then
                        If .strAction = "logon" Then
                            Messages.Add(CurRcvr)
                            MsgRemoved = True
                        End If
                    End If
                End With
NoMessage:
                CurRcvr = Nothing
            End While
        Else
            ' A failed GetMailslotInfo stops polling for this form: the LEDs show the failure and
            ' TimerCheck is switched off.
            imgLEDs_3.Image = ilLEDs.Images("Blau")
            imgLEDs_1.Image = ilLEDs.Images("Grau")
            TimerCheck.Enabled = False
            Exit Sub
        End If

        ' Same limit rule as at NoLIC in btnReadLicense.
        If LightVers Or GratisVers Or DemoVers Then
            m_TooFewLICs = Messages.Count > 5
        ElseIf EnterpriseVers Then
            m_TooFewLICs = False
        Else
            m_TooFewLICs = Messages.Count > LICInfos.intLicType
        End If
        m_UsedLICs = Messages.Count

        ' Redraws only when the form is visible, something changed and AutoUpdate allows it;
        ' otherwise the next Activated calls UpdateList.
        If Me.Visible And MsgRemoved And AutoUpdate Then UpdateList()
    End Sub
#End Region

#Region "Private Methodes"
    ''' <summary>
    ''' Removes the last two system-menu entries, which on a standard menu are the separator and
    ''' Close; removing Close also disables the title-bar X. The last entry goes first so the second
    ''' index is still valid, and DrawMenuBar repaints the frame.
    ''' </summary>
    Public Sub DisableCloseButton(ByVal hwnd As IntPtr)
        Dim mnu As IntPtr, menucount%
        mnu = GetSystemMenu(hwnd, False)
        menucount = GetMenuItemCount(mnu)

        RemoveMenu(mnu, menucount - 1, MF_BYPOSITION Or MF_DISABLED)
        RemoveMenu(mnu, menucount - 2, MF_BYPOSITION Or MF_DISABLED)

        DrawMenuBar(hwnd)
    End Sub

#End Region

    Private Sub btnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrder.Click
        Call procShowOrder()
    End Sub

    Private Sub lblReg_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReg.DoubleClick
        ' Holding Ctrl and Shift while double-clicking shows LICInfos.strInstDate.
        If My.Computer.Keyboard.CtrlKeyDown And My.Computer.Keyboard.ShiftKeyDown Then
            MsgBox(LICInfos.strInstDate)
        End If
    End Sub
End Class
#End Region
