''' <summary>
''' A search dialog that scans the tab-separated file PLZ.txt in the application folder line by line
''' and lists each line containing the typed text as a six-column row. A search starts from the
''' button or the Enter key, and each match raises a hit counter that sets the result label.
''' Choosing a row with OK or a double-click reads its columns into the form's fields. It then
''' copies the postcode and place into the main form before closing. Loading and closing reset the
''' counter and the label.
''' </summary>
Public Class frm_PLZ

    ' Variablen werden deklariert
    Dim int_Treffer As Integer = 0
    Dim str_Gesamt As String
    Dim str_PLZ As String
    Dim str_Ort As String
    Dim str_Kreisschlüssel As String
    Dim str_Kreis As String
    Dim str_Länderschlüssel As String
    Dim str_Bundesland As String
    Dim o_Item As ListViewItem

    Private Sub frm_PLZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        int_Treffer = 0
        fn_Treffer_Auswerten()

    End Sub

    Private Sub cmd_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Suchen.Click

        cmd_OK.Enabled = False
        lvw_PLZ.Items.Clear()
        int_Treffer = 0

        ' The file is read with the system default encoding. Matching is a case-sensitive
        ' substring test on the whole line, so text in any column counts, and an empty search
        ' field matches every line.
        Dim sr_DSV As New IO.StreamReader(My.Application.Info.DirectoryPath & "\" & "PLZ.txt", System.Text.Encoding.Default)

        Do Until sr_DSV.EndOfStream
            Dim str_Datensatz As String = sr_DSV.ReadLine
            If str_Datensatz.Contains(txt_Suchfeld.Text) Then
                str_Gesamt = str_Datensatz
                fn_Add_Item()
                int_Treffer = int_Treffer + 1
            End If
        Loop
        sr_DSV.Close()

        fn_Treffer_Auswerten()

    End Sub

    Private Sub txt_Suchfeld_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Suchfeld.KeyPress

        If e.KeyChar = Chr(13) Then
            ' Enter (character 13) starts the same search as the button.
            cmd_Suchen.PerformClick()
        End If

    End Sub

    Private Sub lvw_PLZ_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvw_PLZ.DoubleClick

        fn_Datensatz_Auslesen()
        ' PerformClick only acts while OK is enabled, which the selection handler ensures, and OK
        ' then reads the row again before writing it out.
        cmd_OK.PerformClick()

    End Sub

    Private Sub cmd_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Abbrechen.Click

        Me.Close()

    End Sub

    Private Sub cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OK.Click

        fn_Datensatz_Auslesen()
        frm_Main.txt_PLZ.Text = str_PLZ
        frm_Main.txt_Ort.Text = str_Ort

        Me.Close()

    End Sub

    Private Sub fn_Add_Item()

        Dim Trennzeichen() As String = {vbTab}
        ' Empty fields are dropped, so runs of tabs count as one separator. Fields 0 to 5 become
        ' the item text and five subitems, in file order.
        Dim Wurzel() As String = str_Gesamt.Split(Trennzeichen, StringSplitOptions.RemoveEmptyEntries)

        o_Item = lvw_PLZ.Items.Add(Wurzel(0))
        o_Item.SubItems.Add(Wurzel(1))
        o_Item.SubItems.Add(Wurzel(2))
        o_Item.SubItems.Add(Wurzel(3))
        o_Item.SubItems.Add(Wurzel(4))
        o_Item.SubItems.Add(Wurzel(5))

    End Sub

    Private Sub fn_Treffer_Auswerten()

        ' The plural form is used for every count except exactly one, so 0 or 2 hits read
        ' "Übereinstimmungen".
        If int_Treffer <> 1 Then
            lbl_Ergebnisse.Text = CStr(int_Treffer) & " Übereinstimmungen gefunden"
        Else
            lbl_Ergebnisse.Text = CStr(int_Treffer) & " Übereinstimmung gefunden"
        End If

    End Sub

    Private Sub fn_Datensatz_Auslesen()

        ' Takes the first selected row; callers rely on a row being selected.
        o_Item = lvw_PLZ.SelectedItems(0)

        str_PLZ = o_Item.Text
        str_Ort = o_Item.SubItems(1).Text
        str_Kreisschlüssel = o_Item.SubItems(2).Text
        str_Kreis = o_Item.SubItems(3).Text
        str_Länderschlüssel = o_Item.SubItems(4).Text
        str_Bundesland = o_Item.SubItems(5).Text

    End Sub

    Private Sub lvw_PLZ_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvw_PLZ.SelectedIndexChanged

        ' OK is enabled only while a row is selected, so reading the selection from OK always
        ' finds an item.
        cmd_OK.Enabled = lvw_PLZ.SelectedIndices.Count > 0

    End Sub

    Private Sub frm_PLZ_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        int_Treffer = 0
        fn_Treffer_Auswerten()

    End Sub

End Class
