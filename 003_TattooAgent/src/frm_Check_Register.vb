''' <summary>
''' Shows and changes the program's licence state through the sevLock functions in modLock. On load
''' it starts the lock for "Tattoo Agent", fills the usage labels and calls ShowRegStatus, which
''' every handler calls again after it changes the state. ShowRegStatus sets cmd_Register's caption,
''' which cmd_Register_Click later switches on, and writes lblStatus_6. The exact text "Testzeit
''' abgelaufen" in lblStatus_6 makes both the exit button and form closing end the whole
''' application. A chosen key file is read and its user data is shown read-only in frm_Register.
''' </summary>
Public Class frm_Check_Register

    Private Msg As String

    Private Sub frm_Check_Register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ErrCode is assigned only when start-up fails; otherwise it keeps its default value.
        Dim ErrCode As modLock.eErrorCode

        ' Init runs first, before any other modLock call in this form.
        Call modLock.sevLock_Init("Max Mustermann", "Beispielfirma", "YOUR-SEVLOCK-LICENSE-KEY")
        Label1.Text = "sevLock Version " & modLock.sevLock_Version()

        If Not modLock.sevLock_StartUp("Tattoo Agent") Then
            ErrCode = modLock.sevLock_LastErrorCode
        End If

        lbl_AppID_2.Text = modLock.sevLock_AppID()
        lblStatus_1.Text = modLock.sevLock_InstallDate()
        lblStatus_2.Text = modLock.sevLock_StartedCount()
        lblStatus_3.Text = modLock.sevLock_DaysUsed()
        lblStatus_4.Text = modLock.sevLock_LastRunDate()

        ' The wrong-date warning below runs after this call, so it replaces whatever text
        ' ShowRegStatus put in lblStatus_6.
        Call ShowRegStatus()

        If ErrCode = modLock.eErrorCode.ErrorCode_WrongDate Then
            lblStatus_6.Text = "ACHTUNG! Systemdatum wurde zurückgesetzt!"
            lblStatus_6.ForeColor = Color.Red
            Call modLock.sevLock_SetExpired(1)
        End If
    End Sub

    Private Sub cmd_Expired_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Expired.Click
        ' Toggles the expired flag. An unregistered copy with DaysUsed 31 is set expired again by
        ' ShowRegStatus right after being cleared.
        If modLock.sevLock_HasExpired() <> 0 Then
            Call modLock.sevLock_SetExpired(0)
        Else
            Call modLock.sevLock_SetExpired(1)
        End If
        Call ShowRegStatus()
    End Sub

    Private Sub cmd_Read_KeyFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Read_KeyFile.Click
        ' Static keeps the last used folder across clicks; it is empty only on the first click,
        ' which falls back to the startup path.
        Static strLicenseFolder As String
        Dim intTMP As Long
        ' Stays empty when the dialog is cancelled, so the Len check skips all reading.
        Dim strKeyFile As String

        If Len(strLicenseFolder) = 0 Then strLicenseFolder = Application.StartupPath

        With OpenFileDialog
            .Filter = "KeyFile (*.key)|*.key"
            .Title = "KeyFile Einlesen"
            .InitialDirectory = strLicenseFolder

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                strKeyFile = .FileName
            End If
        End With

        If Len(strKeyFile) > 0 Then
            ' Remembers the chosen file's folder as the next dialog's start directory.
            strLicenseFolder = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(strKeyFile))

            ' A non-zero result is treated as success.
            intTMP = modLock.sevLock_ReadKeyFile(strKeyFile, 0)

            If intTMP <> 0 Then
                Call ShowRegStatus()
                ' Fills the default frm_Register instance and disables each field, so the key
                ' file's data is shown but cannot be edited.
                frm_Register.txt_Name.Text = modLock.sevLock_GetUserData(modLock.eUserData.UserName)
                frm_Register.txt_Firma.Text = modLock.sevLock_GetUserData(modLock.eUserData.UserCompany)
                frm_Register.txt_Strasse.Text = modLock.sevLock_GetUserData(modLock.eUserData.UserAddress)
                frm_Register.txt_PLZ.Text = modLock.sevLock_GetUserData(modLock.eUserData.UserPostalcode)
                frm_Register.txt_Ort.Text = modLock.sevLock_GetUserData(modLock.eUserData.UserCity)
                frm_Register.txt_Sontiges.Text = modLock.sevLock_GetUserData(modLock.eUserData.UserOtherInfo)
                frm_Register.txt_Lizenz.Text = modLock.sevLock_GetUserData(modLock.eUserData.UserKey)

                frm_Register.txt_Name.Enabled = False
                frm_Register.txt_Firma.Enabled = False
                frm_Register.txt_Strasse.Enabled = False
                frm_Register.txt_PLZ.Enabled = False
                frm_Register.txt_Ort.Enabled = False
                frm_Register.txt_Sontiges.Enabled = False
                frm_Register.txt_Lizenz.Enabled = False

                frm_Register.ShowDialog()
            Else
                MsgBox("Fehler beim Einlesen des KeyFiles!" & vbNewLine & "Fehlercode: " & modLock.sevLock_LastErrorCode(), MsgBoxStyle.Exclamation, "Registrierungsfehler")
            End If
        End If
    End Sub

    Private Sub cmd_Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Register.Click
        Dim frm_reg As frm_Register

        ' Branches on the caption that ShowRegStatus sets, so these strings must match those
        ' captions exactly.
        Select Case cmd_Register.Text
            Case "Lizenz-Daten Löschen"
                If modLock.sevLock_IsRegistered() <> 0 Then
                    ' Licence data is removed only when the copy is currently registered.
                    Call modLock.sevLock_RemoveData(0)

                    Me.Text = Me.Text & " - Das Programm ist nicht registriert!"
                    Call ShowRegStatus()
                End If

            Case "Lizenz-Daten Einlesen"
                frm_reg = New frm_Register

                ' The status is refreshed only when the dialog returns OK.
                If frm_reg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Call ShowRegStatus()
                End If

                frm_reg = Nothing
        End Select
    End Sub

    Private Sub cmd_Ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ende.Click
        ' End stops the whole application at once, not just this form, when the trial has expired.
        If lblStatus_6.Text = "Testzeit abgelaufen" Then
            End
        Else
            Me.Close()
        End If
    End Sub

    Private Sub ShowRegStatus()
        If modLock.sevLock_IsRegistered() <> 0 Then
            lblStatus_5.Text = "Das Programm ist registriert."
            ' Appends the status to the existing caption rather than replacing it.
            Me.Text = Me.Text & " - " & lblStatus_5.Text

            lblStatus_6.Text = "-"

            cmd_Expired.Enabled = False
            cmd_Register.Text = "Lizenz-Daten Löschen"
        Else
            lblStatus_5.Text = "Das Programm ist nicht registriert!"
            cmd_Expired.Enabled = True
            cmd_Register.Text = "Lizenz-Daten Einlesen"

            ' Or evaluates both calls. A flag of 0 with DaysUsed 29 stays in trial; a flag of 0
            ' with DaysUsed 30 expires.
            If modLock.sevLock_HasExpired() <> 0 Or modLock.sevLock_DaysUsed() >= 30 Then
                ' Stores the expired flag through the lock, so later checks see it.
                Call modLock.sevLock_SetExpired(1)

                Msg = "Bitte registrieren Sie Ihre Programm." & vbCr & _
                      "Die Testzeit ist abgelaufen."
                MsgBox(Msg, MsgBoxStyle.Exclamation, "Programm freischalten")

                ' cmd_Ende_Click and FormClosing compare against this exact text.
                lblStatus_6.Text = "Testzeit abgelaufen"
                cmd_Expired.Text = "Testversion entsperren"
            Else
                lblStatus_6.Text = "Testzeit noch nicht abgelaufen"
                cmd_Expired.Text = "Testversion sperren"
            End If
        End If
    End Sub

    Private Sub frm_Check_Register_FormClosing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing
        ' Closing with an expired trial ends the whole application.
        If lblStatus_6.Text = "Testzeit abgelaufen" Then
            End
        End If
    End Sub

End Class
