Imports System.Text
Imports System.IO


Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form


#Region "Form Loader"

    ''' <summary>
    ''' Load fills the main form from the studio configuration before it is shown. It runs the
    ''' licence startup, applies the admin switch from the command line, reads the configuration
    ''' file into the config form, and builds the artist list from it. Each config value is read by
    ''' its position in the file, so the order of the ReadLine calls below is the file format.
    ''' </summary>
    Private Sub frm_Main_Load( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) _
    Handles MyBase.Load


        ' Sets the named security identifiers.
        sevLock_Init("Erika Beispiel", "Beispielfirma", "YOUR-LICENSE-KEY")

        ' A failed startup only fetches the last error code. Loading then goes on exactly as on
        ' success.
        If Not sevLock_StartUp("Tattoo Agent") Then
            Dim eErrorCode As eErrorCode = sevLock_LastErrorCode()
        End If


        ' The registration status is shown whatever the licence startup returned.
        Call ShowRegStatus()

        ' Every argument is checked, and one match is enough. StartsWith here is case-sensitive,
        ' so "/admin" in lower case does not unlock anything.
        For Each line In My.Application.CommandLineArgs '/Admin Startparameter
            If line.StartsWith("/ADMIN") Then 'String prüfen ob er mit ADMIN beginnt
                line = line.Remove(0, 6) 'Schneidet automatisch ADMIN bei dem String weg
                ' The seven admin buttons are only ever made visible here and never hidden.
                ' Without the switch they keep the visibility set in the designer.
                cmd_Gutscheine.Visible = True
                cmd_Config.Visible = True
                cmd_Kalender.Visible = True
                cmd_Update.Visible = True
                cmd_Lizenz.Visible = True
                cmd_Dokumentation.Visible = True
                cmd_Fernwartung.Visible = True

            End If

        Next

        ' Programm Main.sdc Laden (Config-Datei des Programms)
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\Main.sdc") Then
            ' The file is read with the system's default ANSI encoding, so the umlauts in it must
            ' have been written the same way. Its 35 lines are, in order: studio, street,
            ' postcode, city, phone, fax, homepage, mail, five artist names, five artist mails,
            ' thirteen questions, then SMTP server, port, user and password.
            Dim ObjReaderINI As New StreamReader(My.Application.Info.DirectoryPath & "\Main.sdc", Encoding.Default)
            ' ReadLine returns Nothing once the stream ends. A shorter file therefore leaves the
            ' remaining boxes empty instead of failing.
            frm_Config.txt_Studio.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Straße.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_PLZ.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Ort.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Telefon.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Fax.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Homepage.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Mail.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Künstler_1.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Künstler_2.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Künstler_3.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Künstler_4.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Künstler_5.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Künstler_Mail_1.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Künstler_Mail_2.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Künstler_Mail_3.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Künstler_Mail_4.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Künstler_Mail_5.Text = ObjReaderINI.ReadLine()

            frm_Config.txt_Frage_01.Text = ObjReaderINI.ReadLine
            frm_Config.txt_Frage_02.Text = ObjReaderINI.ReadLine
            frm_Config.txt_Frage_03.Text = ObjReaderINI.ReadLine
            frm_Config.txt_Frage_04.Text = ObjReaderINI.ReadLine
            frm_Config.txt_Frage_05.Text = ObjReaderINI.ReadLine
            frm_Config.txt_Frage_06.Text = ObjReaderINI.ReadLine
            frm_Config.txt_Frage_07.Text = ObjReaderINI.ReadLine
            frm_Config.txt_Frage_08.Text = ObjReaderINI.ReadLine
            frm_Config.txt_Frage_09.Text = ObjReaderINI.ReadLine
            frm_Config.txt_Frage_10.Text = ObjReaderINI.ReadLine
            frm_Config.txt_Frage_11.Text = ObjReaderINI.ReadLine
            frm_Config.txt_Frage_12.Text = ObjReaderINI.ReadLine
            frm_Config.txt_Frage_13.Text = ObjReaderINI.ReadLine

            ' The question labels on this form show the texts just loaded. Changing them later in
            ' the config form does not update these labels.
            lbl_Frage_01.Text = frm_Config.txt_Frage_01.Text
            lbl_Frage_02.Text = frm_Config.txt_Frage_02.Text
            lbl_Frage_03.Text = frm_Config.txt_Frage_03.Text
            lbl_Frage_04.Text = frm_Config.txt_Frage_04.Text
            lbl_Frage_05.Text = frm_Config.txt_Frage_05.Text
            lbl_Frage_06.Text = frm_Config.txt_Frage_06.Text
            lbl_Frage_07.Text = frm_Config.txt_Frage_07.Text
            lbl_Frage_08.Text = frm_Config.txt_Frage_08.Text
            lbl_Frage_09.Text = frm_Config.txt_Frage_09.Text
            lbl_Frage_10.Text = frm_Config.txt_Frage_10.Text
            lbl_Frage_11.Text = frm_Config.txt_Frage_11.Text
            lbl_Frage_12.Text = frm_Config.txt_Frage_12.Text
            lbl_Frage_13.Text = frm_Config.txt_Frage_13.Text

            frm_Config.txt_SMTP.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Port.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_User.Text = ObjReaderINI.ReadLine()
            frm_Config.txt_Paßwort.Text = ObjReaderINI.ReadLine()
            ' The reader is closed only if every read above succeeded.
            ObjReaderINI.Close()

        Else

            ' With no file beside the program, the user is warned and may pick a configuration
            ' file by hand.
            Msg = "Die Konfigurations-Datei Main.sdc konnte nicht gefunden werden!"
            MsgBox(Msg, MsgBoxStyle.Exclamation, "Fehler")

            ' The dialog opens in the program folder and lists only .sdc files.
            Using ofdLoad As New OpenFileDialog()
                With ofdLoad
                    .Title = "Studio-Einstellungen Laden"
                    .Filter = "Studio-Config (*.sdc)|*.sdc;"
                    .InitialDirectory = My.Application.Info.DirectoryPath
                End With

                ' If the dialog is cancelled, nothing is read. The config boxes then keep their
                ' designer values, and the artist list below is built from those.
                If ofdLoad.ShowDialog() = DialogResult.OK Then

                    ' The chosen file is read through the stream the dialog opens, with the same
                    ' encoding and the same 35-line order as the default file.
                    Dim ObjReaderINI As New StreamReader(ofdLoad.OpenFile(), System.Text.Encoding.Default)
                    frm_Config.txt_Studio.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Straße.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_PLZ.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Ort.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Telefon.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Fax.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Homepage.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Mail.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Künstler_1.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Künstler_2.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Künstler_3.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Künstler_4.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Künstler_5.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Künstler_Mail_1.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Künstler_Mail_2.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Künstler_Mail_3.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Künstler_Mail_4.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Künstler_Mail_5.Text = ObjReaderINI.ReadLine()

                    frm_Config.txt_Frage_01.Text = ObjReaderINI.ReadLine
                    frm_Config.txt_Frage_02.Text = ObjReaderINI.ReadLine
                    frm_Config.txt_Frage_03.Text = ObjReaderINI.ReadLine
                    frm_Config.txt_Frage_04.Text = ObjReaderINI.ReadLine
                    frm_Config.txt_Frage_05.Text = ObjReaderINI.ReadLine
                    frm_Config.txt_Frage_06.Text = ObjReaderINI.ReadLine
                    frm_Config.txt_Frage_07.Text = ObjReaderINI.ReadLine
                    frm_Config.txt_Frage_08.Text = ObjReaderINI.ReadLine
                    frm_Config.txt_Frage_09.Text = ObjReaderINI.ReadLine
                    frm_Config.txt_Frage_10.Text = ObjReaderINI.ReadLine
                    frm_Config.txt_Frage_11.Text = ObjReaderINI.ReadLine
                    frm_Config.txt_Frage_12.Text = ObjReaderINI.ReadLine
                    frm_Config.txt_Frage_13.Text = ObjReaderINI.ReadLine

                    ' As on the default path, the labels copy the question texts, so both paths
                    ' leave the form in the same state.
                    lbl_Frage_01.Text = frm_Config.txt_Frage_01.Text
                    lbl_Frage_02.Text = frm_Config.txt_Frage_02.Text
                    lbl_Frage_03.Text = frm_Config.txt_Frage_03.Text
                    lbl_Frage_04.Text = frm_Config.txt_Frage_04.Text
                    lbl_Frage_05.Text = frm_Config.txt_Frage_05.Text
                    lbl_Frage_06.Text = frm_Config.txt_Frage_06.Text
                    lbl_Frage_07.Text = frm_Config.txt_Frage_07.Text
                    lbl_Frage_08.Text = frm_Config.txt_Frage_08.Text
                    lbl_Frage_09.Text = frm_Config.txt_Frage_09.Text
                    lbl_Frage_10.Text = frm_Config.txt_Frage_10.Text
                    lbl_Frage_11.Text = frm_Config.txt_Frage_11.Text
                    lbl_Frage_12.Text = frm_Config.txt_Frage_12.Text
                    lbl_Frage_13.Text = frm_Config.txt_Frage_13.Text

                    ' The mail settings are again the final four lines.
                    frm_Config.txt_SMTP.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Port.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_User.Text = ObjReaderINI.ReadLine()
                    frm_Config.txt_Paßwort.Text = ObjReaderINI.ReadLine()

                    ObjReaderINI.Close()

                End If

                ' Pending window messages, such as repaints left by the closed dialog, are
                ' processed before the form is shown.
                Application.DoEvents()

            End Using

        End If

        ' Künstlerliste befüllen
        cbo_Künstler.Items.Add(frm_Config.txt_Künstler_1.Text)
        ' The list is not cleared first, so the five names are appended to any designer items. An
        ' empty name still adds an entry, so the list always gains exactly five items.
        cbo_Künstler.Items.Add(frm_Config.txt_Künstler_2.Text)
        cbo_Künstler.Items.Add(frm_Config.txt_Künstler_3.Text)
        cbo_Künstler.Items.Add(frm_Config.txt_Künstler_4.Text)
        cbo_Künstler.Items.Add(frm_Config.txt_Künstler_5.Text)

    End Sub

