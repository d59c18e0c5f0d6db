' Stand-in for the Krypton toolkit: the nested palette objects the designers set (StateCommon,
' StateNormal, ..., Values). They are plain holders; a change repaints the control that owns them,
' which draws its background from them (see KryptonPaint).

Imports System.Drawing
Imports System.ComponentModel

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>A holder that repaints its owning control when one of its values changes.</summary>
    Public MustInherit Class PaletteHolder
        Friend ReadOnly Owner As Control

        Friend Sub New(owner As Control)
            Me.Owner = owner
        End Sub

        Protected Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate(True)
        End Sub
    End Class

    Public Class PaletteBack
        Inherits PaletteHolder
        Private c1 As Color = Color.Empty, c2 As Color = Color.Empty
        Private style As PaletteColorStyle, angle As Single

        Friend Sub New(owner As Control)
            MyBase.New(owner)
        End Sub

        Public Property Color1 As Color
            Get
                Return c1
            End Get
            Set(value As Color)
                c1 = value : Changed()
            End Set
        End Property

        Public Property Color2 As Color
            Get
                Return c2
            End Get
            Set(value As Color)
                c2 = value : Changed()
            End Set
        End Property

        Public Property ColorStyle As PaletteColorStyle
            Get
                Return style
            End Get
            Set(value As PaletteColorStyle)
                style = value : Changed()
            End Set
        End Property

        Public Property ColorAngle As Single
            Get
                Return angle
            End Get
            Set(value As Single)
                angle = value : Changed()
            End Set
        End Property

        ''' <summary>
        ''' The image is kept but never drawn, since PaintBack uses only the colours, style and
        ''' angle, whereas Krypton draws a back image.
        ''' </summary>
        Public Property Image As Image
    End Class

    Public Class PaletteBorder
        Public Property DrawBorders As PaletteDrawBorders
        Public Property Color1 As Color
        Public Property Color2 As Color
        Public Property Rounding As Integer
        Public Property Width As Integer
    End Class

    Public Class PaletteContentText
        Public Property TextH As PaletteRelativeAlign
        Public Property TextV As PaletteRelativeAlign
        Public Property Color1 As Color
        Public Property Font As Font
    End Class

    Public Class PaletteContentImage
        Public Property ImageColorMap As Color
        Public Property ImageColorTo As Color
        Public Property ImageH As PaletteRelativeAlign
        Public Property ImageV As PaletteRelativeAlign
    End Class

    Public Class PaletteContent
        Public ReadOnly Property ShortText As New PaletteContentText
        Public ReadOnly Property LongText As New PaletteContentText
        Public ReadOnly Property Image As New PaletteContentImage
        Public Property DrawFocus As InheritBool
    End Class

    ''' <summary>One state of a control (StateCommon, StateNormal, StatePressed, ...).</summary>
    Public Class PaletteState
        Inherits PaletteHolder
        Private combo As PaletteState, tabState As PaletteState

        Friend Sub New(owner As Control)
            MyBase.New(owner)
            Back = New PaletteBack(owner)
        End Sub

        Public ReadOnly Property Back As PaletteBack
        Public ReadOnly Property Border As New PaletteBorder
        Public ReadOnly Property Content As New PaletteContent
        Public ReadOnly Property ShortText As New PaletteContentText
        Public ReadOnly Property LongText As New PaletteContentText

        ''' <summary>A panel's state sets its back colours directly.</summary>
        Public Property Color1 As Color
            Get
                Return Back.Color1
            End Get
            Set(value As Color)
                Back.Color1 = value
            End Set
        End Property

        Public Property Color2 As Color
            Get
                Return Back.Color2
            End Get
            Set(value As Color)
                Back.Color2 = value
            End Set
        End Property

        Public Property ColorStyle As PaletteColorStyle
            Get
                Return Back.ColorStyle
            End Get
            Set(value As PaletteColorStyle)
                Back.ColorStyle = value
            End Set
        End Property

        Public Property ColorAngle As Single
            Get
                Return Back.ColorAngle
            End Get
            Set(value As Single)
                Back.ColorAngle = value
            End Set
        End Property

        ''' <summary>The edit part of a combo box.</summary>
        Public ReadOnly Property ComboBox As PaletteState
            Get
                If combo Is Nothing Then combo = New PaletteState(Owner)
                Return combo
            End Get
        End Property

        ''' <summary>The tabs of a navigator.</summary>
        Public ReadOnly Property Tab As PaletteState
            Get
                If tabState Is Nothing Then tabState = New PaletteState(Owner)
                Return tabState
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The Values of a Krypton control: its Text is the control's Text, its Image the control's
    ''' image (where it has one), Heading the caption of a group box.
    ''' </summary>
    Public Class ContentValues
        Inherits PaletteHolder
        Private picture As Image

        Friend Sub New(owner As Control)
            MyBase.New(owner)
        End Sub

        Public Property Text As String
            Get
                Return Owner.Text
            End Get
            Set(value As String)
                Owner.Text = value
            End Set
        End Property

        Public Property Heading As String
            Get
                Return Owner.Text
            End Get
            Set(value As String)
                Owner.Text = value
            End Set
        End Property

        Public Property ExtraText As String
        Public Property Description As String
        Public Property ImageTransparentColor As Color

        Public Property Image As Image
            Get
                Return picture
            End Get
            Set(value As Image)
                picture = value
                If TypeOf Owner Is ButtonBase Then
                    CType(Owner, ButtonBase).Image = value
                ElseIf TypeOf Owner Is Label Then
                    CType(Owner, Label).Image = value
                End If
                Changed()
            End Set
        End Property
    End Class

    ''' <summary>Paints a Krypton background: one colour, or a gradient from Color1 to Color2.</summary>
    Friend Module KryptonPaint
        Friend Sub PaintBack(g As Graphics, bounds As Rectangle, ParamArray states As PaletteState())
            Dim back = states.Where(Function(s) s IsNot Nothing AndAlso Not s.Back.Color1.IsEmpty).Select(Function(s) s.Back).FirstOrDefault()
            If back Is Nothing OrElse bounds.Width <= 0 OrElse bounds.Height <= 0 Then Return
            Dim second = If(back.Color2.IsEmpty, back.Color1, back.Color2)
            ' Every style other than Solid is drawn here as one linear gradient at ColorAngle,
            ' whereas Krypton draws each PaletteColorStyle its own way; a Color2 that is empty or
            ' equal to Color1 also gives a solid fill.
            If back.ColorStyle = PaletteColorStyle.Solid OrElse second = back.Color1 Then
                Using brush As New SolidBrush(back.Color1)
                    g.FillRectangle(brush, bounds)
                End Using
            Else
                Using brush As New Drawing2D.LinearGradientBrush(bounds, back.Color1, second, back.ColorAngle)
                    g.FillRectangle(brush, bounds)
                End Using
            End If
        End Sub
    End Module

End Namespace
