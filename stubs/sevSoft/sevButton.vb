' Stand-in for the third-party button control sevSoft.sevButton: a plain WinForms Button that
' carries the extra properties the designers set. Only the text, image and colours of the
' Button itself are drawn; the extra properties are kept and not drawn.

Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace sevSoft

    Public Class sevButton
        Inherits Button

        Public Enum BorderStyleEnum
            FlatThin
            FlatGradient3D
        End Enum

        Public Enum ButtonStyleEnum
            Standard
            Vista
        End Enum

        Public Enum ButtonTypeEnum
            RADNORMAL
            TextImage
        End Enum

        Public Enum DropDownButtonSizeEnum
            Normal
            Small
        End Enum

        Public Enum DropDownSeparatorEnum
            None
            Flat
        End Enum

        Public Enum MenuStyleEnum
            ImageCheck
            OfficeXPSandD
        End Enum

        Public Shadows Property BorderStyle As BorderStyleEnum
        Public Property ButtonStyle As ButtonStyleEnum
        Public Property ButtonType As ButtonTypeEnum
        Public Property DropDownButtonSize As DropDownButtonSizeEnum
        Public Property DropDownSeparator As DropDownSeparatorEnum
        Public Property MenuStyle As MenuStyleEnum
        Public Property BackColorFrom As Color
        Public Property BackColorGradientStyle As LinearGradientMode
        ''' <summary>Number of an image in the control's own image library (none is drawn here).</summary>
        Public Property ImageRes As Integer
        Public Property LoadDefaults As Boolean
        Public Property MenuBackColor As Color
        Public Property MenuBackColorChecked As Color
        Public Property MenuBackColorHover As Color
        Public Property MenuBorderColor As Color
        Public Property MenuCheckMarkColorFrom As Color
        Public Property MenuCheckMarkColorTo As Color
        Public Property MenuFont As Font
        Public Property MenuForeColor As Color
        Public Property MenuForeColorHover As Color
        Public Property MenuSelectedBorderColor As Color

    End Class

End Namespace
