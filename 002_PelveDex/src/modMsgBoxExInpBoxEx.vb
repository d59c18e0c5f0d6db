''' <summary>
''' Builds and shows two custom modal dialogs, a text-input box and a message box whose buttons come
''' from a caption array, then reads the answer from the form's Tag after ShowDialog returns. Both
''' fill the form's controls, pick an icon from the form's image list by the eIcons value, stack
''' controls below the prompt label by its height, and play a wave file found under the InstallPath
''' registry setting or else Beep. MsgBoxJN wraps MsgBoxEx as a yes/no question, and the two Test
''' routines exercise both dialogs. Each routine runs under On Error Resume Next, so a failing step
''' is skipped rather than raised.
''' </summary>
Module modMsgBoxExInpBoxEx

    ''' <summary>
    ''' Values 0 to 3 map to the image list keys Question, Info, Exclamation and Critical in both
    ''' dialogs; TestMBE relies on this range when casting a loop counter.
    ''' </summary>
    Public Enum eIcons
        vbQuestion = 0
        vbInfo = 1
        vbExclamation = 2
        vbStop = 3
    End Enum

    ' Alternative zu InputBox...
    Public Function InpBoxEx(strPrompt As String, _
                             Optional strTitle As String = "Eingabe:", _
                             Optional strDefault As String = "", _
                             Optional intIcon As eIcons = eIcons.vbQuestion, _
                             Optional strOKText As String = "OK", _
                             Optional strInfos As String = "", _
                             Optional ShowCheckbox As Boolean = False, _
                             Optional CheckboxText As String = "", _
                             Optional CheckboxState As Boolean = False) As String

        On Error Resume Next
        Dim objIBExForm As New frmInpBoxEx
        Dim strResult As String
        Dim strXlPfad As String

        With objIBExForm
            .lblPrompt.Text = strPrompt
            ' Single ampersands are doubled only when no "&&" is present yet, e.g. "A&B" becomes
            ' "A&&B", while "A&B&&C" is left unchanged.
            If InStr(strTitle, "&") And InStr(strTitle, "&&") = 0 Then
                strTitle = Replace(strTitle, "&", "&&")
            End If
            .Text = strTitle
            .txtInput.Text = strDefault
            .btnOK.Text = " " & strOKText & " "
            ' The info picture is shown only for a non-empty strInfos, and the text itself is kept
            ' in its Tag.
            .picInfo.Visible = (strInfos <> "")
            .picInfo.Tag = strInfos
            Select Case intIcon
                Case eIcons.vbQuestion
                    .picIcon.Image = .ilIcons.Images("Question")
                Case eIcons.vbInfo
                    .picIcon.Image = .ilIcons.Images("Info")
                Case eIcons.vbExclamation
                    .picIcon.Image = .ilIcons.Images("Exclamation")
                Case eIcons.vbStop
                    .picIcon.Image = .ilIcons.Images("Critical")
            End Select
            If ShowCheckbox = True Then
                .cbCheckbox.Text = CheckboxText
                .cbCheckbox.Checked = CheckboxState
                .cbCheckbox.Visible = True
            End If
            ' Layout is computed from the prompt label, so a taller label pushes everything down:
            ' input 16 pixels below it, Cancel 16 below the input and 16 from the panel's right
            ' edge, OK 5 pixels left of Cancel, and the checkbox on the button row.
            .txtInput.Top = .lblPrompt.Top + .lblPrompt.Height + 16
            .btnCancel.Top = .txtInput.Top + .txtInput.Height + 16
            .btnCancel.Left = .pnlMain.Width - 16 - .btnCancel.Width
            .btnOK.Top = .btnCancel.Top
            .btnOK.Left = .btnCancel.Left - .btnOK.Width - 5
            .cbCheckbox.Top = .btnOK.Top

            ' GetSetting reads the VB application registry area; an empty result means no install
            ' path is known and the code only beeps.
            strXlPfad = GetSetting(txtApp, _
                                   txtSect, _
                                   "InstallPath", _
                                   "")
            If strXlPfad <> "" Then
                strXlPfad = AddSlash(strXlPfad) & "Boing.wav"
                ' Dir returns an empty string when the wave file does not exist, which also leads
                ' to Beep.
                If Dir(strXlPfad) <> "" Then
                    PlayWave(strXlPfad)
                Else
                    Beep()
                End If
            Else
                Beep()
            End If
            .ShowDialog()
            ' Tag must be read before Dispose; TestIPE treats an empty result as nothing entered
            ' or Cancel clicked.
            strResult = .Tag
            .Dispose()
        End With
        objIBExForm = Nothing

        Return strResult

    End Function

    Public Function MsgBoxEx(strPrompt As String,
                             Optional arrButtons As Object() = Nothing,
                             Optional intIcon As eIcons = eIcons.vbInfo,
                             Optional DefBtn As Int32 = 0,
                             Optional EscBtn As Int32 = 0,
                             Optional ShowCheckbox As Boolean = False,
                             Optional strTitle As String = "Hinweis:",
                             Optional strInfos As String = "",
                             Optional CheckBoxText As String = "Diese Meldung nicht mehr anzeigen") As Int32

        On Error Resume Next
        Dim objControl As Object
        Dim objMBForm As frmMsgBoxEx
        Dim intPos As Int32
        Dim intWidth As Integer
        Dim lngBtnWidth As Integer
        Dim intResult As Int32
        Dim strXlPfad As String
        Dim intTop As Int32

        ' Without captions the box shows a single OK button.
        If arrButtons Is Nothing Then
            arrButtons = {"OK"}
        End If

        objMBForm = New frmMsgBoxEx
        With objMBForm
            If InStr(strTitle, "&") And InStr(strTitle, "&&") = 0 Then
                strTitle = Replace(strTitle, "&", "&&")
            End If
            .Text = strTitle
            .lblPrompt.Text = strPrompt
            .cbDontShow.Text = CheckBoxText
            ' The checkbox sits 48 pixels below the prompt; for a prompt at top 10 and height 40
            ' it lands at 98.
            .cbDontShow.Top = .lblPrompt.Top + .lblPrompt.Height + 48
            .cbDontShow.Visible = ShowCheckbox
            .picInfo.Visible = (strInfos <> "")
            .picInfo.Tag = strInfos
            Select Case intIcon
                Case eIcons.vbQuestion
                    .picIcon.Image = .ilIcons.Images("Question")
                Case eIcons.vbInfo
                    .picIcon.Image = .ilIcons.Images("Info")
                Case eIcons.vbExclamation
                    .picIcon.Image = .ilIcons.Images("Exclamation")
                Case eIcons.vbStop
                    .picIcon.Image = .ilIcons.Images("Critical")
            End Select
            ' With the checkbox shown, buttons go 24 pixels below it (98 + 17 + 24 = 139 for a
            ' 17-pixel checkbox); otherwise they take the checkbox's own position, 98.
            If ShowCheckbox Then
                intTop = .cbDontShow.Top + .cbDontShow.Height + 24
            Else
                intTop = .lblPrompt.Top + .lblPrompt.Height + 48
            End If
            intWidth = .pnlMain.Width
            lngBtnWidth = 0
            ' Captions are placed from last to first so they line up from the right, and caption
            ' index i goes to control "btn" & (i + 1); with panel width 400 and three 80-pixel
            ' buttons, btn3 gets Left 312, btn2 224 and btn1 136.
            For intPos = UBound(arrButtons) To LBound(arrButtons) Step -1
                objControl = .pnlMain.Controls("btn" & CStr(intPos + 1))
                With objControl
                    .Text = " " & arrButtons(intPos).ToString & " "
                    .Visible = True
                    intWidth = intWidth - .Width - 8
                    .Top = intTop
                    .Left = intWidth
                    lngBtnWidth = lngBtnWidth + .Width + 8
                End With
            Next intPos
            ' The info picture is aligned with the button row.
            .picInfo.Top = .pnlMain.Controls("btn1").Top
            ' DefBtn and EscBtn are 1-based button numbers; 0 leaves the form without an accept or
            ' cancel button.
            If DefBtn Then
                objControl = .pnlMain.Controls("btn" & CStr(DefBtn))
                .AcceptButton = objControl
                objControl.Select()
                objControl.Focus()
            End If
            If EscBtn Then
                objControl = .pnlMain.Controls("btn" & CStr(EscBtn))
                .CancelButton = objControl
            End If

            strXlPfad = GetSetting(txtApp, _
                                   txtSect, _
                                   "InstallPath", _
                                   "")
            If strXlPfad <> "" Then
                ' Info and Question play Boing.wav, Exclamation and Stop play Oops.wav.
                If intIcon = eIcons.vbInfo Or intIcon = eIcons.vbQuestion Then
                    strXlPfad = AddSlash(strXlPfad) & "Boing.wav"
                Else
                    strXlPfad = AddSlash(strXlPfad) & "Oops.wav"
                End If
                If Dir(strXlPfad) <> "" Then
                    PlayWave(strXlPfad)
                Else
                    Beep()
                End If
            Else
                Beep()
            End If

            .ShowDialog()
            ' Val turns a non-numeric or empty Tag into 0, so 0 is returned when the form set no
            ' button number.
            intResult = Val(.Tag)
            .Dispose()
        End With

        objMBForm = Nothing

        Return intResult

    End Function

    Public Function MsgBoxJN( _
        strQuestion As String _
        ) As Boolean
        On Error Resume Next
        Dim bResult As Boolean

        ' Button 2 ("Nein") is both default and Escape button, and only a result of exactly 1
        ' yields True.
        bResult = MsgBoxEx(strQuestion, {"Ja", "Nein"},
                           eIcons.vbQuestion, 2, 2, False, txtTitel) = 1

        Return bResult

    End Function

    Public Sub TestIPE()

        On Error Resume Next
        Dim Text As String
        ' The default text and custom OK caption show the optional parameters in use.
        Text = InpBoxEx("Bitte geben Sie irgendwas ein - dies ist nur ein Test, der im Final Release wieder rausfliegt!", txtTitel, "Testeingabe", eIcons.vbQuestion, "Fein!")
        If Text = "" Then
            ' Erweitertes MsgBox ausgeben...
            MsgBoxEx("Sie haben nichts eingegeben oder auf 'Abbrechen' geklickt...", Nothing, eIcons.vbInfo, 0, 0)
        Else
            ' Erweitertes MsgBox ausgeben...
            MsgBoxEx("Sie haben '" & Text & "' eingegeben und auf OK geklickt...", Nothing, eIcons.vbInfo, 0, 0)
        End If
    End Sub

    Public Sub TestMBE()
        On Error Resume Next
        Dim arrButtons() As Object
        Dim intResult As Integer
        Dim intIcon As Integer

        arrButtons = {"Schaltfläche 1", "Schaltfläche 2", "Schaltfläche 3", "Abbrechen"}
        intResult = MsgBoxEx("Dies ist nur ein Test, der im Final Release wieder rausfliegt!", arrButtons, eIcons.vbExclamation, _
                            1, 4, False, txtTitel)
        intResult = MsgBoxEx("Es wurde auf Button " & intResult & " geklickt...", {"OK", "Abbrechen"}, eIcons.vbInfo, 1, 2, True, txtTitel)
        ' This test reads a value above 256 as button number plus 256 for a ticked checkbox, e.g.
        ' 258 means button 2.
        If intResult > 256 Then
            MsgBox("Checkbox aktiviert, btn= " & CStr(intResult - 256))
        End If

        ' Shows the same four-button box once per icon, 0 through 3.
        For intIcon = 0 To 3
            intResult = MsgBoxEx("Test für die Icons...", arrButtons, CType(intIcon, eIcons), 1, 4, False, txtTitel)
        Next intIcon

    End Sub

End Module
