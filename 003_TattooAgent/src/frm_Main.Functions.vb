' Helper routines of the main form. fn_Word fills a Word template through its bookmarks, using the
' studio data on frm_Config and the customer and tattoo fields on this form, and then shows or
' prints it. fn_SetSyntax spells out umlauts and ß and writes the result into txt_Mail.
' fn_Check_Mail_1 and fn_Check_Mail_2 check an e-mail address in two regex stages and report the
' outcome only by message box, sharing the form's Msg field. fn_ExactAge computes age in whole
' years, and ShowRegStatus opens the registration dialog when the registration check returns zero.
#Region "Imports"

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.PowerPacks

#End Region


Partial Public Class frm_Main
    Inherits Form

    ''' <summary>
    ''' bl_Word shows Word and leaves the filled document open in it. bl_Print prints it, and if
    ''' bl_Word is not also set, closes it without saving. Word is quit afterwards only if this call
    ''' started it and bl_Word ends up False.
    ''' </summary>
    Private Sub fn_Word(ByVal bl_Word As Boolean, ByVal bl_Print As Boolean)

        ' GetObject without a path attaches to a running Word. If none is running, the error is
        ' swallowed and objWord stays Nothing, which is the test below.
        On Error Resume Next
        Dim objDoc As Word.Document
        Dim objWord As Word.Application = GetObject(, "Word.Application")
        Dim bl_new As Boolean

        ' A failure to start Word jumps to ErrorHandler, which only reports it, because no instance
        ' exists to clean up.
        On Error GoTo ErrorHandler
        If objWord Is Nothing Then
            ' Marks that this call started Word, so WordBeenden may quit it later; a Word the user
            ' already had open is never quit here.
            bl_new = True
            objWord = CreateObject("Word.Application")
        End If

        ' From here a failure to open the template jumps to ErrorHandlerDocVorl, which reports it and
        ' then goes to WordBeenden so a Word started here does not stay behind hidden.
        On Error GoTo ErrorHandlerDocVorl

        'Einwilligung
        objDoc = objWord.Documents.Add(My.Application.Info.DirectoryPath & "\" & WordDocVorlage, False)

        ' From here, errors while filling bookmarks or printing no longer go to the labels below;
        ' they reach the caller.
        On Error GoTo 0

        ' Only a Word made visible here is shown; otherwise Word keeps the visibility it already
        ' had, and a newly created instance stays hidden.
        If bl_Word = True Then objWord.Application.Visible = True

        ' Each bookmark is written only if the template has it, so a template may leave out any of
        ' them. The writes go to ActiveDocument, which here is the document just added from the
        ' template. The header bookmarks and the body bookmarks get the same frm_Config values.
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio_Kopf") Then objWord.ActiveDocument.Bookmarks("tm_Studio_Kopf").Range.text = frm_Config.txt_Studio.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio_Strasse_Kopf") Then objWord.ActiveDocument.Bookmarks("tm_Studio_Strasse_Kopf").Range.text = frm_Config.txt_Straße.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio_PLZ_Kopf") Then objWord.ActiveDocument.Bookmarks("tm_Studio_PLZ_Kopf").Range.text = frm_Config.txt_PLZ.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio_Ort_Kopf") Then objWord.ActiveDocument.Bookmarks("tm_Studio_Ort_Kopf").Range.text = frm_Config.txt_Ort.Text

        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio") Then objWord.ActiveDocument.Bookmarks("tm_Studio").Range.text = frm_Config.txt_Studio.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio_Strasse") Then objWord.ActiveDocument.Bookmarks("tm_Studio_Strasse").Range.text = frm_Config.txt_Straße.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio_PLZ") Then objWord.ActiveDocument.Bookmarks("tm_Studio_PLZ").Range.text = frm_Config.txt_PLZ.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio_Ort") Then objWord.ActiveDocument.Bookmarks("tm_Studio_Ort").Range.text = frm_Config.txt_Ort.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio_Telefon") Then objWord.ActiveDocument.Bookmarks("tm_Studio_Telefon").Range.text = frm_Config.txt_Telefon.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio_Fax") Then objWord.ActiveDocument.Bookmarks("tm_Studio_Fax").Range.text = frm_Config.txt_Fax.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio_Homepage") Then objWord.ActiveDocument.Bookmarks("tm_Studio_Homepage").Range.text = frm_Config.txt_Homepage.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio_Mail") Then objWord.ActiveDocument.Bookmarks("tm_Studio_Mail").Range.text = frm_Config.txt_Mail.Text
        ' tm_Studio_AGB receives the studio name, the same text as tm_Studio.
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Studio_AGB") Then objWord.ActiveDocument.Bookmarks("tm_Studio_AGB").Range.text = frm_Config.txt_Studio.Text

        ' tm_Besprechung and tm_Mitarbeiter (further down) both take the text of cbo_Künstler.
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Besprechung") Then objWord.ActiveDocument.Bookmarks("tm_Besprechung").Range.text = cbo_Künstler.Text
        ' The date pickers supply their displayed Text, so the format in the document follows each
        ' picker's format setting.
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Datum") Then objWord.ActiveDocument.Bookmarks("tm_Datum").Range.text = dtp_Datum.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Anrede") Then objWord.ActiveDocument.Bookmarks("tm_Anrede").Range.text = cbo_Anrede.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Vorname") Then objWord.ActiveDocument.Bookmarks("tm_Vorname").Range.text = txt_Vorname.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Nachname") Then objWord.ActiveDocument.Bookmarks("tm_Nachname").Range.text = txt_Nachname.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Straße") Then objWord.ActiveDocument.Bookmarks("tm_Straße").Range.text = txt_Straße.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_PLZ") Then objWord.ActiveDocument.Bookmarks("tm_PLZ").Range.text = txt_PLZ.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Ort") Then objWord.ActiveDocument.Bookmarks("tm_Ort").Range.text = txt_Ort.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Geburtstag") Then objWord.ActiveDocument.Bookmarks("tm_Geburtstag").Range.text = dtp_Geburtstag.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Perso") Then objWord.ActiveDocument.Bookmarks("tm_Perso").Range.text = txt_Perso.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Telefon") Then objWord.ActiveDocument.Bookmarks("tm_Telefon").Range.text = txt_Telefon.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Mail") Then objWord.ActiveDocument.Bookmarks("tm_Mail").Range.text = txt_Mail.Text

        ' The question bookmarks take the label captions, so the document repeats the question
        ' wording as shown on the form.
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage01") Then objWord.ActiveDocument.Bookmarks("tm_Frage01").Range.text = lbl_Frage_01.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage02") Then objWord.ActiveDocument.Bookmarks("tm_Frage02").Range.text = lbl_Frage_02.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage03") Then objWord.ActiveDocument.Bookmarks("tm_Frage03").Range.text = lbl_Frage_03.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage04") Then objWord.ActiveDocument.Bookmarks("tm_Frage04").Range.text = lbl_Frage_04.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage05") Then objWord.ActiveDocument.Bookmarks("tm_Frage05").Range.text = lbl_Frage_05.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage06") Then objWord.ActiveDocument.Bookmarks("tm_Frage06").Range.text = lbl_Frage_06.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage07") Then objWord.ActiveDocument.Bookmarks("tm_Frage07").Range.text = lbl_Frage_07.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage08") Then objWord.ActiveDocument.Bookmarks("tm_Frage08").Range.text = lbl_Frage_08.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage09") Then objWord.ActiveDocument.Bookmarks("tm_Frage09").Range.text = lbl_Frage_09.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage10") Then objWord.ActiveDocument.Bookmarks("tm_Frage10").Range.text = lbl_Frage_10.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage11") Then objWord.ActiveDocument.Bookmarks("tm_Frage11").Range.text = lbl_Frage_11.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage12") Then objWord.ActiveDocument.Bookmarks("tm_Frage12").Range.text = lbl_Frage_12.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Frage13") Then objWord.ActiveDocument.Bookmarks("tm_Frage13").Range.text = lbl_Frage_13.Text

        ' Only each CheckBox's Text caption is written; its checked state is not read here.
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox01") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox01").Range.text = CheckBox01.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox02") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox02").Range.text = CheckBox02.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox03") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox03").Range.text = CheckBox03.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox04") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox04").Range.text = CheckBox04.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox05") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox05").Range.text = CheckBox05.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox06") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox06").Range.text = CheckBox06.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox07") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox07").Range.text = CheckBox07.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox08") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox08").Range.text = CheckBox08.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox09") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox09").Range.text = CheckBox09.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox10") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox10").Range.text = CheckBox10.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox11") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox11").Range.text = CheckBox11.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox12") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox12").Range.text = CheckBox12.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_CheckBox13") Then objWord.ActiveDocument.Bookmarks("tm_CheckBox13").Range.text = CheckBox13.Text

        If objWord.ActiveDocument.Bookmarks.Exists("tm_Art") Then objWord.ActiveDocument.Bookmarks("tm_Art").Range.text = cbo_Art.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Ausfuehrung") Then objWord.ActiveDocument.Bookmarks("tm_Ausfuehrung").Range.text = cbo_Ausfuehrung.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Platz") Then objWord.ActiveDocument.Bookmarks("tm_Platz").Range.text = cbo_Platz.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Seite") Then objWord.ActiveDocument.Bookmarks("tm_Seite").Range.text = cbo_Seite.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Position") Then objWord.ActiveDocument.Bookmarks("tm_Position").Range.text = cbo_Position.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Vorlage") Then objWord.ActiveDocument.Bookmarks("tm_Vorlage").Range.text = cbo_Vorlage.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Pfad") Then objWord.ActiveDocument.Bookmarks("tm_Pfad").Range.text = txt_Pfad.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Aenderungen") Then objWord.ActiveDocument.Bookmarks("tm_Aenderungen").Range.text = cbo_Aenderungen.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Wuensche") Then objWord.ActiveDocument.Bookmarks("tm_Wuensche").Range.text = txt_Wuensche.Text

        If objWord.ActiveDocument.Bookmarks.Exists("tm_Mitarbeiter") Then objWord.ActiveDocument.Bookmarks("tm_Mitarbeiter").Range.text = cbo_Künstler.Text
        ' The voucher takes two bookmarks: the combo selection and the free text field.
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Gutschein_1") Then objWord.ActiveDocument.Bookmarks("tm_Gutschein_1").Range.text = cbo_Gutschein.Text
        If objWord.ActiveDocument.Bookmarks.Exists("tm_Gutschein_2") Then objWord.ActiveDocument.Bookmarks("tm_Gutschein_2").Range.text = txt_Gutschein.Text

        If bl_Print Then
            ' The False argument turns off background printing, so the call returns only after the
            ' job is handed over, before the document is closed below.
            objDoc.PrintOut(False)
            ' If Word is to stay open for the user, the printed document stays open there too.
            If Not bl_Word Then
                objDoc.Close(Word.WdSaveOptions.wdDoNotSaveChanges) ' Dokument ohne Speicherung schließen
                objDoc = Nothing
            End If
        End If

' Reached both after a normal run and from ErrorHandlerDocVorl. objWord is released in both cases.
WordBeenden:
        If Not bl_Word Then
            ' A Word the user already had running is never quit, even when it was used invisibly.
            If bl_new Then objWord.Application.Quit()
        End If
        objWord = Nothing

        Exit Sub

' Reached only if CreateObject fails, since GetObject's failure is swallowed above.
ErrorHandler:
        MsgBox("Es konnte keine Verbindung zu Word hergestellt werden!", MsgBoxStyle.Critical, "Fehler")
        Exit Sub

ErrorHandlerDocVorl:
        MsgBox("Die Dokumentvorlage '" & WordDocVorlage & "' konnte nicht geöffnet werden !", MsgBoxStyle.Critical, "Fehler")
        ' Word was never made visible, so a Word started here is quit at WordBeenden even with
        ' bl_Word set.
        bl_Word = False

        GoTo WordBeenden

    End Sub

    ''' <summary>
    ''' Replace compares case-sensitively by default, so upper and lower umlauts need separate
    ''' calls. Example: "Müller.Straße" becomes "Mueller.Strasse". Besides returning the result, the
    ''' function overwrites txt_Mail.Text with it.
    ''' </summary>
    Function fn_SetSyntax(ByVal str1 As String) As String

        str1 = Replace(str1, "Ä", "Ae")
        str1 = Replace(str1, "Ö", "Oe")
        str1 = Replace(str1, "Ü", "Ue")
        str1 = Replace(str1, "ß", "ss")
        str1 = Replace(str1, "ä", "ae")
        str1 = Replace(str1, "ö", "oe")
        str1 = Replace(str1, "ü", "ue")

        fn_SetSyntax = str1
        ' Side effect: whatever string is passed in ends up in the mail field.
        txt_Mail.Text = str1

    End Function

    Private Function fn_Check_Mail_1(ByVal str_Email As String) As Boolean

        ' In .NET, \w also matches non-ASCII letters such as ü, so addresses with umlauts pass
        ' this pattern.
        Dim exp_Email As New System.Text.RegularExpressions.Regex("^[\w\.\-]+@([\w\-]+\.)*[\w\-]{2,63}\.[a-zA-Z]{2,}$")

        ' Reguläre Ausdruck überprüfen.
        If Not exp_Email.IsMatch(str_Email) Then
            Msg = "Die angegebene E-Mail Adresse ist nicht korrekt!" & Chr(13) & "Bitte überprüfen Sie diese E-Mail Adresse."
            MsgBox(Msg, MsgBoxStyle.Exclamation, "Fehlermeldung")
        Else
            ' The success message comes only from the second stage, so a correct address needs
            ' both patterns to match.
            fn_Check_Mail_2(str_Email)
        End If

    End Function
    Private Function fn_Check_Mail_2(ByVal str_Email As String) As Boolean

        ' REGEX um E-Mail Adresse zu prüfen
        Dim patEMAIL As String = "^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$"

        ' REGEX anwenden und auf E-Mail Adresse überprüfen
        If Not System.Text.RegularExpressions.Regex.IsMatch(str_Email, patEMAIL) Then
            Msg = "Die angegebene E-Mail Adresse ist nicht korrekt!" & Chr(13) & "Bitte überprüfen Sie diese E-Mail Adresse."
            MsgBox(Msg, MsgBoxStyle.Exclamation, "Fehlermeldung")
        Else
            ' Reached only after both patterns have matched.
            MsgBox("Die angegebene E-Mail Adresse ist korrekt!", MsgBoxStyle.Information, "Meldung")
        End If
    End Function

    ''' <summary>
    ''' DateDiff by month counts calendar-month boundaries and ignores the day. The result is
    ''' floored to years, then reduced by one if the birthday month is the current month and its day
    ''' has not come yet. Example: birth on the 20th, today the 10th of the same month 34 years
    ''' later gives 408 months, 408 / 12 = 34, and since 20 &gt; 10 the result is 33.
    ''' </summary>
    Function fn_ExactAge(Birthday As Date) As Integer

        ' One month before the birthday month, the month count is 407, and flooring 407 / 12
        ' already gives 33 with no further correction.
        Dim year As Integer = CInt(Math.Floor(DateDiff(DateInterval.Month, Birthday, Date.Now) / 12))
        Dim M = DatePart(DateInterval.Month, Birthday)
        If M = DatePart(DateInterval.Month, Date.Now) Then
            If DatePart(DateInterval.Day, Birthday) > DatePart(DateInterval.Day, Date.Now) Then year -= 1
        End If

        Return year

    End Function

    ''' <summary>
    ''' The title is set to the application title either way. Only a zero result from
    ''' sevLock_IsRegistered opens frm_Check_Register, modally, so this call blocks until that
    ''' dialog closes.
    ''' </summary>
    Private Sub ShowRegStatus()

        If sevLock_IsRegistered() <> 0 Then
            Text = My.Application.Info.Title
        Else
            Text = My.Application.Info.Title
            frm_Check_Register.ShowDialog()
        End If

    End Sub

End Class
