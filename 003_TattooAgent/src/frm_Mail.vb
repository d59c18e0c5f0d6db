' Composes a reply to a customer enquiry and sends it by SMTP, through the system's mailto
' handler, or as a Word document built from a template. On load the form fills the default
' instance of frm_Config from Main.sdc, or from a file the user picks, reading one line per field.
' It then builds the recipients from the artist chosen on frm_Main plus the customer address. The
' text boxes on frm_Config serve as the shared settings store, and the SMTP handler reads host,
' port and credentials from them when the button is clicked. The recipient box is checked by a
' regex before the mailto path, and SetSyntax percent-encodes the body for the mailto URL.
Option Explicit On

Imports System.Net.Mail
Imports System.IO
Imports System.Security.Permissions
Imports System.Text
Imports System.Text.RegularExpressions
Imports msword = Word

Public Class frm_Mail

  ''' <summary>
  ''' Template file name, looked up in the application directory by both Word handlers.
  ''' </summary>
  Const WordDocVorlage As String = "Mail.dot"

#Region "Deklarationen..."

  ''' <summary>
  ''' Message buffer used only by the load handler's missing-file warning.
  ''' </summary>
  Dim Msg As String
#End Region

  Private Sub frm_Mail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'Einlesen der Studio-Daten
    If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\Main.sdc") = True Then
      'Konfigurations-Datei einlesen
      Dim objReader As New StreamReader(My.Application.Info.DirectoryPath & "\Main.sdc", System.Text.Encoding.Default)
      ' The field order is fixed at 35 lines: studio, street, postal code, city, phone, fax,
      ' homepage, mail, five artist names, five artist addresses, thirteen questions, SMTP host,
      ' port, user and password. Inserting or dropping a line shifts every later field.
      frm_Config.txt_Studio.Text = objReader.ReadLine
      frm_Config.txt_Straße.Text = objReader.ReadLine
      frm_Config.txt_PLZ.Text = objReader.ReadLine
      frm_Config.txt_Ort.Text = objReader.ReadLine
      frm_Config.txt_Telefon.Text = objReader.ReadLine
      frm_Config.txt_Fax.Text = objReader.ReadLine
      frm_Config.txt_Homepage.Text = objReader.ReadLine
      frm_Config.txt_Mail.Text = objReader.ReadLine
      frm_Config.txt_Künstler_1.Text = objReader.ReadLine
      frm_Config.txt_Künstler_2.Text = objReader.ReadLine
      frm_Config.txt_Künstler_3.Text = objReader.ReadLine
      frm_Config.txt_Künstler_4.Text = objReader.ReadLine
      frm_Config.txt_Künstler_5.Text = objReader.ReadLine
      frm_Config.txt_Künstler_Mail_1.Text = objReader.ReadLine
      frm_Config.txt_Künstler_Mail_2.Text = objReader.ReadLine
      frm_Config.txt_Künstler_Mail_3.Text = objReader.ReadLine
      frm_Config.txt_Künstler_Mail_4.Text = objReader.ReadLine
      frm_Config.txt_Künstler_Mail_5.Text = objReader.ReadLine
      frm_Config.txt_Frage_01.Text = objReader.ReadLine
      frm_Config.txt_Frage_02.Text = objReader.ReadLine
      frm_Config.txt_Frage_03.Text = objReader.ReadLine
      frm_Config.txt_Frage_04.Text = objReader.ReadLine
      frm_Config.txt_Frage_05.Text = objReader.ReadLine
      frm_Config.txt_Frage_06.Text = objReader.ReadLine
      frm_Config.txt_Frage_07.Text = objReader.ReadLine
      frm_Config.txt_Frage_08.Text = objReader.ReadLine
      frm_Config.txt_Frage_09.Text = objReader.ReadLine
      frm_Config.txt_Frage_10.Text = objReader.ReadLine
      frm_Config.txt_Frage_11.Text = objReader.ReadLine
      frm_Config.txt_Frage_12.Text = objReader.ReadLine
      frm_Config.txt_Frage_13.Text = objReader.ReadLine
      frm_Config.txt_SMTP.Text = objReader.ReadLine
      frm_Config.txt_Port.Text = objReader.ReadLine
      frm_Config.txt_User.Text = objReader.ReadLine
      frm_Config.txt_Paßwort.Text = objReader.ReadLine
      objReader.Close()
    Else
      Msg = "Die Konfigurations-Datei Main.sdc konnte nicht gefunden werden!"
      MsgBox(Msg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler")
      'Auswählen und laden, falls vohanden
      Using openFileDlgStudio As New OpenFileDialog
        With openFileDlgStudio
          .Title = "Studio-Einstellungen Laden"
          .Filter = "Studio-Config (*.sdc)|*.sdc;"
          .InitialDirectory = My.Application.Info.DirectoryPath
          If (.ShowDialog() = DialogResult.OK) Then
            ' This reads the same 35-line layout as the branch above, so a change to the file
            ' format must be made in both places.
            Dim StudioFile As New StreamReader(.OpenFile, System.Text.Encoding.Default)
            frm_Config.txt_Studio.Text = StudioFile.ReadLine
            frm_Config.txt_Straße.Text = StudioFile.ReadLine
            frm_Config.txt_PLZ.Text = StudioFile.ReadLine
            frm_Config.txt_Ort.Text = StudioFile.ReadLine
            frm_Config.txt_Telefon.Text = StudioFile.ReadLine
            frm_Config.txt_Fax.Text = StudioFile.ReadLine
            frm_Config.txt_Homepage.Text = StudioFile.ReadLine
            frm_Config.txt_Mail.Text = StudioFile.ReadLine
            frm_Config.txt_Künstler_1.Text = StudioFile.ReadLine
            frm_Config.txt_Künstler_2.Text = StudioFile.ReadLine
            frm_Config.txt_Künstler_3.Text = StudioFile.ReadLine
            frm_Config.txt_Künstler_4.Text = StudioFile.ReadLine
            frm_Config.txt_Künstler_5.Text = StudioFile.ReadLine
            frm_Config.txt_Künstler_Mail_1.Text = StudioFile.ReadLine
            frm_Config.txt_Künstler_Mail_2.Text = StudioFile.ReadLine
            frm_Config.txt_Künstler_Mail_3.Text = StudioFile.ReadLine
            frm_Config.txt_Künstler_Mail_4.Text = StudioFile.ReadLine
            frm_Config.txt_Künstler_Mail_5.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_01.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_02.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_03.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_04.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_05.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_06.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_07.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_08.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_09.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_10.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_11.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_12.Text = StudioFile.ReadLine
            frm_Config.txt_Frage_13.Text = StudioFile.ReadLine
            frm_Config.txt_SMTP.Text = StudioFile.ReadLine
            frm_Config.txt_Port.Text = StudioFile.ReadLine
            frm_Config.txt_User.Text = StudioFile.ReadLine
            frm_Config.txt_Paßwort.Text = StudioFile.ReadLine
            StudioFile.Close()
          End If
          ' Handles pending window messages after the dialog closes, before the recipient lookup
          ' runs.
          Application.DoEvents()
        End With
      End Using
    End If
    ' The first artist whose configured name equals the combo text wins. If artist 2 is chosen,
    ' the box becomes that artist's address, then ", ", then the customer's. If no name matches,
    ' the recipient box keeps its designer value.
    Select Case frm_Main.cbo_Künstler.Text
      Case frm_Config.txt_Künstler_1.Text
        txt_Empfänger.Text = frm_Config.txt_Künstler_Mail_1.Text & ", " & frm_Main.txt_Mail.Text
      Case frm_Config.txt_Künstler_2.Text
        txt_Empfänger.Text = frm_Config.txt_Künstler_Mail_2.Text & ", " & frm_Main.txt_Mail.Text
      Case frm_Config.txt_Künstler_3.Text
        txt_Empfänger.Text = frm_Config.txt_Künstler_Mail_3.Text & ", " & frm_Main.txt_Mail.Text
      Case frm_Config.txt_Künstler_4.Text
        txt_Empfänger.Text = frm_Config.txt_Künstler_Mail_4.Text & ", " & frm_Main.txt_Mail.Text
      Case frm_Config.txt_Künstler_5.Text
        txt_Empfänger.Text = frm_Config.txt_Künstler_Mail_5.Text & ", " & frm_Main.txt_Mail.Text
    End Select
    ' The SMTP user name doubles as the sender address, so it must be a valid mail address for the
    ' MailMessage constructor.
    txt_Absender.Text = frm_Config.txt_User.Text
  End Sub

  Private Sub cmd_Laden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Laden.Click
    Using openFileDlgImage As New OpenFileDialog
      With openFileDlgImage
        .Title = "E-Mail Anhang hinzufügen"
        .Filter = "Alle Dateien (*.*)|*.*;"
        .InitialDirectory = My.Application.Info.DirectoryPath
        If (.ShowDialog() = DialogResult.OK) Then
          'Übergabe des Anhangpfades in eine Textbox
          txt_Pfad.Text = openFileDlgImage.FileName
        End If
        Application.DoEvents()
      End With
    End Using
  End Sub

  Private Sub cmd_Einstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Einstellungen.Click
    ' This is modal; because the send handler reads SMTP settings from frm_Config at click time,
    ' edits made here apply to the next send without reloading.
    frm_Config.ShowDialog()
  End Sub

  Private Sub cmd_Oeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Oeffnen.Click
    If fn_Check_Mail(txt_Empfänger.Text) = False Then
      Dim str_Msg As String = "Bitte überprüfen Sie Ihre E-Mail Adresse." _
      & vbCr & "Die eingegebene E-Mail Adresse ist noicht korrekt"
      MsgBox(str_Msg, MsgBoxStyle.Critical, "Fehler")
    Else
      ' The body is percent-encoded, so line breaks become %0A and &, # or ? stay text.
      Dim str_Mail As String = SetSyntax(txt_Schreiben.Text)
      ' The date text and the raw recipient list go into the URL as they are; only the body passes
      ' through SetSyntax.
      Process.Start("mailto:" & txt_Empfänger.Text & "?subject=" & "Ihre Anfrage vom " & dtp_Mail.Text & "&body=" & str_Mail)
    End If
  End Sub

  Private Sub cmd_Mail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Mail.Click
    fn_Check_Mail()
    ' Sending requires an attachment path; with an empty path, control goes to the Else branch,
    ' which only opens the attachment picker.
    If txt_Pfad.Text <> "" Then
      ' The recipient string may hold several comma-separated addresses, which MailMessage splits
      ' into separate To entries.
      Dim mail As New MailMessage(txt_Absender.Text, txt_Empfänger.Text)

      'Verbindungsdaten eintragen
      Dim smtp As New SmtpClient
      With smtp
        .Host = frm_Config.txt_SMTP.Text
        ' CInt turns "587" into 587; a non-numeric port text raises an InvalidCastException here,
        ' before the Try block.
        .Port = CInt(frm_Config.txt_Port.Text)
        ' The configured user and password are used, not the Windows login (which Mono cannot
        ' give: setting UseDefaultCredentials to True throws there).
        .UseDefaultCredentials = False
        .DeliveryMethod = SmtpDeliveryMethod.Network
        .Credentials = New System.Net.NetworkCredential(frm_Config.txt_User.Text, frm_Config.txt_Paßwort.Text)
      End With
      With mail
        .Subject = "Anfrage vom " & dtp_Mail.Text
        .IsBodyHtml = False
        .Body = txt_Schreiben.Text
        SetSyntax(txt_Schreiben.Text)
        ' The file is checked again at send time because the path box can be edited by hand after
        ' picking.
        If File.Exists(txt_Pfad.Text) = True Then
          .Attachments.Add(New Attachment(txt_Pfad.Text))
          ' High priority is set only together with an attachment, and every message sent here has
          ' one.
          .Priority = MailPriority.High
        Else
          txt_Pfad.Text = ""
          MsgBox("Der ausgewählte Anhang ist leider nicht vorhanden!", MsgBoxStyle.Exclamation, "Prüfung des Anhangs für die Mail")
          Exit Sub
        End If
      End With
      ' Only the network send is guarded, so an unreachable or rejecting server shows its message
      ' text instead of ending the program.
      Try
        smtp.Send(mail)
        MsgBox("Ihre E-Mail wurde erfolgreich versendet.", MsgBoxStyle.Information, "E-Mail Versand")
      Catch ex As Exception 'smtpserver existiert nicht 
        MsgBox("Fehler: " & ex.Message)
      End Try
      ' Releases the attached file and the connection.
      mail.Dispose()
      smtp.Dispose()
    Else
    ' Opens the attachment picker; the user must click the send button again once a path is set.
    cmd_Laden.PerformClick()
    End If
  End Sub

  Private Function fn_Check_Mail(ByVal mail As String) As Boolean
    ' One address, or several separated by commas as frm_Main_Load fills the box.
    Dim adr As String = "[\w\.\-]+@([\w\-]+\.)*[\w\-]{2,63}\.[a-zA-Z]{2,}"
    ' The anchors force the whole text to match: one address, then any number of ", address"
    ' groups with optional spaces around each comma.
    Dim rx As Regex = New _
          Regex("^" & adr & "(\s*,\s*" & adr & ")*$")
    ' Prüfung auf das was von Außen eingegeben wird 
    If Not rx.IsMatch(txt_Empfänger.Text) Then
      Return False
    Else
      Return True
    End If
  End Function

  Private Sub fn_Check_Mail()
    ' Strips the ", " pattern's leftover comma so that MailMessage does not see an empty address
    ' after it.
    If txt_Empfänger.Text.EndsWith(",") Then
      txt_Empfänger.Text = txt_Empfänger.Text.Remove(txt_Empfänger.Text.Length - 1, 1)
    End If
  End Sub

  Function SetSyntax(ByVal str1 As String) As String
    ' "%" is encoded first so that the escapes added below are not encoded again; done later,
    ' "%20" would become "%2520". For example, "50%" becomes "50%25".
    str1 = Replace(str1, "%", "%25")
    str1 = Replace(str1, vbCrLf, "%0A")
    ' A lone carriage return left after the CR-LF pairs are replaced also becomes a line break.
    str1 = Replace(str1, Chr(13), "%0A")
    str1 = Replace(str1, " ", "%20")
    str1 = Replace(str1, "!", "%21")
    str1 = Replace(str1, "#", "%23")
    str1 = Replace(str1, "&", "%26")
    str1 = Replace(str1, "*", "%2A")
    str1 = Replace(str1, "/", "%2F")
    str1 = Replace(str1, "?", "%3F")
    ' Umlauts and ß become single-byte Latin-1 codes, so "Grüße" becomes "Gr%FC%DFe"; the mail
    ' program must read the URL as Latin-1 for these to show correctly.
    str1 = Replace(str1, "Ä", "%C4")
    str1 = Replace(str1, "Ö", "%D6")
    str1 = Replace(str1, "Ü", "%DC")
    str1 = Replace(str1, "ß", "%DF")
    str1 = Replace(str1, "ä", "%E4")
    str1 = Replace(str1, "ö", "%F6")
    str1 = Replace(str1, "ü", "%FC")
    Return str1
  End Function

  Private Sub cmd_Word_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim objWordApp As msword.Application
    Dim objWordDoc As msword.Document
    ' GetObject raises an error when no Word instance is running; ignoring it leaves objWordApp as
    ' Nothing, which the next check uses to start a new instance.
    On Error Resume Next
    objWordApp = GetObject(, "Word.Application")
    On Error GoTo ErrorHandler
    Dim blnWordGestartet As Boolean
    If objWordApp Is Nothing Then
      blnWordGestartet = True
      objWordApp = CreateObject("Word.Application")
    End If
    On Error GoTo ErrorHandlerDocVorl
    ' Documents.Add with False creates a new document from Mail.dot rather than opening the
    ' template itself; a missing template goes to ErrorHandlerDocVorl.
    objWordDoc = objWordApp.Documents.Add(My.Application.Info.DirectoryPath & "\" & WordDocVorlage, False)
    ' From here on, errors are no longer caught by either handler label and surface as ordinary
    ' exceptions.
    On Error GoTo 0
    objWordApp.Application.Visible = True
    ' Each bookmark is filled only if the template defines it, so a template may omit any of the
    ' five.
    If objWordApp.ActiveDocument.Bookmarks.Exists("tm_Datum") Then
      objWordApp.ActiveDocument.Bookmarks.Item("tm_Datum").Range.Text = dtp_Mail.Text
    End If
    If objWordApp.ActiveDocument.Bookmarks.Exists("tm_Absender") Then
      objWordApp.ActiveDocument.Bookmarks.Item("tm_Absender").Range.Text = txt_Absender.Text
    End If
    If objWordApp.ActiveDocument.Bookmarks.Exists("tm_Empfänger") Then
      objWordApp.ActiveDocument.Bookmarks.Item("tm_Empfänger").Range.Text = txt_Empfänger.Text
    End If
    If objWordApp.ActiveDocument.Bookmarks.Exists("tm_Anhang") Then
      objWordApp.ActiveDocument.Bookmarks.Item("tm_Anhang").Range.Text = txt_Pfad.Text
    End If
    If objWordApp.ActiveDocument.Bookmarks.Exists("tm_Mail") Then
      objWordApp.ActiveDocument.Bookmarks.Item("tm_Mail").Range.Text = txt_Schreiben.Text
    End If
' Word is left open and visible with the filled document, for the user to edit or save.
WordEnde:
    objWordApp = Nothing
    Exit Sub
ErrorHandler:
    MsgBox("Es konnte keine Verbindung zu Word hergestellt werden!", MsgBoxStyle.Critical, "Fehler")
    Exit Sub
ErrorHandlerDocVorl:
    MsgBox("Die Dokumentvorlage '" & WordDocVorlage & "' konnte nicht geöffnet werden !", MsgBoxStyle.Critical, "Fehler")
    GoTo WordEnde

  End Sub

  Private Sub cmd_Drucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim objWordApp As msword.Application
    Dim objWordDoc As msword.Document
    On Error Resume Next
    objWordApp = GetObject(, "Word.Application")
    On Error GoTo ErrorHandler
    Dim blnWordGestartet As Boolean
    If objWordApp Is Nothing Then
      blnWordGestartet = True
      objWordApp = CreateObject("Word.Application")
    End If
    On Error GoTo ErrorHandlerDocVorl
    objWordDoc = objWordApp.Documents.Add(My.Application.Info.DirectoryPath & "\" & WordDocVorlage, False)
    On Error GoTo 0
    objWordApp.Application.Visible = True
    If objWordApp.ActiveDocument.Bookmarks.Exists("tm_Datum") Then
      objWordApp.ActiveDocument.Bookmarks.Item("tm_Datum").Range.Text = dtp_Mail.Text
    End If
    If objWordApp.ActiveDocument.Bookmarks.Exists("tm_Absender") Then
      objWordApp.ActiveDocument.Bookmarks.Item("tm_Absender").Range.Text = txt_Absender.Text
    End If
    If objWordApp.ActiveDocument.Bookmarks.Exists("tm_Empfänger") Then
      objWordApp.ActiveDocument.Bookmarks.Item("tm_Empfänger").Range.Text = txt_Empfänger.Text
    End If
    If objWordApp.ActiveDocument.Bookmarks.Exists("tm_Anhang") Then
      objWordApp.ActiveDocument.Bookmarks.Item("tm_Anhang").Range.Text = txt_Pfad.Text
    End If
    If objWordApp.ActiveDocument.Bookmarks.Exists("tm_Mail") Then
      objWordApp.ActiveDocument.Bookmarks.Item("tm_Mail").Range.Text = txt_Schreiben.Text
    End If

    ' With Background set to False, the call returns only after the print job is spooled, so
    ' closing the document next does not cut printing short.
    objWordDoc.PrintOut(False)

    ' The filled copy is discarded unsaved; only the printout remains.
    objWordDoc.Close(msword.WdSaveOptions.wdDoNotSaveChanges)
    objWordDoc = Nothing

WordBeenden:
    ' Word is quit only if this handler started it, so an instance the user already had open keeps
    ' running.
    If blnWordGestartet = True Then
      objWordApp.Application.Quit()
    End If
    objWordApp = Nothing
    Exit Sub
ErrorHandler:
    MsgBox("Es konnte keine Verbindung zu Word hergestellt werden!", MsgBoxStyle.Critical, "Fehler")
    Exit Sub
' A missing template still goes through WordBeenden, so a Word instance started above is shut down
' again.
ErrorHandlerDocVorl:
    MsgBox("Die Dokumentvorlage '" & WordDocVorlage & "' konnte nicht geöffnet werden !", MsgBoxStyle.Critical, "Fehler")
    GoTo WordBeenden

  End Sub

End Class
