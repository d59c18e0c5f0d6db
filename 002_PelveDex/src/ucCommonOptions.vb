' Lets the user view and change the add-in's general options: interface language, logging,
' quick-info tooltips, the global color palette, the palette of the task panes and the gradient of
' the parent form's main panel. On load, each option is read with GetSetting, falling back to
' defaults when no value is stored, and pushed into its control. Setting those controls fires the
' same change handlers the user triggers later. The Startup flag makes those handlers apply the
' value during load but skip SaveSetting, so only real user changes are written back. Language,
' logging, tooltip and selection-color choices land in shared module variables such as CurrLang,
' DoProto, DoQuickInfos and SelectTextColor, and two events tell the host about tooltip and
' task-pane palette changes.
Imports System.ComponentModel
Imports PelveDex.modXlJahresplan
Imports PelveDex.modKrypton
Imports PelveDex.modZenroRel
Imports System.IO
Imports AddinExpress.MSO
Imports ComponentFactory.Krypton.Toolkit
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Public Class ucCommonOptions
    ''' <summary>
    ''' Raised whenever the quick-info checkbox changes, including during load, so the host can
    ''' switch its own tooltips to match.
    ''' </summary>
    Public Event ucCO_QuickInfoStateChanged(ByVal blnFlag As Boolean)
    ''' <summary>
    ''' Carries the task-pane palette chosen in clTaskPal, where PaletteMode.Global stands for the
    ''' "&lt;Standard&gt;" entry.
    ''' </summary>
    Public Event ucCO_TaskPalChanged(ByVal pm As ComponentFactory.Krypton.Toolkit.PaletteMode)

    ''' <summary>
    ''' Header groups of the task panes that receive the task-pane palette; stays Nothing until the
    ''' host assigns them through theTaskpanes.
    ''' </summary>
    Private m_Taskpanes() As KryptonHeaderGroup = Nothing
    ''' <summary>
    ''' Parent form, used late-bound for its PaletteMode and its "pnlMain" panel, so a missing
    ''' member only fails at run time and is swallowed by On Error Resume Next.
    ''' </summary>
    Private MyForm As Object = Nothing

    ''' <summary>
    ''' True while Load fills the controls; change handlers check it so that loading applies
    ''' settings without saving them again.
    ''' </summary>
    Private Startup As Boolean = True

    ''' <summary>
    ''' Typed as Object but backed by a KryptonHeaderGroup array, so an assigned value must convert
    ''' to that array type.
    ''' </summary>
    Public Property theTaskpanes() As Object
        Get
            theTaskpanes = m_Taskpanes
        End Get
        Set(ByVal Value As Object)
            m_Taskpanes = Value
        End Set
    End Property

    ''' <summary>
    ''' Every error in loading is ignored, so a bad stored value leaves that control at its previous
    ''' state and loading continues.
    ''' </summary>
    Private Sub ucCommonOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next

        ' Sizes the control to end at the right edge of grpProto and the bottom edge of grpOptics.
        Me.Width = grpProto.Left + grpProto.Width
        Me.Height = grpOptics.Top + grpOptics.Height

        MyForm = Me.ParentForm

        Dim strTemp As String
        Dim shtTemp As Integer

        ' "-1" marks a missing setting, in which case the palette is derived from the host version
        ' and, for versions 12 and 14, from its "Theme" registry value.
        strTemp = GetSetting(txtApp, txtSect, "PaletteMode", "-1")
        If strTemp = "-1" Then
            Select Case GetApplicationVersion()
                Case 10
                    strTemp = "0"
                Case 11
                    strTemp = "1"
                Case 12
                    shtTemp = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\12.0\Common", "Theme", "1")
                    ' Choose picks by the 1-based Theme value: on version 12, Theme 2 gives "3",
                    ' which selects Office2007Silver in clPaletteMode_SelectedIndexChanged.
                    strTemp = Choose(shtTemp, "2", "3", "4")
                Case 14
                    shtTemp = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\14.0\Common", "Theme", "1")
                    strTemp = Choose(shtTemp, "5", "6", "7")
                Case Else
                    strTemp = "2"
            End Select
        End If
        ' Setting the index runs clPaletteMode_SelectedIndexChanged at once, which also reapplies
        ' the task-pane palette and the gradient; it must come before the task-pane default below,
        ' which reads this index.
        clPaletteMode.SelectedIndex = Val(strTemp)

        strTemp = GetSetting(txtApp, txtSect, "Gradient", "-1")
        If strTemp = "-1" Then strTemp = "4"
        clGradients.SelectedIndex = Val(strTemp)

        strTemp = GetSetting(txtApp, txtSect, "GradientAngle", "-135")

        ' With no stored value, the default comes from the chosen global palette: the table yields
        ' a base value that is raised by one because clTaskPal holds "<Standard>" at index 0. For
        ' example, palette index 3 gives "2" and clTaskPal index 3.
        strTemp = GetSetting(txtApp, txtSect, "TaskpanesPalette", "-1")
        If strTemp = "-1" Then
            Select Case clPaletteMode.SelectedIndex
                Case 0
                    strTemp = "5"
                Case 1
                    strTemp = "0"
                Case 2
                    strTemp = "5"
                Case 3
                    strTemp = "2"
                Case 4
                    strTemp = "3"
                Case 5
                    strTemp = "5"
                Case 6
                    strTemp = "2"
                Case 7
                    strTemp = "3"
                Case 8
                    strTemp = "0"
                Case 9
                    strTemp = "0"
            End Select
            clTaskPal.SelectedIndex = Val(strTemp) + 1
        ElseIf strTemp = 0 Then
            clTaskPal.SelectedIndex = Val(strTemp)
        Else
            clTaskPal.SelectedIndex = Val(strTemp)
        End If

        ' The color is stored as a signed ARGB integer; the default is Moccasin.
        strTemp = GetSetting(txtApp, txtSect, "SelectTextColor", CStr(System.Drawing.Color.Moccasin.ToArgb))
        clrbtnTextboxes.SelectedColor = Color.FromArgb(Int(Val(strTemp)))
        ' SelectTextColor is assumed to have been set already by
        ' clrbtnTextboxes_SelectedColorChanged, which fires when SelectedColor is assigned above.
        txtTest.StateActive.Back.Color1 = SelectTextColor

        strTemp = GetSetting(txtApp, txtSect, "CurrLang", "0")
        ' 0 selects German; any other stored value selects English.
        CurrLang = Val(strTemp)
        If CurrLang = 0 Then
            rbGerman.Checked = True
        Else
            rbEnglish.Checked = True
        End If

        strTemp = GetSetting(txtApp, txtSect, "DoProto", "0")
        DoProto = (strTemp = "1")
        cbDoProto.Checked = DoProto
        ' The tooltip shows the full log path under AppDataPath while the link text shows only the
        ' file name.
        ttForm.SetToolTip(Me.lblLOGPath, AppDataPath() & LOGFile)
        Me.lblLOGPath.Text = LOGFile

        strTemp = GetSetting(txtApp, txtSect, "ShowQuickInfos", "1")
        DoQuickInfos = (strTemp = "1")
        Me.cbShowQuickInfos.Checked = DoQuickInfos
        ' Tooltips on this form follow the quick-info option as well.
        ttForm.Active = (strTemp = "1")

        ' From here on, the change handlers save what they apply.
        Startup = False
    End Sub

    ''' <summary>
    ''' Derives the language from the radio buttons, and only on a real change saves it, rebuilds
    ''' the title texts through GetTitleText and updates the caption, so clicking the already
    ''' checked button does nothing.
    ''' </summary>
    Private Sub SwitchLanguage()
        Dim newCurrLang As Byte
        If Me.rbGerman.Checked Then
            newCurrLang = 0
        Else
            newCurrLang = 1
        End If
        If newCurrLang <> CurrLang Then ' Sprache hat sich geändert...
            CurrLang = newCurrLang
            SaveSetting(txtApp, txtSect, "CurrLang", CurrLang)
            GetTitleText()
            Me.Text = " " & txtTitel
        End If
    End Sub

    Private Sub rbEnglish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbEnglish.Click
        If Startup Then Exit Sub

        SwitchLanguage()
    End Sub

    Private Sub rbGerman_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbGerman.Click
        If Startup Then Exit Sub

        SwitchLanguage()
    End Sub

    ''' <summary>
    ''' Clicking the log path behaves like the Notepad button.
    ''' </summary>
    Private Sub lblLOGPath_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLOGPath.LinkClicked
        btnLOGNotepad_Click(btnLOGNotepad, Nothing)
    End Sub

    ''' <summary>
    ''' Lists every COM add-in of the host application with its Connect state as On or Off, copies
    ''' the list to the clipboard and shows it, so it can be pasted into a support message.
    ''' </summary>
    Private Sub btnAddIns_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddIns.Click
        On Error Resume Next

        Dim oldObj As Object = gobjApplication
        Dim com_Addin As Object

        If Err.Number <> 0 Then
            Beep()
            MsgBox(GetApplicationName() & IIf(CurrLang = 0, " nicht gefunden...", " not running..."), MsgBoxStyle.Exclamation, txtTitel)
        Else
            Dim sTemp As String = GetApplicationName() & "-Add-Ins:" & vbCrLf & vbCrLf
            ' COMAddIns and each add-in's members are resolved late-bound on gobjApplication.
            For Each com_Addin In oldObj.COMAddIns
                sTemp = sTemp & com_Addin.Description & " (" & IIf(com_Addin.Connect, "On", "Off") & ")" & vbCrLf
            Next
            My.Computer.Clipboard.SetText(sTemp)

            Beep()
            MsgBox(sTemp & vbCrLf & _
                    IIf(CurrLang = 0, "Aufstellung wurde in die Zwischenablage kopiert und kann nun in eine Nachricht an den Kundenservice eingefügt werden...", _
                    "List was copied to clipboard and may now be inserted into a mail to customer service..."), MsgBoxStyle.Information, txtTitel)
        End If

        ' Releases the references to the COM objects.
        com_Addin = Nothing
        oldObj = Nothing
    End Sub

    Private Sub btnLOGExplorer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLOGExplorer.Click
        On Error Resume Next

        SendMessage(btnLOGExplorer.Handle, &H8, 0, 0)
        Dim lReturn As Long
        Dim strPath As String
        ' Opens Explorer on the folder that holds the log, not on the file itself.
        strPath = AppDataPath()
        lReturn = Shell("explorer.exe """ & strPath & """", AppWinStyle.NormalFocus)
    End Sub

    Private Sub btnLOGNotepad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLOGNotepad.Click
        On Error Resume Next
        Dim strPath As String
        SendMessage(btnLOGNotepad.Handle, &H8, 0, 0)
        strPath = AppDataPath()
        Dim strLOGFile As String = strPath & LOGFile
        ' An empty Dir result means the file is absent, so the user is told and nothing is
        ' started.
        If Dir(strLOGFile) = "" Then
            MsgBox(IIf(CurrLang = 0, "LOG-Datei nicht gefunden...", "LOG file not found..."), MsgBoxStyle.Exclamation, txtTitel)
            Exit Sub
        End If
        Dim objReturn As Object = Shell("notepad.exe """ & strLOGFile & """", AppWinStyle.MaximizedFocus)
    End Sub

    ''' <summary>
    ''' Reads the whole log as text into the clipboard; the same Dir check as the Notepad button
    ''' runs first.
    ''' </summary>
    Private Sub btnLOGClipboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLOGClipboard.Click
        On Error Resume Next
        Dim strPath As String
        SendMessage(btnLOGClipboard.Handle, &H8, 0, 0)
        strPath = AppDataPath()
        Dim strLOGFile As String = strPath & LOGFile
        If Dir(strLOGFile) = "" Then
            MsgBox(IIf(CurrLang = 0, "LOG-Datei nicht gefunden...", "LOG file not found..."), MsgBoxStyle.Exclamation, txtTitel)
            Exit Sub
        End If
        Dim fs As FileStream = New FileStream(strLOGFile, FileMode.Open, FileAccess.Read)
        Dim reader As StreamReader = New StreamReader(fs)
        Dim s1 As String
        s1 = reader.ReadToEnd()
        reader.Close()
        With My.Computer.Clipboard
            .SetText(s1)
        End With
        Beep()
        MsgBox(IIf(CurrLang = 0, "Inhalt aus LOG-Datei wurde in Zwischenablage kopiert...", "Contents of LOG file copied to clipboard..."), MsgBoxStyle.Information, txtTitel)
    End Sub

    ''' <summary>
    ''' Deletes the log only after a Yes to a confirmation that shows the full path, then plays the
    ''' system asterisk sound.
    ''' </summary>
    Private Sub btnLOGDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLOGDelete.Click
        On Error Resume Next
        Dim strLOGFile, strMsg As String, strPath As String
        strPath = AppDataPath()
        strLOGFile = strPath & LOGFile
        If Dir(strLOGFile) = "" Then
            Beep()
            MsgBox(IIf(CurrLang = 0, "LOG-Datei nicht gefunden...", "LOG file not found..."), MsgBoxStyle.Exclamation, txtTitel)
            Exit Sub
        End If
        strMsg = strLOGFile & vbCrLf & vbCrLf
        strMsg = strMsg & IIf(CurrLang = 0, "wirklich löschen?", "really delete?")
        Beep()
        If MsgBox(strMsg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, txtTitel) = MsgBoxResult.No Then
            Exit Sub
        End If
        Kill(strLOGFile)
        PlayWave("SystemAsterisk")

    End Sub

    Private Sub cbDoProto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDoProto.CheckedChanged
        If Startup Then Exit Sub

        ' Saved as "1" or "0", matching the check in Load, and DoProto is updated at once for the
        ' rest of the add-in.
        SaveSetting(txtApp, txtSect, "DoProto", IIf(Me.cbDoProto.Checked, "1", "0"))
        DoProto = Me.cbDoProto.Checked

    End Sub

    ''' <summary>
    ''' Moves a combo box one step in either direction and wraps at both ends: with 10 items, index
    ''' 9 plus 1 becomes 0, and index 0 minus 1 becomes 9.
    ''' </summary>
    Sub SpinCombo(ByVal aCombo As KryptonComboBox, ByVal theDirection As Integer)
        On Error Resume Next

        Dim curInt As Integer
        curInt = aCombo.SelectedIndex
        curInt = curInt + theDirection
        If curInt < 0 Then
            curInt = aCombo.Items.Count - 1
        ElseIf curInt > aCombo.Items.Count - 1 Then
            curInt = 0
        End If
        aCombo.SelectedIndex = curInt
    End Sub

    ''' <summary>
    ''' Maps the list position to a Krypton palette mode and makes it the global palette; the order
    ''' of these cases must match the items of clPaletteMode and the default tables in Load.
    ''' </summary>
    Private Sub clPaletteMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clPaletteMode.SelectedIndexChanged
        On Error Resume Next

        Dim shtIndex As Integer = clPaletteMode.SelectedIndex
        Dim thePM As PaletteMode
        Select Case shtIndex
            Case 0
                thePM = PaletteModeManager.ProfessionalSystem
            Case 1
                thePM = PaletteModeManager.ProfessionalOffice2003
            Case 2
                thePM = PaletteModeManager.Office2007Blue
            Case 3
                thePM = PaletteModeManager.Office2007Silver
            Case 4
                thePM = PaletteModeManager.Office2007Black
            Case 5
                thePM = PaletteModeManager.Office2010Blue
            Case 6
                thePM = PaletteModeManager.Office2010Silver
            Case 7
                thePM = PaletteModeManager.Office2010Black
            Case 8
                thePM = PaletteModeManager.SparkleBlue
            Case 9
                thePM = PaletteModeManager.SparkleOrange
        End Select
        KryptonManager.GlobalPaletteMode = thePM

        ' The groups first follow the parent form's palette, but the clTaskPal handler called next
        ' reassigns them, so the task-pane choice is what they finally show.
        Me.grpLanguage.PaletteMode = MyForm.PaletteMode
        Me.grpProto.PaletteMode = MyForm.PaletteMode
        Me.grpOptics.PaletteMode = MyForm.PaletteMode

        ' Both handlers are called again so that the task-pane palette and the panel gradient are
        ' redrawn under the new global palette.
        clTaskPal_SelectedIndexChanged(Me.clTaskPal, Nothing)
        clGradients_SelectedIndexChanged(Me.clGradients, Nothing)

        If Startup Then Exit Sub

        ' Stored as the list index, which Load feeds back into SelectedIndex.
        SaveSetting(txtApp, txtSect, "PaletteMode", shtIndex)
    End Sub

    Private Sub btnPrevPal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevPal.Click
        SpinCombo(Me.clPaletteMode, -1)
    End Sub

    Private Sub btnNextPal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextPal.Click
        SpinCombo(Me.clPaletteMode, 1)
    End Sub

    Private Sub clTaskPal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clTaskPal.SelectedIndexChanged
        On Error Resume Next

        Dim thePM As PaletteMode
        ' Indices are one higher than in clPaletteMode because "<Standard>" occupies index 0, which
        ' follows the global palette.
        Select Case clTaskPal.SelectedIndex
            Case 0
                thePM = PaletteMode.Global
            Case 1
                thePM = PaletteMode.ProfessionalSystem
            Case 2
                thePM = PaletteMode.ProfessionalOffice2003
            Case 3
                thePM = PaletteMode.Office2007Blue
            Case 4
                thePM = PaletteMode.Office2007Silver
            Case 5
                thePM = PaletteMode.Office2007Black
            Case 6
                thePM = PaletteMode.Office2010Blue
            Case 7
                thePM = PaletteMode.Office2010Silver
            Case 8
                thePM = PaletteMode.Office2010Black
            Case 9
                thePM = PaletteMode.SparkleBlue
            Case 10
                thePM = PaletteMode.SparkleOrange
        End Select
        grpLanguage.PaletteMode = thePM
        grpProto.PaletteMode = thePM
        grpOptics.PaletteMode = thePM
        Me.Refresh()
        Dim aKH As KryptonHeaderGroup
        RaiseEvent ucCO_TaskPalChanged(thePM)

        If Startup Then Exit Sub

        ' The header groups of the task panes only change on user changes, not during load.
        If Not theTaskpanes Is Nothing Then
            For Each aKH In theTaskpanes
                aKH.PaletteMode = thePM
            Next
        End If

        ' Stored as the clTaskPal index, including 0 for "<Standard>", which Load feeds straight
        ' back into SelectedIndex.
        SaveSetting(txtApp, txtSect, "TaskpanesPalette", CStr(clTaskPal.SelectedIndex))
    End Sub

    Private Sub btnPrevTaskPal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevTaskPal.Click
        SpinCombo(Me.clTaskPal, -1)
    End Sub

    Private Sub btnNextTaskPal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextTaskPal.Click
        SpinCombo(Me.clTaskPal, 1)
    End Sub

    ''' <summary>
    ''' Applies the chosen color style to the parent form's "pnlMain" panel and shows its current
    ''' angle; index 0 inherits the style from the palette.
    ''' </summary>
    Private Sub clGradients_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clGradients.SelectedIndexChanged
        On Error Resume Next

        Dim myPanel As Object = MyForm.Controls("pnlMain")
        Select Case Me.clGradients.SelectedIndex
            Case 0
                myPanel.StateNormal.ColorStyle = PaletteColorStyle.Inherit
            Case 1
                myPanel.StateNormal.ColorStyle = CType(13, PaletteColorStyle)
            Case 2
                myPanel.StateNormal.ColorStyle = CType(15, PaletteColorStyle)
            Case 3
                myPanel.StateNormal.ColorStyle = CType(17, PaletteColorStyle)
            Case 4
                myPanel.StateNormal.ColorStyle = CType(26, PaletteColorStyle)
            Case 5
                myPanel.StateNormal.ColorStyle = CType(20, PaletteColorStyle)
        End Select
        btnCurrAngle.Text = myPanel.StateNormal.ColorAngle
        myPanel.Refresh()

        If Startup Then Exit Sub

        SaveSetting(txtApp, txtSect, "Gradient", CStr(Me.clGradients.SelectedIndex))
        ' The current panel angle is saved with the style, so both are kept together.
        SaveSetting(txtApp, txtSect, "GradientAngle", myPanel.StateNormal.ColorAngle)

        myPanel = Nothing
    End Sub

    ''' <summary>
    ''' Turns the gradient 45 degrees back: -135 becomes -180, and anything below -360 wraps to 360,
    ''' so -360 becomes 360. The angle is saved right away, without checking Startup.
    ''' </summary>
    Private Sub btnPrevGradient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevGradient.Click
        On Error Resume Next
        Dim shtTemp As Integer
        Dim myPanel As Object = MyForm.Controls("pnlMain")
        shtTemp = myPanel.StateNormal.ColorAngle - 45
        If shtTemp < -360 Then shtTemp = 360
        myPanel.StateNormal.ColorAngle = shtTemp
        myPanel.Refresh()
        btnCurrAngle.Text = myPanel.StateNormal.ColorAngle

        SaveSetting(txtApp, txtSect, "GradientAngle", myPanel.StateNormal.ColorAngle)

        myPanel = Nothing
    End Sub

    ''' <summary>
    ''' Turns the gradient 45 degrees forward: 360 becomes -360 because 405 is over the limit.
    ''' Otherwise it works like btnPrevGradient_Click.
    ''' </summary>
    Private Sub btnNextGradient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextGradient.Click
        On Error Resume Next
        Dim shtTemp As Integer
        Dim myPanel As Object = MyForm.Controls("pnlMain")
        shtTemp = myPanel.StateNormal.ColorAngle + 45
        If shtTemp > 360 Then shtTemp = -360
        myPanel.StateNormal.ColorAngle = shtTemp
        myPanel.Refresh()
        btnCurrAngle.Text = myPanel.StateNormal.ColorAngle

        SaveSetting(txtApp, txtSect, "GradientAngle", myPanel.StateNormal.ColorAngle)

        myPanel = Nothing
    End Sub

    Private Sub clrbtnTextboxes_SelectedColorChanged(ByVal sender As Object, ByVal e As ComponentFactory.Krypton.Toolkit.ColorEventArgs) Handles clrbtnTextboxes.SelectedColorChanged
        On Error Resume Next

        ' SelectTextColor is shared through modKrypton; txtTest previews it as the active
        ' background and gets focus so the preview is visible.
        SelectTextColor = e.Color
        txtTest.StateActive.Back.Color1 = modKrypton.SelectTextColor
        txtTest.Focus()

        If Startup Then Exit Sub

        ' Stored as ARGB text, which Load reads back through Val and Color.FromArgb.
        SaveSetting(txtApp, txtSect, "SelectTextColor", CStr(e.Color.ToArgb))
    End Sub

    Private Sub cbShowQuickInfos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowQuickInfos.CheckedChanged
        On Error Resume Next

        ' Updates the shared flag and this form's tooltips before raising the event, so listeners
        ' see the new state.
        modZenroRel.DoQuickInfos = Me.cbShowQuickInfos.Checked
        ttForm.Active = Me.cbShowQuickInfos.Checked

        RaiseEvent ucCO_QuickInfoStateChanged(Me.cbShowQuickInfos.Checked)

        If Startup Then Exit Sub

        SaveSetting(txtApp, txtSect, "ShowQuickInfos", IIf(Me.cbShowQuickInfos.Checked, "1", "0"))
    End Sub
End Class