#End Region


#Region "Events"

    ' AGB-Checkbox: beim anklicken wird der 'Druckbutton' aktiviert. Die 'Infos senden' Funktion wirds freigeschaltet
    Private Sub chk_AGB_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles chk_AGB.CheckedChanged
        ' The Word, print and mail buttons are usable only while the terms box is ticked.
        ' Unticking it, directly or through the New button, disables all three again.
        If chk_AGB.Checked = True Then
            cmd_Word.Enabled = True
            cmd_Drucken.Enabled = True
            cmd_Mail.Enabled = True
        Else
            cmd_Word.Enabled = False
            cmd_Drucken.Enabled = False
            cmd_Mail.Enabled = False
        End If
    End Sub


    ' Checkboxen "Ja" oder "Nein" anzeigen
    Private Sub CheckBox01_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox01.CheckedChanged
        ' A ticked answer reads "Ja" in red and an unticked one reads "Nein" in dark green. The
        ' text only changes on an actual state change, so until the first toggle the box shows its
        ' designer text.
        If CheckBox01.Checked = True Then
            CheckBox01.Text = "Ja"
            CheckBox01.ForeColor = Drawing.Color.Red
        Else
            CheckBox01.Text = "Nein"
            CheckBox01.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub


    ''' <summary>
    ''' Each of the thirteen answer boxes has its own handler with the same Ja/Nein rule.
    ''' </summary>
    Private Sub CheckBox02_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox02.CheckedChanged
        If CheckBox02.Checked = True Then
            CheckBox02.Text = "Ja"
            CheckBox02.ForeColor = Drawing.Color.Red
        Else
            CheckBox02.Text = "Nein"
            CheckBox02.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub

    Private Sub CheckBox03_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox03.CheckedChanged
        If CheckBox03.Checked = True Then
            CheckBox03.Text = "Ja"
            CheckBox03.ForeColor = Drawing.Color.Red
        Else
            CheckBox03.Text = "Nein"
            CheckBox03.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub

    Private Sub CheckBox04_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox04.CheckedChanged
        If CheckBox04.Checked = True Then
            CheckBox04.Text = "Ja"
            CheckBox04.ForeColor = Drawing.Color.Red
        Else
            CheckBox04.Text = "Nein"
            CheckBox04.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub

    Private Sub CheckBox05_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox05.CheckedChanged
        If CheckBox05.Checked = True Then
            CheckBox05.Text = "Ja"
            CheckBox05.ForeColor = Drawing.Color.Red
        Else
            CheckBox05.Text = "Nein"
            CheckBox05.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub

    Private Sub CheckBox06_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox06.CheckedChanged
        If CheckBox06.Checked = True Then
            CheckBox06.Text = "Ja"
            CheckBox06.ForeColor = Drawing.Color.Red
        Else
            CheckBox06.Text = "Nein"
            CheckBox06.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub


    Private Sub CheckBox07_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox07.CheckedChanged
        If CheckBox07.Checked = True Then
            CheckBox07.Text = "Ja"
            CheckBox07.ForeColor = Drawing.Color.Red
        Else
            CheckBox07.Text = "Nein"
            CheckBox07.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub

    Private Sub CheckBox08_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox08.CheckedChanged
        If CheckBox08.Checked = True Then
            CheckBox08.Text = "Ja"
            CheckBox08.ForeColor = Drawing.Color.Red
        Else
            CheckBox08.Text = "Nein"
            CheckBox08.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub

    Private Sub CheckBox09_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox09.CheckedChanged
        If CheckBox09.Checked = True Then
            CheckBox09.Text = "Ja"
            CheckBox09.ForeColor = Drawing.Color.Red
        Else
            CheckBox09.Text = "Nein"
            CheckBox09.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub

    Private Sub CheckBox10_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox10.CheckedChanged
        If CheckBox10.Checked = True Then
            CheckBox10.Text = "Ja"
            CheckBox10.ForeColor = Drawing.Color.Red
        Else
            ' Unticking always gives "Nein" in dark green, the same as for every other answer box.
            CheckBox10.Text = "Nein"
            CheckBox10.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub

    Private Sub CheckBox11_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox11.CheckedChanged
        If CheckBox11.Checked = True Then
            CheckBox11.Text = "Ja"
            CheckBox11.ForeColor = Drawing.Color.Red
        Else
            CheckBox11.Text = "Nein"
            CheckBox11.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub

    Private Sub CheckBox12_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox12.CheckedChanged
        If CheckBox12.Checked = True Then
            CheckBox12.Text = "Ja"
            CheckBox12.ForeColor = Drawing.Color.Red
        Else
            CheckBox12.Text = "Nein"
            CheckBox12.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub

    Private Sub CheckBox13_CheckedChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles CheckBox13.CheckedChanged
        ' The last of the thirteen answer boxes, the one listed last in the save file's checkbox
        ' block.
        If CheckBox13.Checked = True Then
            CheckBox13.Text = "Ja"
            CheckBox13.ForeColor = Drawing.Color.Red
        Else
            CheckBox13.Text = "Nein"
            CheckBox13.ForeColor = Drawing.Color.DarkGreen
        End If
    End Sub


    ' Suchfunktion starten mit Button neben der PLZ
    Private Sub cmd_PLZ_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmd_PLZ.Click

        ' The postcode form is reused between calls. Its search field, result list, count label
        ' and OK button are reset on each call so no earlier search shows through. The typed
        ' postcode is passed in as the starting search text.
        frm_PLZ.txt_Suchfeld.Text = txt_PLZ.Text
        frm_PLZ.lvw_PLZ.Items.Clear()
        frm_PLZ.lbl_Ergebnisse.Text = "0 Übereinstimmungen gefunden"
        frm_PLZ.cmd_OK.Enabled = False
        frm_PLZ.ShowDialog()
    End Sub


    Private Sub cmd_Check_Mail_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmd_Check_Mail.Click
        ' The address goes through both helpers in this order, with the syntax step first.
        fn_SetSyntax(txt_Mail.Text)
        fn_Check_Mail_1(txt_Mail.Text)
    End Sub


    Private Sub cmd_Alter_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmd_Alter.Click

        ' Nothing is shown when the birthday text is not a valid date. Only a parsable date
        ' reaches the age calculation.
        If IsDate(dtp_Geburtstag.Text) = True Then
            MsgBox("Der Kunde ist " & fn_ExactAge(dtp_Geburtstag.Text) & " Jahre alt.", MsgBoxStyle.Information, "Alter berechnen")
        End If

    End Sub


    ' Button neben dem Datum löst Prüfung des Datums aus
    Private Sub cmd_Datum_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmd_Datum.Click
        ' The check is strictly later than today, so today's date and any past date count as
        ' correct.
        If CDate(dtp_Datum.Text) > DateTime.Today Then
            Msg = "Das eingegebe Datum liegt in der Zukunft." & ControlChars.Cr & "Bitte korrigieren sie das Datum."
            MsgBox(Msg, MsgBoxStyle.Exclamation, "Prüfung des Datums")

        Else
            MsgBox("Das eingegebene Datum ist in Ordnung.", MsgBoxStyle.Information, "Prüfung des Datums")

        End If
    End Sub

    ' Button "NEU" löscht alle eingegebenen Werte und startet quasi von vorn
    Private Sub cmd_Neu_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmd_Neu.Click
        ' Only Yes clears the form. No leaves every entry as it is.
        Msg = "Wollen Sie wirklich eine neue Anfrage anlegen?" & ControlChars.Cr & "Die bisherigen Einträge werden gelöscht."
        Select Case MsgBox(Msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Frage")

            Case MsgBoxResult.Yes
                ' Both date pickers are reset to today and not to an empty value.
                dtp_Datum.Value = DateTime.Today
                cbo_Anrede.Text = ""
                txt_Vorname.Text = ""
                txt_Nachname.Text = ""
                txt_Straße.Text = ""
                txt_PLZ.Text = ""
                txt_Ort.Text = ""
                dtp_Geburtstag.Value = DateTime.Today
                txt_Perso.Text = ""
                txt_Telefon.Text = ""
                txt_Mail.Text = ""
                cbo_Gutschein.Text = ""
                txt_Gutschein.Text = ""

                ' Setting Checked to False raises the handler only for boxes that were ticked.
                ' Those switch back to "Nein", and the others keep their current text.
                CheckBox01.Checked = False
                CheckBox02.Checked = False
                CheckBox03.Checked = False
                CheckBox04.Checked = False
                CheckBox05.Checked = False
                CheckBox06.Checked = False
                CheckBox07.Checked = False
                CheckBox08.Checked = False
                CheckBox09.Checked = False
                CheckBox10.Checked = False
                CheckBox11.Checked = False
                CheckBox12.Checked = False
                CheckBox13.Checked = False

                cbo_Art.Text = ""
                cbo_Ausfuehrung.Text = ""
                cbo_Platz.Text = ""
                cbo_Seite.Text = ""
                cbo_Position.Text = ""
                cbo_Vorlage.Text = ""
                txt_Pfad.Text = ""
                cbo_Aenderungen.Text = ""
                txt_Wuensche.Text = ""
                cbo_Künstler.Text = ""
                ' Unticking the terms box last also disables the Word, print and mail buttons
                ' through its handler.
                chk_AGB.Checked = False

            Case MsgBoxResult.No

                Exit Sub

        End Select

    End Sub


    ' MS-Word Button
    Private Sub cmd_Word_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmd_Word.Click
        ' The Word and print buttons call the same routine. Only the two flags differ: the first
        ' is set here, and the second is set by the print button.
        Call fn_Word(True, False)
    End Sub


    Private Sub cmd_Drucken_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmd_Drucken.Click
        ' Reached only while the terms box is ticked, because the button is disabled otherwise.
        Call fn_Word(False, True)
    End Sub


    Private Sub cmd_Info_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmd_Info.Click
        ' Opened modally, so the main form waits until this dialog is closed.
        frm_Lizenz.ShowDialog()
    End Sub


    Private Sub cmd_Lizenz_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmd_Lizenz.Click
        frm_Check_Register.ShowDialog()
    End Sub


    Private Sub lilbl_AGB_LinkClicked( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
    Handles lilbl_AGB.LinkClicked
        ' The PDF is preferred. The DOC is opened only when no PDF exists. The file is started by
        ' path, so the program registered for its type opens it.
        If File.Exists(My.Application.Info.DirectoryPath & "\AGB.pdf") Then
            Process.Start(My.Application.Info.DirectoryPath & "\AGB.pdf")
        ElseIf File.Exists(My.Application.Info.DirectoryPath & "\AGB.doc") Then
            Process.Start(My.Application.Info.DirectoryPath & "\AGB.doc")
        Else
            MsgBox("Die AGB können nicht gefunden werden!", MsgBoxStyle.Exclamation, "Fehler")
        End If
    End Sub


    Private Sub cmd_Mail_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmd_Mail.Click

        ' Opened modally, like the other dialogs of this form.
        frm_Mail.ShowDialog()

    End Sub


    Private Sub cmd_Speichern_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmd_Speichern.Click

        ' The dialog starts in the "Anfragen" folder under the program folder and offers only .tat
        ' files.
        Using svdSaveAs As New SaveFileDialog()
            With svdSaveAs
                .Title = "Tattoo-Anfrage speichern"
                .Filter = "Tattoo-Anfrage (*.tat)|*.tat;"
                .InitialDirectory = My.Application.Info.DirectoryPath & "\Anfragen"
            End With

            ' On cancel nothing is written, and no file is created.
            If svdSaveAs.ShowDialog() = DialogResult.OK Then

                ' The enquiry file is plain text in the system's ANSI encoding, with one value per
                ' line and 36 lines in all. A reader must take the values back by position in
                ' exactly this order.
                Dim ObjWriterINI As New IO.StreamWriter(svdSaveAs.OpenFile(), System.Text.Encoding.Default)
                ' Both dates are written as the Date's text form in the current culture, so
                ' reading them back depends on the same culture.
                ObjWriterINI.WriteLine(dtp_Datum.Value)
                ObjWriterINI.WriteLine(cbo_Anrede.Text)
                ObjWriterINI.WriteLine(txt_Vorname.Text)
                ObjWriterINI.WriteLine(txt_Nachname.Text)
                ObjWriterINI.WriteLine(txt_Straße.Text)
                ObjWriterINI.WriteLine(txt_PLZ.Text)
                ObjWriterINI.WriteLine(txt_Ort.Text)
                ObjWriterINI.WriteLine(dtp_Geburtstag.Value)
                ObjWriterINI.WriteLine(txt_Perso.Text)
                ObjWriterINI.WriteLine(txt_Telefon.Text)
                ObjWriterINI.WriteLine(txt_Mail.Text)
                ObjWriterINI.WriteLine(CheckBox01.Checked)
                ObjWriterINI.WriteLine(CheckBox02.Checked)
                ObjWriterINI.WriteLine(CheckBox03.Checked)
                ObjWriterINI.WriteLine(CheckBox04.Checked)
                ObjWriterINI.WriteLine(CheckBox05.Checked)
                ObjWriterINI.WriteLine(CheckBox06.Checked)
                ObjWriterINI.WriteLine(CheckBox07.Checked)
                ObjWriterINI.WriteLine(CheckBox08.Checked)
                ObjWriterINI.WriteLine(CheckBox09.Checked)
                ObjWriterINI.WriteLine(CheckBox10.Checked)
                ObjWriterINI.WriteLine(CheckBox11.Checked)
                ObjWriterINI.WriteLine(CheckBox12.Checked)
                ObjWriterINI.WriteLine(CheckBox13.Checked)
                ObjWriterINI.WriteLine(cbo_Art.Text)
                ObjWriterINI.WriteLine(cbo_Ausfuehrung.Text)
                ObjWriterINI.WriteLine(cbo_Platz.Text)
                ObjWriterINI.WriteLine(cbo_Seite.Text)
                ObjWriterINI.WriteLine(cbo_Position.Text)
                ObjWriterINI.WriteLine(cbo_Vorlage.Text)
                ObjWriterINI.WriteLine(txt_Pfad.Text)
                ObjWriterINI.WriteLine(cbo_Aenderungen.Text)
                ' A wish text that contains line breaks takes more than one line. Every later
                ' value then sits further down the file.
                ObjWriterINI.WriteLine(txt_Wuensche.Text)
                ObjWriterINI.WriteLine(cbo_Künstler.Text)
                ' The two voucher values are the last lines of the file.
                ObjWriterINI.WriteLine(cbo_Gutschein.Text)
                ObjWriterINI.WriteLine(txt_Gutschein.Text)
                ' Closing the writer flushes the buffered text into the chosen file.
                ObjWriterINI.Close()

            End If

            ' Pending window messages are processed after the dialog closes, the same as after
            ' loading the config.
            Application.DoEvents()

        End Using

    End Sub

#End Region


End Class
