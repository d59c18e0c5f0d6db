''' <summary>
''' This is the settings dialog whose text boxes mirror the lines of an .sdc file.
''' </summary>
Public Class frm_Config
    'Lokale Variable
    Private Msg As String
#Region "Form-Events"
    ''' <summary>
    ''' This takes settings from Main.sdc in the program folder if that file exists. Otherwise it
    ''' warns the user and offers a file dialog. If that dialog is cancelled, all fields keep their
    ''' designer values.
    ''' </summary>
    Private Sub frm_Config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Datei exisistert?
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\" & "Main.sdc") Then
            ' Encoding.Default is the system ANSI code page, the same one the save routine writes
            ' with, so characters such as ß and ü survive the round trip. A file written in
            ' another encoding would load with garbled umlauts.
            Dim rdr As New IO.StreamReader(My.Application.Info.DirectoryPath & "\" & "Main.sdc", System.Text.Encoding.Default)

            'Datei auslesen:
            txt_Studio.Text = rdr.ReadLine
            ' ReadLine returns Nothing once the stream is used up, and assigning Nothing to a
            ' TextBox leaves it empty. A file shorter than 35 lines therefore blanks every box
            ' after its last line instead of raising an error, and lines past the 35th are never
            ' read.
            txt_Straße.Text = rdr.ReadLine
            ' The postal code is taken as text like every other field, so a value such as 01067
            ' keeps its leading zero.
            txt_PLZ.Text = rdr.ReadLine
            txt_Ort.Text = rdr.ReadLine
            txt_Telefon.Text = rdr.ReadLine
            txt_Fax.Text = rdr.ReadLine
            txt_Homepage.Text = rdr.ReadLine
            txt_Mail.Text = rdr.ReadLine
            ' From here on every read depends on the line order written by cmd_Speichern_Click,
            ' because nothing in the file names a field.
            txt_Künstler_1.Text = rdr.ReadLine
            txt_Künstler_2.Text = rdr.ReadLine
            txt_Künstler_3.Text = rdr.ReadLine
            txt_Künstler_4.Text = rdr.ReadLine
            txt_Künstler_5.Text = rdr.ReadLine
            txt_Künstler_Mail_1.Text = rdr.ReadLine
            txt_Künstler_Mail_2.Text = rdr.ReadLine
            txt_Künstler_Mail_3.Text = rdr.ReadLine
            txt_Künstler_Mail_4.Text = rdr.ReadLine
            txt_Künstler_Mail_5.Text = rdr.ReadLine
            txt_Frage_01.Text = rdr.ReadLine
            txt_Frage_02.Text = rdr.ReadLine
            txt_Frage_03.Text = rdr.ReadLine
            txt_Frage_04.Text = rdr.ReadLine
            txt_Frage_05.Text = rdr.ReadLine
            txt_Frage_06.Text = rdr.ReadLine
            txt_Frage_07.Text = rdr.ReadLine
            txt_Frage_08.Text = rdr.ReadLine
            txt_Frage_09.Text = rdr.ReadLine
            txt_Frage_10.Text = rdr.ReadLine
            txt_Frage_11.Text = rdr.ReadLine
            txt_Frage_12.Text = rdr.ReadLine
            txt_Frage_13.Text = rdr.ReadLine

            ' frm_Main is the default form instance, so these labels change on the window the
            ' application shows.
            frm_Main.lbl_Frage_01.Text = txt_Frage_01.Text
            ' The labels are copied only after all thirteen questions are read, so frm_Main shows
            ' exactly what the dialog shows. That includes an empty label for any question the
            ' file did not contain.
            frm_Main.lbl_Frage_02.Text = txt_Frage_02.Text
            frm_Main.lbl_Frage_03.Text = txt_Frage_03.Text
            frm_Main.lbl_Frage_04.Text = txt_Frage_04.Text
            frm_Main.lbl_Frage_05.Text = txt_Frage_05.Text
            frm_Main.lbl_Frage_06.Text = txt_Frage_06.Text
            frm_Main.lbl_Frage_07.Text = txt_Frage_07.Text
            frm_Main.lbl_Frage_08.Text = txt_Frage_08.Text
            frm_Main.lbl_Frage_09.Text = txt_Frage_09.Text
            frm_Main.lbl_Frage_10.Text = txt_Frage_10.Text
            frm_Main.lbl_Frage_11.Text = txt_Frage_11.Text
            frm_Main.lbl_Frage_12.Text = txt_Frage_12.Text
            frm_Main.lbl_Frage_13.Text = txt_Frage_13.Text

            txt_SMTP.Text = rdr.ReadLine
            txt_Port.Text = rdr.ReadLine
            txt_User.Text = rdr.ReadLine
            txt_Paßwort.Text = rdr.ReadLine

            'Stream wieder freigeben und dateihandle schließen
            rdr.Close()
        Else
            ' Main.sdc is only looked up in the program folder, never anywhere else.
            Msg = "Die Konfigurations-Datei Main.sdc konnte nicht gefunden werden!"
            ' MsgBox is modal, so the file dialog below appears only after the user has closed
            ' this warning.
            MsgBox(Msg, MsgBoxStyle.Exclamation, "Fehler")
            'Datei laden:
            Using ofd As New OpenFileDialog
                ' A new dialog is created for this call and disposed by Using when the block ends.
                With ofd
                    .Title = "Studio-Einstellungen Laden"
                    ' The filter only narrows what the dialog lists. The reader does not check the
                    ' content, so any text file chosen is read line by line into the same 35
                    ' fields.
                    .Filter = "Studio-Config (*.sdc)|*.sdc;"
                    ' The dialog opens in the program folder, the one place the first branch of
                    ' this handler looks for Main.sdc.
                    .InitialDirectory = My.Application.Info.DirectoryPath
                    ' Any result other than OK, such as Cancel, skips the whole read, so the boxes
                    ' keep their designer values and the frm_Main labels stay as they were.
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        'Filedialog-Pfad übergeben
                        Dim rdr As New IO.StreamReader(.FileName, System.Text.Encoding.Default)

                        'Datei auslesen:
                        txt_Studio.Text = rdr.ReadLine
                        ' This reads the same 35-line order as the Main.sdc branch above, so the
                        ' chosen file must have been written by cmd_Speichern_Click or follow its
                        ' layout exactly.
                        txt_Straße.Text = rdr.ReadLine
                        txt_PLZ.Text = rdr.ReadLine
                        txt_Ort.Text = rdr.ReadLine
                        txt_Telefon.Text = rdr.ReadLine
                        txt_Fax.Text = rdr.ReadLine
                        txt_Homepage.Text = rdr.ReadLine
                        txt_Mail.Text = rdr.ReadLine
                        txt_Künstler_1.Text = rdr.ReadLine
                        txt_Künstler_2.Text = rdr.ReadLine
                        txt_Künstler_3.Text = rdr.ReadLine
                        txt_Künstler_4.Text = rdr.ReadLine
                        txt_Künstler_5.Text = rdr.ReadLine
                        txt_Künstler_Mail_1.Text = rdr.ReadLine
                        txt_Künstler_Mail_2.Text = rdr.ReadLine
                        txt_Künstler_Mail_3.Text = rdr.ReadLine
                        txt_Künstler_Mail_4.Text = rdr.ReadLine
                        txt_Künstler_Mail_5.Text = rdr.ReadLine
                        txt_Frage_01.Text = rdr.ReadLine
                        txt_Frage_02.Text = rdr.ReadLine
                        txt_Frage_03.Text = rdr.ReadLine
                        txt_Frage_04.Text = rdr.ReadLine
                        txt_Frage_05.Text = rdr.ReadLine
                        txt_Frage_06.Text = rdr.ReadLine
                        txt_Frage_07.Text = rdr.ReadLine
                        txt_Frage_08.Text = rdr.ReadLine
                        txt_Frage_09.Text = rdr.ReadLine
                        txt_Frage_10.Text = rdr.ReadLine
                        txt_Frage_11.Text = rdr.ReadLine
                        txt_Frage_12.Text = rdr.ReadLine
                        txt_Frage_13.Text = rdr.ReadLine

                        'Gesundheitsfragen ins Hauptfenster übertragen
                        frm_Main.lbl_Frage_01.Text = txt_Frage_01.Text
                        frm_Main.lbl_Frage_02.Text = txt_Frage_02.Text
                        frm_Main.lbl_Frage_03.Text = txt_Frage_03.Text
                        frm_Main.lbl_Frage_04.Text = txt_Frage_04.Text
                        frm_Main.lbl_Frage_05.Text = txt_Frage_05.Text
                        frm_Main.lbl_Frage_06.Text = txt_Frage_06.Text
                        frm_Main.lbl_Frage_07.Text = txt_Frage_07.Text
                        frm_Main.lbl_Frage_08.Text = txt_Frage_08.Text
                        frm_Main.lbl_Frage_09.Text = txt_Frage_09.Text
                        frm_Main.lbl_Frage_10.Text = txt_Frage_10.Text
                        frm_Main.lbl_Frage_11.Text = txt_Frage_11.Text
                        frm_Main.lbl_Frage_12.Text = txt_Frage_12.Text
                        frm_Main.lbl_Frage_13.Text = txt_Frage_13.Text

                        txt_SMTP.Text = rdr.ReadLine
                        txt_Port.Text = rdr.ReadLine
                        txt_User.Text = rdr.ReadLine
                        txt_Paßwort.Text = rdr.ReadLine

                        'Stream wieder freigeben und dateihandle schließen
                        rdr.Close()
                    End If
                    ' This runs pending window messages, such as the repaint after the file dialog
                    ' closes, before the handler returns.
                    Application.DoEvents()
                End With
            End Using
        End If
    End Sub
#End Region
#Region "Buttons"
    ''' <summary>
    ''' This reads all 35 lines, including the mail-server settings, into the dialog.
    ''' </summary>
    Private Sub cmd_Laden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Laden.Click
        'Datei laden:
        Using ofd As New OpenFileDialog
            ' This handler repeats the read from the Load fallback. A change to the line layout
            ' has to be made the same way in all three readers and in cmd_Speichern_Click, or
            ' fields will shift.
            With ofd
                .Title = "Studio-Einstellungen Laden"
                .Filter = "Studio-Config (*.sdc)|*.sdc;"
                .InitialDirectory = My.Application.Info.DirectoryPath
                ' Cancel leaves every text box and every frm_Main label unchanged.
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'Filedialog-Pfad übergeben
                    Dim rdr As New IO.StreamReader(.FileName, System.Text.Encoding.Default)

                    'Datei auslesen:
                    txt_Studio.Text = rdr.ReadLine
                    txt_Straße.Text = rdr.ReadLine
                    txt_PLZ.Text = rdr.ReadLine
                    txt_Ort.Text = rdr.ReadLine
                    txt_Telefon.Text = rdr.ReadLine
                    txt_Fax.Text = rdr.ReadLine
                    txt_Homepage.Text = rdr.ReadLine
                    txt_Mail.Text = rdr.ReadLine
                    txt_Künstler_1.Text = rdr.ReadLine
                    txt_Künstler_2.Text = rdr.ReadLine
                    txt_Künstler_3.Text = rdr.ReadLine
                    txt_Künstler_4.Text = rdr.ReadLine
                    txt_Künstler_5.Text = rdr.ReadLine
                    txt_Künstler_Mail_1.Text = rdr.ReadLine
                    txt_Künstler_Mail_2.Text = rdr.ReadLine
                    txt_Künstler_Mail_3.Text = rdr.ReadLine
                    txt_Künstler_Mail_4.Text = rdr.ReadLine
                    txt_Künstler_Mail_5.Text = rdr.ReadLine

                    txt_Frage_01.Text = rdr.ReadLine
                    txt_Frage_02.Text = rdr.ReadLine
                    txt_Frage_03.Text = rdr.ReadLine
                    txt_Frage_04.Text = rdr.ReadLine
                    txt_Frage_05.Text = rdr.ReadLine
                    txt_Frage_06.Text = rdr.ReadLine
                    txt_Frage_07.Text = rdr.ReadLine
                    txt_Frage_08.Text = rdr.ReadLine
                    txt_Frage_09.Text = rdr.ReadLine
                    txt_Frage_10.Text = rdr.ReadLine
                    txt_Frage_11.Text = rdr.ReadLine
                    txt_Frage_12.Text = rdr.ReadLine
                    txt_Frage_13.Text = rdr.ReadLine

                    'Gesundheitsfragen ins Hauptfenster übertragen
                    frm_Main.lbl_Frage_01.Text = txt_Frage_01.Text
                    frm_Main.lbl_Frage_02.Text = txt_Frage_02.Text
                    frm_Main.lbl_Frage_03.Text = txt_Frage_03.Text
                    frm_Main.lbl_Frage_04.Text = txt_Frage_04.Text
                    frm_Main.lbl_Frage_05.Text = txt_Frage_05.Text
                    frm_Main.lbl_Frage_06.Text = txt_Frage_06.Text
                    frm_Main.lbl_Frage_07.Text = txt_Frage_07.Text
                    frm_Main.lbl_Frage_08.Text = txt_Frage_08.Text
                    frm_Main.lbl_Frage_09.Text = txt_Frage_09.Text
                    frm_Main.lbl_Frage_10.Text = txt_Frage_10.Text
                    frm_Main.lbl_Frage_11.Text = txt_Frage_11.Text
                    frm_Main.lbl_Frage_12.Text = txt_Frage_12.Text
                    frm_Main.lbl_Frage_13.Text = txt_Frage_13.Text

                    ' These four reads come after the label copy, matching the order in which the
                    ' writer puts them at the end of the file.
                    txt_SMTP.Text = rdr.ReadLine
                    txt_Port.Text = rdr.ReadLine
                    txt_User.Text = rdr.ReadLine
                    txt_Paßwort.Text = rdr.ReadLine

                    'Stream wieder freigeben und dateihandle schließen
                    rdr.Close()
                End If
                ' This runs whether or not a file was chosen.
                Application.DoEvents()
            End With
        End Using
    End Sub
    ''' <summary>
    ''' This writes all 35 settings to a file chosen by the user and copies the questions to the
    ''' main window.
    ''' </summary>
    Private Sub cmd_Speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Speichern.Click
        'Studio-Einstellungen speichern
        Using sfd As New SaveFileDialog
            ' A SaveFileDialog asks before overwriting an existing file unless OverwritePrompt is
            ' turned off, and it is not turned off here.
            With sfd
                .Title = "Studio-Einstellungen Speichern"
                .Filter = "Studio-Config (*.sdc)|*.sdc;"
                ' Saving as Main.sdc in this default folder makes the next start of the dialog
                ' load the settings without asking for a file.
                .InitialDirectory = My.Application.Info.DirectoryPath
                ' On Cancel nothing is written and the frm_Main labels are not touched, so the
                ' main window keeps its current questions.
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' SaveFileDialog.OpenFile creates the file or truncates an existing one, so
                    ' the file always holds exactly what is written below.
                    Dim wdr As New IO.StreamWriter(sfd.OpenFile, System.Text.Encoding.Default)

                    ' Each WriteLine writes one value plus a line break. A value that itself
                    ' contains a line break would become two lines and push every later field down
                    ' by one when read back.
                    wdr.WriteLine(txt_Studio.Text)
                    wdr.WriteLine(txt_Straße.Text)
                    wdr.WriteLine(txt_PLZ.Text)
                    wdr.WriteLine(txt_Ort.Text)
                    wdr.WriteLine(txt_Telefon.Text)
                    wdr.WriteLine(txt_Fax.Text)
                    wdr.WriteLine(txt_Homepage.Text)
                    wdr.WriteLine(txt_Mail.Text)
                    ' Names 1 to 5 are written first and mail addresses 1 to 5 after them, the
                    ' grouping all three readers expect.
                    wdr.WriteLine(txt_Künstler_1.Text)
                    wdr.WriteLine(txt_Künstler_2.Text)
                    wdr.WriteLine(txt_Künstler_3.Text)
                    wdr.WriteLine(txt_Künstler_4.Text)
                    wdr.WriteLine(txt_Künstler_5.Text)
                    wdr.WriteLine(txt_Künstler_Mail_1.Text)
                    wdr.WriteLine(txt_Künstler_Mail_2.Text)
                    wdr.WriteLine(txt_Künstler_Mail_3.Text)
                    wdr.WriteLine(txt_Künstler_Mail_4.Text)
                    wdr.WriteLine(txt_Künstler_Mail_5.Text)
                    wdr.WriteLine(txt_Frage_01.Text)
                    wdr.WriteLine(txt_Frage_02.Text)
                    wdr.WriteLine(txt_Frage_03.Text)
                    wdr.WriteLine(txt_Frage_04.Text)
                    wdr.WriteLine(txt_Frage_05.Text)
                    wdr.WriteLine(txt_Frage_06.Text)
                    wdr.WriteLine(txt_Frage_07.Text)
                    wdr.WriteLine(txt_Frage_08.Text)
                    wdr.WriteLine(txt_Frage_09.Text)
                    wdr.WriteLine(txt_Frage_10.Text)
                    wdr.WriteLine(txt_Frage_11.Text)
                    wdr.WriteLine(txt_Frage_12.Text)
                    wdr.WriteLine(txt_Frage_13.Text)

                    'Gesundheitsfragen ins Hauptfenster übertragen
                    frm_Main.lbl_Frage_01.Text = txt_Frage_01.Text
                    ' The label copy sits between the question lines and the mail-server lines but
                    ' writes nothing, so the file order is unaffected. The main window only
                    ' changes after the user has confirmed the save dialog.
                    frm_Main.lbl_Frage_02.Text = txt_Frage_02.Text
                    frm_Main.lbl_Frage_03.Text = txt_Frage_03.Text
                    frm_Main.lbl_Frage_04.Text = txt_Frage_04.Text
                    frm_Main.lbl_Frage_05.Text = txt_Frage_05.Text
                    frm_Main.lbl_Frage_06.Text = txt_Frage_06.Text
                    frm_Main.lbl_Frage_07.Text = txt_Frage_07.Text
                    frm_Main.lbl_Frage_08.Text = txt_Frage_08.Text
                    frm_Main.lbl_Frage_09.Text = txt_Frage_09.Text
                    frm_Main.lbl_Frage_10.Text = txt_Frage_10.Text
                    frm_Main.lbl_Frage_11.Text = txt_Frage_11.Text
                    frm_Main.lbl_Frage_12.Text = txt_Frage_12.Text
                    frm_Main.lbl_Frage_13.Text = txt_Frage_13.Text


                    wdr.WriteLine(txt_SMTP.Text)
                    wdr.WriteLine(txt_Port.Text)
                    wdr.WriteLine(txt_User.Text)
                    wdr.WriteLine(txt_Paßwort.Text)

                    'Stream wieder freigeben und dateihandle schließen
                    wdr.Close()
                End If
                ' This runs whether or not the user saved.
                Application.DoEvents()
            End With
        End Using
    End Sub
    ''' <summary>
    ''' This resets only the thirteen question boxes. Studio, artist and mail fields keep their
    ''' values, and neither frm_Main nor any file changes until Speichern is used.
    ''' </summary>
    Private Sub cmd_Werkseinstellung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Werkseinstellung.Click
        'Werkseinstellung laden
        txt_Frage_01.Text = "Haben Sie in den vergangen 2 Tagen Antibiotika genommen?"
        ' Each of these texts becomes one line of the file on the next save, so none of them may
        ' contain a line break.
        txt_Frage_02.Text = "Haben Sie in den vergangen 2 Tagen  Alkohol zu sich genommen?"
        txt_Frage_03.Text = "Haben Sie in den vergangen 2 Tagen Drogen zu sich genommen?"
        txt_Frage_04.Text = "Haben Sie in den vergangen 2 Tagen Medikamente genommen?"
        txt_Frage_05.Text = "Leiden Sie unter Diabetes?"
        txt_Frage_06.Text = "Leiden Sie unter Epilepsie?"
        txt_Frage_07.Text = "Leiden Sie unter HIV?"
        txt_Frage_08.Text = "Leiden Sie unter Hepatitis?"
        txt_Frage_09.Text = "Leiden Sie unter akuten Krankheiten?"
        txt_Frage_10.Text = "Leiden Sie unter Wundheilungsstörungen?"
        txt_Frage_11.Text = "Leiden Sie unter Blutgerinnungsstörungen?"
        txt_Frage_12.Text = "Leiden Sie unter Asthma?"
        txt_Frage_13.Text = "Sind Sie schwanger?"

    End Sub
#End Region

End Class
