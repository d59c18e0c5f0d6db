' Applies the user's saved visual theme to Krypton-based forms and gives their text boxes and
' combo boxes a highlight-on-focus behaviour. SetFormOptics reads registry settings through
' GetSetting, or picks a default theme from GetApplicationVersion, then sets the manager palette,
' the panel gradient and the palette of each task pane. ScanControls walks the control tree to
' find those panes when no array is passed. The text box and combo box handlers are meant to be
' wired to focus and mouse events; they colour the control and select its text on entry and
' restore its normal colour on leave.
Option Explicit On
Option Strict Off
Imports ComponentFactory.Krypton.Toolkit
Module modKrypton
    ''' <summary>
    ''' Shared highlight colour; SelectTextTB also uses it as the flag that a text box is already
    ''' highlighted.
    ''' </summary>
    Public SelectTextColor As System.Drawing.Color = System.Drawing.Color.Moccasin

    ''' <summary>
    ''' Recursive, depth-first walk that gives every group box and header group under aControl the
    ''' given palette. Matching uses the runtime class name, so a subclass with another name is not
    ''' matched.
    ''' </summary>
    Private Sub ScanControls(ByVal aControl As Control, ByVal pmPanes As PaletteModeManager)

        On Error Resume Next

        Dim cLoopControl As Control
        Dim oControl As Object
        If TypeName(aControl) = "KryptonGroupBox" Or TypeName(aControl) = "KryptonHeaderGroup" Then
            ' Late binding through Object reaches PaletteMode without a cast, which needs Option
            ' Strict Off.
            oControl = aControl
            oControl.PaletteMode = pmPanes
        End If

        For Each cLoopControl In aControl.Controls
            Call ScanControls(cLoopControl, pmPanes)
        Next cLoopControl

    End Sub
    Public Sub SetFormOptics(ByRef aForm As KryptonForm, ByRef aMgr As KryptonManager, ByRef aPanel As KryptonPanel, ByRef theTaskPanes() As KryptonHeaderGroup)

        On Error Resume Next

        Dim lMgrPalette As PaletteModeManager
        Dim lPanePalette As PaletteModeManager
        Dim sx As String
        Dim ch As KryptonHeaderGroup
        Dim lTheme As Integer
        Dim aCtl As Control

        ' The stored value "-1" means no saved choice, so a default is derived from
        ' GetApplicationVersion.
        sx = GetSetting(txtApp, txtSect, "PaletteMode", "-1")

        If sx = "-1" Then
            Select Case GetApplicationVersion()
                Case 9, 10
                    sx = "0"
                Case 11
                    sx = "1"
                Case 12
                    ' The version-specific Common key's Theme value picks one of three palettes
                    ' with 1-based Choose, e.g. theme 2 gives "3", which is Office2007Silver. An
                    ' out-of-range theme makes Choose return Nothing.
                    lTheme = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\12.0\Common", "Theme", "1")
                    sx = Choose(lTheme, "2", "3", "4")
                Case 14
                    lTheme = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\14.0\Common", "Theme", "1")
                    sx = Choose(lTheme, "5", "6", "7")

                Case Else
                    sx = "2"
            End Select
        End If

        ' Settings 0 to 9 map to manager palettes. For any other value no case runs and
        ' lMgrPalette keeps its default.
        Select Case Val(sx)
            Case 0
                lMgrPalette = PaletteModeManager.ProfessionalSystem

            Case 1
                lMgrPalette = PaletteModeManager.ProfessionalOffice2003

            Case 2
                lMgrPalette = PaletteModeManager.Office2007Blue

            Case 3
                lMgrPalette = PaletteModeManager.Office2007Silver

            Case 4
                lMgrPalette = PaletteModeManager.Office2007Black

            Case 5
                lMgrPalette = PaletteModeManager.Office2010Blue

            Case 6
                lMgrPalette = PaletteModeManager.Office2010Silver

            Case 7
                lMgrPalette = PaletteModeManager.Office2010Black

            Case 8
                lMgrPalette = PaletteModeManager.SparkleBlue

            Case 9
                lMgrPalette = PaletteModeManager.SparkleOrange

        End Select

        aMgr.GlobalPaletteMode = lMgrPalette

        If Not aPanel Is Nothing Then

            ' Color2 is the second gradient colour, so the panel blends toward white.
            aPanel.StateNormal.Color2 = Color.White
            sx = GetSetting(txtApp, txtSect, "Gradient", "-1")

            ' With no saved gradient, style setting 4 is used.
            If sx = "-1" Then sx = "4"
            With aPanel

                ' Gradient settings 0 to 5 are mapped to fixed PaletteColorStyle values. Other
                ' values leave the panel's current style unchanged.
                Select Case Val(sx)
                    Case 0
                        .StateNormal.ColorStyle = CType(0, PaletteColorStyle)

                    Case 1
                        .StateNormal.ColorStyle = CType(13, PaletteColorStyle)

                    Case 2
                        .StateNormal.ColorStyle = CType(15, PaletteColorStyle)

                    Case 3
                        .StateNormal.ColorStyle = CType(17, PaletteColorStyle)

                    Case 4
                        .StateNormal.ColorStyle = CType(26, PaletteColorStyle)

                    Case 5
                        .StateNormal.ColorStyle = CType(20, PaletteColorStyle)

                End Select
                ' Angle defaults to -135 degrees; Val turns text that is not numeric into 0.
                sx = GetSetting(txtApp, txtSect, "GradientAngle", "-135")
                .StateNormal.ColorAngle = Val(sx)
            End With

        End If

        sx = GetSetting(txtApp, txtSect, "TaskpanesPalette", "0")

        ' Task pane setting 0 copies the form's own palette; 1 to 10 select a fixed palette.
        Select Case Val(sx)
            Case 0
                lPanePalette = aForm.PaletteMode

            Case 1
                lPanePalette = PaletteModeManager.ProfessionalOffice2003

            Case 2
                lPanePalette = PaletteModeManager.Office2007Blue

            Case 3
                lPanePalette = PaletteModeManager.Office2007Silver

            Case 4
                lPanePalette = PaletteModeManager.Office2007Black

            Case 5
                lPanePalette = PaletteModeManager.Office2010Blue

            Case 6
                lPanePalette = PaletteModeManager.Office2010Silver

            Case 7
                lPanePalette = PaletteModeManager.Office2010Black

            Case 8
                lPanePalette = PaletteModeManager.SparkleBlue

            Case 9
                lPanePalette = PaletteModeManager.SparkleOrange

            Case 10
                lPanePalette = PaletteModeManager.SparklePurple

        End Select

        ' When no pane array is given, every group box and header group on the form is found by
        ' recursion instead.
        If Not theTaskPanes Is Nothing Then
            For Each ch In theTaskPanes
                ch.PaletteMode = lPanePalette
            Next
        Else
            For Each aCtl In aForm.Controls
                Call ScanControls(aCtl, lPanePalette)
            Next aCtl
        End If

    End Sub
    Public Sub TextboxMouseHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        On Error Resume Next

        With sender
            ' The event comes from the inner control, so its Parent is the KryptonTextBox that
            ' gets highlighted.
            Dim myParent As KryptonTextBox = .Parent
            SelectTextTB(myParent, "!")
            .Parent = myParent
        End With

    End Sub

    Public Sub TextboxEnterHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        With sender
            Dim myParent As KryptonTextBox = .Parent
            SelectTextTB(myParent, "?")
            .Parent = myParent
        End With

    End Sub

    Public Sub TextboxLeaveHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        With sender
            Dim myParent As Object = .Parent
            UnselectTextTB(myParent)
            .Parent = myParent
        End With

    End Sub


    ''' <summary>
    ''' The highlight colour doubles as state. Text is selected only when the colour is not yet set,
    ''' so later clicks while focused can place the caret without reselecting everything.
    ''' </summary>
    Public Sub SelectTextTB(ByRef o As KryptonTextBox, ByVal strTag As String)

        On Error Resume Next

        With o
            If .StateActive.Back.Color1 <> SelectTextColor Then
                .StateActive.Back.Color1 = SelectTextColor
                .SelectAll()
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns the active background to the normal state's colour, which lets SelectTextTB fire
    ''' again on the next entry.
    ''' </summary>
    Public Sub UnselectTextTB(ByRef o As Object)

        On Error Resume Next

        With o
            .StateActive.Back.Color1 = o.StateNormal.Back.Color1
        End With

    End Sub


    Public Sub ComboboxMouseHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        On Error Resume Next

        With sender
            ' The combo box is two Parent levels up from the sender.
            Dim myParent As Object = .Parent.Parent
            SelectTextCB(myParent, "!")
            .Parent.Parent = myParent
        End With

    End Sub

    Public Sub ComboboxEnterHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        With sender
            Dim myParent As Object = .Parent.Parent
            SelectTextCB(myParent, "?")
            .Parent.Parent = myParent
        End With

    End Sub

    Public Sub ComboboxLeaveHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        With sender
            Dim myParent As Object = .Parent.Parent
            UnselectTextCB(myParent)
            .Parent.Parent = myParent
        End With

    End Sub

    ''' <summary>
    ''' Tag tracks state: "" means not highlighted, "?" means selected on Enter, "!" means selected
    ''' again on the first mouse event. Trace: Enter selects and sets "?"; the first click sees "?"
    ''' and selects again, setting "!"; later clicks see "!" and skip the selection.
    ''' </summary>
    Public Sub SelectTextCB(ByRef o As Object, ByVal strTag As String)

        On Error Resume Next

        With o
            If .Tag = "" Or .Tag = "?" Then
                .StateActive.ComboBox.Back.Color1 = SelectTextColor
                .BackColor = SelectTextColor
                .SelectAll()
                .Tag = strTag

            End If

        End With

    End Sub

    ''' <summary>
    ''' Clearing Tag lets the next Enter select the text again.
    ''' </summary>
    Public Sub UnselectTextCB(ByRef o As Object)

        On Error Resume Next

        With o
            .StateActive.ComboBox.Back.Color1 = o.StateNormal.ComboBox.Back.Color1
            .Tag = ""
        End With

    End Sub

    Public Sub CloneComboBox(ByRef FromCB As KryptonComboBox, ByRef ToCB As KryptonComboBox)

        On Error Resume Next

        ' The upper bound is Count - 1, so an empty source gives a zero-length array and nothing
        ' is added.
        Dim StrCombo(FromCB.Items.Count - 1) As Object

        FromCB.Items.CopyTo(StrCombo, 0)
        ' Items are appended to ToCB's existing list without a duplicate check.
        ToCB.Items.AddRange(StrCombo)

    End Sub

    ''' <summary>
    ''' Adds strEntry wrapped in a KryptonListItem, but only when no existing item's ToString equals
    ''' it exactly. An exact match stops the scan early.
    ''' </summary>
    Public Sub AddToCombo(ByRef kcb As KryptonComboBox, ByVal strEntry As String)

        Dim isIn As Boolean = False
        Dim n As Integer
        Dim CBEntry As KryptonListItem

        On Error Resume Next

        With kcb
            For n = 0 To .Items.Count - 1
                If .Items(n).ToString = strEntry Then
                    isIn = True
                    Exit For
                End If
            Next

            If isIn = False Then
                CBEntry = New KryptonListItem(strEntry)
                .Items.Add(CBEntry)

            End If
        End With

    End Sub

End Module
