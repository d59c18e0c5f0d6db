' Stand-in for the Krypton toolkit: its controls, each built on its WinForms counterpart, with the
' properties the PelveDex designers and code set. Real behaviour only where the code relies on it.

Imports System.ComponentModel
Imports System.Drawing

Namespace ComponentFactory.Krypton.Toolkit

    Public Class ColorEventArgs
        Inherits EventArgs
        Public ReadOnly Property Color As Color

        Public Sub New(color As Color)
            Me.Color = color
        End Sub
    End Class

    ''' <summary>Keeps the palette the forms choose; the stand-in draws in the WinForms look.</summary>
    Public Class KryptonManager
        Inherits Component
        Private Shared mode As PaletteModeManager = PaletteModeManager.Office2007Blue

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property GlobalPaletteMode As PaletteModeManager
            Get
                Return mode
            End Get
            Set(value As PaletteModeManager)
                mode = value
            End Set
        End Property

        Public Shared ReadOnly Property CurrentGlobalPaletteMode As PaletteModeManager
            Get
                Return mode
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A button spec: a small button of a form, page or combo box, raising Click. Once added to its
    ''' owner's ButtonSpecs it shows as a plain button there, with its text, else its image, else the
    ''' arrow of its type.
    ''' </summary>
    Public Class ButtonSpec
        Inherits Component
        Public Event Click As EventHandler
        Private textValue As String, imageValue As Image, typeValue As PaletteButtonSpecStyle, shown As Boolean = True

        ''' <summary>The button that shows the spec on its owner.</summary>
        Friend ReadOnly Button As New SpecButton With {.TabStop = False}

        Public Sub New()
            AddHandler Button.Click, Sub() PerformClick()
        End Sub

        Public Property ExtraText As String
        Public Property UniqueName As String
        Public Property Style As PaletteButtonStyle
        ''' <summary>
        ''' Edge is only stored, so every spec stands at the owner's right here, while Krypton puts
        ''' a Near spec at the other end.
        ''' </summary>
        Public Property Edge As PaletteRelativeAlign
        ''' <summary>
        ''' ToolTipTitle and ToolTipBody are only stored, and no tooltip is shown here, whereas
        ''' Krypton shows them when the owner's AllowButtonSpecToolTips is True.
        ''' </summary>
        Public Property ToolTipTitle As String
        Public Property ToolTipBody As String
        Public Property ToolTipStyle As LabelStyle
        ''' <summary>
        ''' Checked is only stored, so a click here raises Click without flipping it, while Krypton
        ''' toggles a check button spec between Checked and Unchecked on each click.
        ''' </summary>
        Public Property Checked As ButtonCheckState

        Public Property Text As String
            Get
                Return textValue
            End Get
            Set(value As String)
                textValue = value
                ShowContent()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return imageValue
            End Get
            Set(value As Image)
                imageValue = value
                ShowContent()
            End Set
        End Property

        Public Property Type As PaletteButtonSpecStyle
            Get
                Return typeValue
            End Get
            Set(value As PaletteButtonSpecStyle)
                typeValue = value
                ShowContent()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return shown
            End Get
            Set(value As Boolean)
                shown = value
                Button.Visible = value
            End Set
        End Property

        Private Sub ShowContent()
            Dim arrow = If(typeValue = PaletteButtonSpecStyle.ArrowLeft, "<", If(typeValue = PaletteButtonSpecStyle.ArrowRight, ">", ""))
            Button.Image = If(String.IsNullOrEmpty(textValue), imageValue, Nothing)
            Button.Text = If(Not String.IsNullOrEmpty(textValue), textValue, If(imageValue Is Nothing, arrow, ""))
        End Sub

        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A plain button that draws its face itself: Mono's leaves out the text below a height of 23.</summary>
    Friend Class SpecButton
        Inherits Button

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ControlPaint.DrawButton(e.Graphics, ClientRectangle, ButtonState.Normal)
            If Image IsNot Nothing Then e.Graphics.DrawImage(Image, (Width - Image.Width) \ 2, (Height - Image.Height) \ 2)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    Public Class ButtonSpecAny
        Inherits ButtonSpec
    End Class

    ''' <summary>
    ''' The button specs of a form, page or combo box. Their buttons stand in a row at the owner's
    ''' top right, in the order added, above its other controls; in a combo box, inside the box
    ''' left of its drop-down arrow.
    ''' </summary>
    Public Class ButtonSpecCollection
        Inherits List(Of ButtonSpec)
        Private ReadOnly owner As Control

        Friend Sub New(owner As Control)
            Me.owner = owner
            AddHandler owner.SizeChanged, Sub() Arrange()
        End Sub

        ''' <summary>
        ''' Only specs added through this AddRange get a button on the owner: the inherited Add,
        ''' Remove and Clear change the list alone, whereas adding to or removing from Krypton's
        ''' collection shows or drops the button.
        ''' </summary>
        Public Shadows Sub AddRange(specs As IEnumerable(Of ButtonSpec))
            For Each spec In specs
                Add(spec)
                owner.Controls.Add(spec.Button)
                spec.Button.BringToFront()
                AddHandler spec.Button.TextChanged, Sub() Arrange()
            Next
            Arrange()
        End Sub

        Private Sub Arrange()
            Dim inBox = TypeOf owner Is ComboBox
            Dim height = If(inBox, owner.ClientSize.Height - 4, 22)
            Dim right = owner.ClientSize.Width - If(inBox, SystemInformation.VerticalScrollBarWidth + 2, 2)
            For i = Count - 1 To 0 Step -1
                Dim button = Item(i).Button
                button.Size = New Size(Math.Max(height, TextRenderer.MeasureText(button.Text, button.Font).Width + 8), height)
                right -= button.Width
                button.Location = New Point(right, 2)
            Next
        End Sub
    End Class

    Public Class KryptonForm
        Inherits Form
        Private paletteChoice As PaletteMode = PaletteMode.Global

        ''' <summary>
        ''' A form's specs stand at the top right of its client area, above its controls, whereas
        ''' Krypton shows them in the form's caption bar.
        ''' </summary>
        Public ReadOnly Property ButtonSpecs As New ButtonSpecCollection(Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public Property TextExtra As String
        Public Property AllowButtonSpecToolTips As Boolean
        ''' <summary>
        ''' AllowFormChrome is only stored, so the form always keeps the system's frame, while
        ''' Krypton can draw its own caption and border when this is True.
        ''' </summary>
        Public Property AllowFormChrome As Boolean = True

        Public Property PaletteMode As PaletteMode
            Get
                Return If(paletteChoice = PaletteMode.Global, CType(KryptonManager.CurrentGlobalPaletteMode, PaletteMode), paletteChoice)
            End Get
            Set(value As PaletteMode)
                paletteChoice = value
            End Set
        End Property
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property StateNormal As New PaletteState(Me)
        Public ReadOnly Property StateDisabled As New PaletteState(Me)
        Public Property PanelBackStyle As PaletteBackStyle
        Public Property PaletteMode As PaletteMode

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            KryptonPaint.PaintBack(e.Graphics, ClientRectangle, StateNormal, StateCommon)
        End Sub
    End Class

    ''' <summary>The content panel of a group or group box, painted with the group's back colours.</summary>
    Public Class KryptonGroupPanel
        Inherits KryptonPanel
        Private ReadOnly groupStates As PaletteState()

        Friend Sub New(ParamArray groupStates As PaletteState())
            Me.groupStates = groupStates
            Dock = DockStyle.Fill
        End Sub

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            KryptonPaint.PaintBack(e.Graphics, ClientRectangle, groupStates)
        End Sub
    End Class

    Public Class KryptonGroup
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property StateNormal As New PaletteState(Me)
        Public ReadOnly Property Panel As KryptonGroupPanel
        Public Property GroupBackStyle As PaletteBackStyle
        Public Property PaletteMode As PaletteMode

        Public Sub New()
            Panel = New KryptonGroupPanel(StateNormal, StateCommon)
            Controls.Add(Panel)
        End Sub
    End Class

    Public Class KryptonGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property StateNormal As New PaletteState(Me)
        Public ReadOnly Property Values As New ContentValues(Me)
        Public ReadOnly Property Panel As KryptonGroupPanel
        Public Property CaptionStyle As LabelStyle
        Public Property PaletteMode As PaletteMode

        Public Sub New()
            Panel = New KryptonGroupPanel(StateNormal, StateCommon)
            Controls.Add(Panel)
        End Sub
    End Class

    Public Class KryptonHeaderGroup
        Inherits KryptonGroupBox
        ''' <summary>
        ''' The specs stand at the group box's top right inside its frame, whereas Krypton shows
        ''' them in the header group's header bar.
        ''' </summary>
        Public ReadOnly Property ButtonSpecs As New ButtonSpecCollection(Me)
    End Class

    Public Class KryptonButton
        Inherits Button

        Public ReadOnly Property Values As New ContentValues(Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property StateNormal As New PaletteState(Me)
        Public ReadOnly Property StatePressed As New PaletteState(Me)
        Public ReadOnly Property StateTracking As New PaletteState(Me)
        Public ReadOnly Property StateDisabled As New PaletteState(Me)
        Public ReadOnly Property OverrideFocus As New PaletteState(Me)
        Public Property ButtonStyle As ButtonStyle
        Public Property PaletteMode As PaletteMode
        Public Property Orientation As VisualOrientation
    End Class

    ''' <summary>A button that keeps a pressed state: a click flips Checked before Click is raised.</summary>
    Public Class KryptonCheckButton
        Inherits KryptonButton
        Private pressed As Boolean

        Public Event CheckedChanged As EventHandler
        Public ReadOnly Property StateCheckedNormal As New PaletteState(Me)

        Public Property Checked As Boolean
            Get
                Return pressed
            End Get
            Set(value As Boolean)
                If value = pressed Then Return
                pressed = value
                BackColor = If(value, SystemColors.ControlDark, SystemColors.Control)
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            Checked = Not Checked
            MyBase.OnClick(e)
        End Sub
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox

        Public ReadOnly Property Values As New ContentValues(Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property StateNormal As New PaletteState(Me)
        Public ReadOnly Property OverrideFocus As New PaletteState(Me)
        Public Property LabelStyle As LabelStyle
        Public Property CheckPosition As VisualOrientation
        Public Property PaletteMode As PaletteMode
    End Class

    ''' <summary>
    ''' A radio button. The base class checks it on a click and, once checked, unchecks its checked
    ''' siblings (raising their CheckedChanged, while it already reads as checked) before raising
    ''' its own, as the toolkit does.
    ''' </summary>
    Public Class KryptonRadioButton
        Inherits RadioButton

        Public ReadOnly Property Values As New ContentValues(Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property StateNormal As New PaletteState(Me)
        Public ReadOnly Property OverrideFocus As New PaletteState(Me)
        Public Property LabelStyle As LabelStyle
        Public Property PaletteMode As PaletteMode
        Public Property CheckPosition As VisualOrientation
    End Class

    ''' <summary>An entry of a Krypton list or combo box; it shows its ShortText.</summary>
    Public Class KryptonListItem
        Inherits Component
        Public Property ShortText As String
        Public Property LongText As String
        Public Property Image As Image

        Public Sub New()
        End Sub

        Public Sub New(shortText As String)
            Me.ShortText = shortText
        End Sub

        Public Overrides Function ToString() As String
            Return ShortText
        End Function
    End Class

    ''' <summary>A combo box; in a DropDownList, Text is the selected item's, and setting it selects the item with that text.</summary>
    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property ButtonSpecs As New ButtonSpecCollection(Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property StateNormal As New PaletteState(Me)
        Public ReadOnly Property StateActive As New PaletteState(Me)
        Public Property PaletteMode As PaletteMode
        Public Property AllowButtonSpecToolTips As Boolean

        Public Overrides Property Text As String
            Get
                If DropDownStyle = ComboBoxStyle.DropDownList Then Return If(SelectedIndex < 0, "", GetItemText(SelectedItem))
                Return MyBase.Text
            End Get
            Set(value As String)
                If DropDownStyle = ComboBoxStyle.DropDownList Then
                    SelectedIndex = FindStringExact(value)
                Else
                    MyBase.Text = value
                End If
            End Set
        End Property
    End Class

    Public Class KryptonListBox
        Inherits ListBox

        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property StateNormal As New PaletteState(Me)
        Public Property PaletteMode As PaletteMode
    End Class

    Public Class KryptonTextBox
        Inherits TextBox

        ''' <summary>
        ''' A text box's specs get the 22-pixel height and top-right place of a form's here, not a
        ''' size fitted inside the box as in Krypton.
        ''' </summary>
        Public ReadOnly Property ButtonSpecs As New ButtonSpecCollection(Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property StateNormal As New PaletteState(Me)
        Public ReadOnly Property StateActive As New PaletteState(Me)
        Public Property PaletteMode As PaletteMode
        Public Property AlwaysActive As Boolean
    End Class

    Public Class KryptonLabel
        Inherits Label

        Public Sub New()
            AutoSize = True
        End Sub

        Public ReadOnly Property Values As New ContentValues(Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property StateNormal As New PaletteState(Me)
        Public Property LabelStyle As LabelStyle
        Public Property PaletteMode As PaletteMode
        Public Property Orientation As VisualOrientation
    End Class

    Public Class KryptonWrapLabel
        Inherits Label

        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property StateNormal As New PaletteState(Me)
        Public Property LabelStyle As LabelStyle
        Public Property PaletteMode As PaletteMode
    End Class

    ''' <summary>A button that opens its ContextMenuStrip below itself when clicked.</summary>
    Public Class KryptonDropButton
        Inherits KryptonButton
        ''' <summary>
        ''' Splitter is only stored, so every click opens the menu, while in Krypton a button with a
        ''' splitter opens it only from its drop-down part, and its main part raises Click alone.
        ''' </summary>
        Public Property Splitter As Boolean
        Public Property DropDownPosition As VisualOrientation

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If ContextMenuStrip IsNot Nothing Then ContextMenuStrip.Show(Me, New Point(0, Height))
        End Sub
    End Class

    ''' <summary>The texts of a colour button's menu.</summary>
    Public Class ColorButtonStrings
        Public Property ThemeColors As String
        Public Property StandardColors As String
        Public Property RecentColors As String
        Public Property NoColor As String
        Public Property MoreColors As String
    End Class

    ''' <summary>A button that lets the user choose a colour and raises SelectedColorChanged with it.</summary>
    Public Class KryptonColorButton
        Inherits KryptonButton
        Private chosen As Color = Color.Empty

        Public Event SelectedColorChanged As EventHandler(Of ColorEventArgs)
        Public ReadOnly Property Strings As New ColorButtonStrings
        Public Property Splitter As Boolean

        Public Property SelectedColor As Color
            Get
                Return chosen
            End Get
            Set(value As Color)
                If value = chosen Then Return
                chosen = value
                Invalidate()
                RaiseEvent SelectedColorChanged(Me, New ColorEventArgs(value))
            End Set
        End Property

        ''' <summary>
        ''' A click opens the system colour dialog at once and Strings is never read, whereas
        ''' Krypton's button first drops a menu of theme, standard and recent colours, with labels
        ''' taken from Strings.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Using dlg As New ColorDialog With {.Color = chosen}
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then SelectedColor = dlg.Color
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If chosen.IsEmpty Then Return
            Using brush As New SolidBrush(chosen)
                e.Graphics.FillRectangle(brush, 4, Height - 7, Width - 8, 4)
            End Using
        End Sub
    End Class

End Namespace
