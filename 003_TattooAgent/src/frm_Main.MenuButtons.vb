' Handles the main form's menu buttons and loads the studio settings. A saved request is read back
' line by line into the customer, design and voucher controls, so a value reaches the right
' control only by its position in the file. Other buttons open spreadsheets, documentation or
' executables kept next to the application, showing an error box if the file is missing, or open
' the configuration and help dialogs modally. fn_Config_Einlesen fills the text boxes of the
' frm_Config default instance, which is the same instance cmd_Config_Click shows.
Imports System.IO

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "Buttons (Submen, Config, Update, Docu, Help, Close)"


    ''' <summary>
    ''' Fills the whole request form from a .tat file, one control per line in a fixed order: date,
    ''' salutation, address block, birthday, ID, phone, mail, thirteen check boxes, then the design,
    ''' artist and voucher fields. An extra or missing line shifts every later value onto the wrong
    ''' control.
    ''' </summary>
    Private Sub cmd_Laden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Laden.Click
        Using Dlg As New OpenFileDialog
            With Dlg

                .Title = "Tattoo-Anfrage öffnen"
                .Filter = "Anfrage (*.tat)|*.tat;"
                ' The dialog starts in the Anfragen folder beside the executable, whatever the
                ' current working directory is.
                .InitialDirectory = My.Application.Info.DirectoryPath & "\Anfragen"
                If .ShowDialog = DialogResult.OK Then
                    ' The file is read with the system's ANSI code page (Encoding.Default), so
                    ' umlauts in names and streets come back as they were written.
                    Using SR_Reader As New StreamReader(.OpenFile, System.Text.Encoding.Default)
                    ' The line is converted to a date by Visual Basic's implicit string
                    ' conversion, which uses the current culture. A file written under a different
                    ' date format may therefore be read differently or fail.
                    dtp_Datum.Value = SR_Reader.ReadLine
                    cbo_Anrede.Text = SR_Reader.ReadLine
                    txt_Vorname.Text = SR_Reader.ReadLine
                    txt_Nachname.Text = SR_Reader.ReadLine
                    txt_Straße.Text = SR_Reader.ReadLine
                    txt_PLZ.Text = SR_Reader.ReadLine
                    txt_Ort.Text = SR_Reader.ReadLine
                    dtp_Geburtstag.Value = SR_Reader.ReadLine
                    txt_Perso.Text = SR_Reader.ReadLine
                    txt_Telefon.Text = SR_Reader.ReadLine
                    txt_Mail.Text = SR_Reader.ReadLine
                    ' Each check box line goes through the implicit string-to-Boolean conversion,
                    ' so it must hold text such as "True"/"False" or a number. For example, "0"
                    ' gives False and "1" gives True.
                    CheckBox01.Checked = SR_Reader.ReadLine
                    CheckBox02.Checked = SR_Reader.ReadLine
                    CheckBox03.Checked = SR_Reader.ReadLine
                    CheckBox04.Checked = SR_Reader.ReadLine
                    CheckBox05.Checked = SR_Reader.ReadLine
                    CheckBox06.Checked = SR_Reader.ReadLine
                    CheckBox07.Checked = SR_Reader.ReadLine
                    CheckBox08.Checked = SR_Reader.ReadLine
                    CheckBox09.Checked = SR_Reader.ReadLine
                    CheckBox10.Checked = SR_Reader.ReadLine
                    CheckBox11.Checked = SR_Reader.ReadLine
                    CheckBox12.Checked = SR_Reader.ReadLine
                    CheckBox13.Checked = SR_Reader.ReadLine
                    cbo_Art.Text = SR_Reader.ReadLine
                    cbo_Ausfuehrung.Text = SR_Reader.ReadLine
                    cbo_Platz.Text = SR_Reader.ReadLine
                    cbo_Seite.Text = SR_Reader.ReadLine
                    cbo_Position.Text = SR_Reader.ReadLine
                    cbo_Vorlage.Text = SR_Reader.ReadLine
                    txt_Pfad.Text = SR_Reader.ReadLine
                    cbo_Aenderungen.Text = SR_Reader.ReadLine
                    txt_Wuensche.Text = SR_Reader.ReadLine
                    cbo_Künstler.Text = SR_Reader.ReadLine
                    ' Setting the voucher combo's text can raise SelectedIndexChanged. That
                    ' handler may hide and clear txt_Gutschein, which is why txt_Gutschein is
                    ' filled on the next line, after the combo.
                    cbo_Gutschein.Text = SR_Reader.ReadLine
                    txt_Gutschein.Text = SR_Reader.ReadLine
                    SR_Reader.Close()
                    End Using
                End If
                ' Lets the form repaint after the dialog closes and the controls change.
                Application.DoEvents()
            End With
        End Using
        ' Runs whether or not a file was opened, so the terms check box is always cleared and has
        ' to be ticked again.
        chk_AGB.Checked = False
    End Sub

    ''' <summary>
    ''' Lets the user pick a template file of any type. Its full path goes into txt_Pfad and is also
    ''' placed on the clipboard, so it can be pasted elsewhere.
    ''' </summary>
    Private Sub cmd_Vorlagen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Vorlagen.Click
        Using Dlg As New OpenFileDialog
            With Dlg

                .Title = "Tattoo-Vorlagen öffnen"
                .Filter = "Alle Dateien (*.*)|*.*;"

                .InitialDirectory = My.Application.Info.DirectoryPath & "\Vorlagen"
                If .ShowDialog = DialogResult.OK Then
                    txt_Pfad.Text = .FileName
                    ' The clipboard is cleared before the path is set. The path is never empty
                    ' here because the dialog returned OK.
                    System.Windows.Forms.Clipboard.Clear()
                    System.Windows.Forms.Clipboard.SetText(txt_Pfad.Text)
                End If
                Application.DoEvents()
            End With
        End Using
    End Sub
    ''' <summary>
    ''' Only the three listed texts change the voucher box. "Ja" shows it and keeps its text. "Nein"
    ''' or an empty selection empties and hides it, and any other text leaves it as it is.
    ''' </summary>
    Private Sub cbo_Gutschein_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Gutschein.SelectedIndexChanged
        Select Case cbo_Gutschein.Text
            Case "Ja"
                txt_Gutschein.Visible = True
            Case "Nein"
                txt_Gutschein.Text = ""
                txt_Gutschein.Visible = False
            Case ""
                txt_Gutschein.Text = ""
                txt_Gutschein.Visible = False
        End Select
    End Sub
    Private Sub cmd_Gutscheine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Gutscheine.Click

        ' Process.Start opens the spreadsheet with whatever program the shell has registered for
        ' .xls files. The existence check comes first, so a missing file produces a message rather
        ' than a start failure.
        If File.Exists(My.Application.Info.DirectoryPath & "\Gutscheine.xls") Then
            Process.Start(My.Application.Info.DirectoryPath & "\Gutscheine.xls")

        Else
            Dim Msg As String = "Die Gutscheinverwaltung kann nicht gefunden werden!"
            MsgBox(Msg, MsgBoxStyle.Exclamation, "Fehler")
        End If

    End Sub

    Private Sub cmd_Kalender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Kalender.Click

        If File.Exists(My.Application.Info.DirectoryPath & "\Kalender.xls") Then
            Process.Start(My.Application.Info.DirectoryPath & "\Kalender.xls")

        Else
            Dim Msg As String = "Der Kalender kann nicht gefunden werden!"
            MsgBox(Msg, MsgBoxStyle.Exclamation, "Fehler")
        End If

    End Sub
    Private Sub cmd_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Config.Click
        ' ShowDialog does not dispose the form when it closes. Values put into frm_Config, for
        ' example by fn_Config_Einlesen, are therefore still there the next time it opens.
        frm_Config.ShowDialog()
    End Sub
    Private Sub cmd_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Update.Click
        Dim Msg As String
        ' If Updater.exe is not beside the executable, the click does nothing and shows no
        ' message.
        If File.Exists(My.Application.Info.DirectoryPath & "\Updater.exe") Then
            Msg = "Das automatische Update wird nun gestartet." & vbCr & "Hierzu wird die Anwendung automatisch beendet." & vbCr & vbCr & "Nach der Durchführung der Aktualisierung wird " & vbCr & "der Tattoo Agent neu gestartet."

            ' The message lines are separated with vbCr. The OK/Cancel buttons and the information
            ' icon are combined by adding the two style flags.
            Select Case MsgBox(Msg, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Programm Update")

                ' On OK the updater is launched minimized with the /TA10 argument. End then stops
                ' this process at once, without the normal form closing events.
                Case MsgBoxResult.Ok
                    ' The return value is only stored in DBC.
                    DBC = Shell(My.Application.Info.DirectoryPath & "\Updater.exe /TA10", AppWinStyle.MinimizedFocus)
                    End

                Case MsgBoxResult.Cancel
            End Select

        End If

    End Sub
    Private Sub cmd_Dokumentation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Dokumentation.Click
        ' The PDF is preferred, otherwise the .doc copy is started.
        If File.Exists(My.Application.Info.DirectoryPath & "\D026_00.pdf") Then
            Process.Start(My.Application.Info.DirectoryPath & "\D026_00.pdf")

        ElseIf File.Exists(My.Application.Info.DirectoryPath & "\D026_00.doc") Then
            Process.Start(My.Application.Info.DirectoryPath & "\D026_00.doc")
        Else
            ' Reached only when neither documentation file exists.
            MsgBox("Die Dokumentation kann nicht gefunden werden!", MsgBoxStyle.Exclamation, "Fehler")
        End If
    End Sub
    Private Sub cmd_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Hilfe.Click
        frm_Hilfe.ShowDialog()
    End Sub
    Private Sub cmd_Fernwartung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Fernwartung.Click
        ' Starts the remote maintenance executable stored beside the application, if it is
        ' present.
        If File.Exists(My.Application.Info.DirectoryPath & "\obviro.exe") Then
            Process.Start(My.Application.Info.DirectoryPath & "\obviro.exe")

        Else
            Dim Msg As String = "Die Fernwartung nicht gefunden werden!"
            MsgBox(Msg, MsgBoxStyle.Exclamation, "Fehler")
        End If
    End Sub
    Private Sub cmd_Beenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Beenden.Click

        ' Yes ends the program with End, which skips form closing events. No leaves everything
        ' unchanged.
        Select Case MsgBox("Wollen Sie den Tattoo Agent 1.0 wirklich beenden?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Programm Beenden?")

            Case MsgBoxResult.Yes
                End

            Case MsgBoxResult.No
        End Select

    End Sub


#End Region

#Region "Funktionen Config"

    ''' <summary>
    ''' Reads 31 lines in a fixed order into frm_Config: 8 studio lines, 5 artist names, 5 artist
    ''' mails and 13 question texts. If the file is shorter, ReadLine returns Nothing for the
    ''' missing lines and those text boxes end up empty.
    ''' </summary>
    Private Sub fn_Config_Einlesen()

        If File.Exists(My.Application.Info.DirectoryPath & "\Report\Main.sdc") Then

            ' This reader uses StreamReader's default UTF-8 decoding, unlike the system ANSI
            ' encoding used when loading requests.
            Dim BR_Reader As New StreamReader(My.Application.Info.DirectoryPath & "\Report\Main.sdc")

            frm_Config.txt_Studio.Text = BR_Reader.ReadLine
            frm_Config.txt_Straße.Text = BR_Reader.ReadLine
            frm_Config.txt_PLZ.Text = BR_Reader.ReadLine
            frm_Config.txt_Ort.Text = BR_Reader.ReadLine
            frm_Config.txt_Telefon.Text = BR_Reader.ReadLine
            frm_Config.txt_Fax.Text = BR_Reader.ReadLine
            frm_Config.txt_Homepage.Text = BR_Reader.ReadLine
            frm_Config.txt_Mail.Text = BR_Reader.ReadLine

            frm_Config.txt_Künstler_1.Text = BR_Reader.ReadLine
            frm_Config.txt_Künstler_2.Text = BR_Reader.ReadLine
            frm_Config.txt_Künstler_3.Text = BR_Reader.ReadLine
            frm_Config.txt_Künstler_4.Text = BR_Reader.ReadLine
            frm_Config.txt_Künstler_5.Text = BR_Reader.ReadLine

            frm_Config.txt_Künstler_Mail_1.Text = BR_Reader.ReadLine
            frm_Config.txt_Künstler_Mail_2.Text = BR_Reader.ReadLine
            frm_Config.txt_Künstler_Mail_3.Text = BR_Reader.ReadLine
            frm_Config.txt_Künstler_Mail_4.Text = BR_Reader.ReadLine
            frm_Config.txt_Künstler_Mail_5.Text = BR_Reader.ReadLine

            frm_Config.txt_Frage_01.Text = BR_Reader.ReadLine
            frm_Config.txt_Frage_02.Text = BR_Reader.ReadLine
            frm_Config.txt_Frage_03.Text = BR_Reader.ReadLine
            frm_Config.txt_Frage_04.Text = BR_Reader.ReadLine
            frm_Config.txt_Frage_05.Text = BR_Reader.ReadLine
            frm_Config.txt_Frage_06.Text = BR_Reader.ReadLine
            frm_Config.txt_Frage_07.Text = BR_Reader.ReadLine
            frm_Config.txt_Frage_08.Text = BR_Reader.ReadLine
            frm_Config.txt_Frage_09.Text = BR_Reader.ReadLine
            frm_Config.txt_Frage_10.Text = BR_Reader.ReadLine
            frm_Config.txt_Frage_11.Text = BR_Reader.ReadLine
            frm_Config.txt_Frage_12.Text = BR_Reader.ReadLine
            frm_Config.txt_Frage_13.Text = BR_Reader.ReadLine

            BR_Reader.Close()

        Else
            ' If Main.sdc is missing, the user is warned and may choose another .sdc file. That
            ' file is only read, not copied into Report, so the prompt appears again on the next
            ' call.
            Msg = "Die Konfigurations-Datei Main.sdc konnte nicht gefunden werden!"
            MsgBox(Msg, MsgBoxStyle.Exclamation, "Fehler")

            Using Dlg As New OpenFileDialog
                With Dlg

                    .Title = "Studio-Einstellungen Laden"
                    .Filter = "Studio-Config (*.sdc)|*.sdc;"
                    .InitialDirectory = My.Application.Info.DirectoryPath
                    If .ShowDialog = DialogResult.OK Then
                        ' The chosen file must use the same 31-line order as Main.sdc. Cancelling
                        ' the dialog leaves frm_Config's fields as they were.
                        Dim SR_Reader As New StreamReader(.OpenFile)

                        frm_Config.txt_Studio.Text = SR_Reader.ReadLine
                        frm_Config.txt_Straße.Text = SR_Reader.ReadLine
                        frm_Config.txt_PLZ.Text = SR_Reader.ReadLine
                        frm_Config.txt_Ort.Text = SR_Reader.ReadLine
                        frm_Config.txt_Telefon.Text = SR_Reader.ReadLine
                        frm_Config.txt_Fax.Text = SR_Reader.ReadLine
                        frm_Config.txt_Homepage.Text = SR_Reader.ReadLine
                        frm_Config.txt_Mail.Text = SR_Reader.ReadLine

                        frm_Config.txt_Künstler_1.Text = SR_Reader.ReadLine
                        frm_Config.txt_Künstler_2.Text = SR_Reader.ReadLine
                        frm_Config.txt_Künstler_3.Text = SR_Reader.ReadLine
                        frm_Config.txt_Künstler_4.Text = SR_Reader.ReadLine
                        frm_Config.txt_Künstler_5.Text = SR_Reader.ReadLine

                        frm_Config.txt_Künstler_Mail_1.Text = SR_Reader.ReadLine
                        frm_Config.txt_Künstler_Mail_2.Text = SR_Reader.ReadLine
                        frm_Config.txt_Künstler_Mail_3.Text = SR_Reader.ReadLine
                        frm_Config.txt_Künstler_Mail_4.Text = SR_Reader.ReadLine
                        frm_Config.txt_Künstler_Mail_5.Text = SR_Reader.ReadLine

                        frm_Config.txt_Frage_01.Text = SR_Reader.ReadLine
                        frm_Config.txt_Frage_02.Text = SR_Reader.ReadLine
                        frm_Config.txt_Frage_03.Text = SR_Reader.ReadLine
                        frm_Config.txt_Frage_04.Text = SR_Reader.ReadLine
                        frm_Config.txt_Frage_05.Text = SR_Reader.ReadLine
                        frm_Config.txt_Frage_06.Text = SR_Reader.ReadLine
                        frm_Config.txt_Frage_07.Text = SR_Reader.ReadLine
                        frm_Config.txt_Frage_08.Text = SR_Reader.ReadLine
                        frm_Config.txt_Frage_09.Text = SR_Reader.ReadLine
                        frm_Config.txt_Frage_10.Text = SR_Reader.ReadLine
                        frm_Config.txt_Frage_11.Text = SR_Reader.ReadLine
                        frm_Config.txt_Frage_12.Text = SR_Reader.ReadLine
                        frm_Config.txt_Frage_13.Text = SR_Reader.ReadLine

                        SR_Reader.Close()
                    End If
                    ' Lets the UI repaint after the file dialog before control returns.
                    Application.DoEvents()
                End With
            End Using
        End If

    End Sub

#End Region

End Class
