Public Class frm_Register

    Dim i As Integer

    Private Sub frm_Register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Fields are written before the key check, so a wrong key reads the saved user data back and
    ''' the typed values do not remain in effect.
    ''' </summary>
    Private Sub cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OK.Click

        ' Lizenzdaten in Objekte schreiben
        sevLock_SetUserData(eUserData.UD_EXTRA1, txt_Name.Text)
        sevLock_SetUserData(eUserData.UD_EXTRA2, txt_Firma.Text)
        sevLock_SetUserData(eUserData.UD_EXTRA3, txt_Strasse.Text)
        sevLock_SetUserData(eUserData.UD_EXTRA4, txt_PLZ.Text)
        sevLock_SetUserData(eUserData.UD_EXTRA5, txt_Ort.Text)
        sevLock_SetUserData(eUserData.UD_EXTRA6, txt_Sontiges.Text)

        ' Einen Key prüfen, wenn True, dann passt der Key zur gewählten Firma

        If sevLock_CheckKey(txt_Lizenz.Text) Then

            ' Lizenzübergabe ok, Benutzerdaten speichern
            sevLock_SetUserData(eUserData.UD_REGKEY, txt_Lizenz.Text)
            sevLock_SaveUserData()

            ' Anzeigen, daß der Fall glücklich ausgegangen ist
            MsgBox("Herzlichen Glückwunsch. Die Lizenzdaten wurden korrekt eingegeben!", vbInformation, "Registrierung erfolgreich!")
            ' Only an accepted key closes the dialog with OK; a refused one keeps it open for another try.
            Me.DialogResult = DialogResult.OK
        Else
            ' Benutzerdaten wieder zurück auf aktuelle setzen
            sevLock_ReadUserData()
            MsgBox("Die eingegebenen Lizenzdaten sind nicht korrekt!", vbCritical, "Registrierungsfehler")
            ' The counter belongs to this form instance, so only failures in the same open dialog
            ' add up; the third one ends the whole application through End, not just this dialog.
            i = i + 1
            'Prüfmodul: Wenn 3 Falsche Eingaben dann App beenden
            If i = 3 Then
                End
            End If
        End If

    End Sub

    Private Sub cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Cancel.Click
        Me.Close()
    End Sub

End Class
