' Stand-in for Excel's object model: the enumerations and constants the code names, with Excel's
' numbers.

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlColorIndex
        xlColorIndexAutomatic = -4105
        xlColorIndexNone = -4142
    End Enum

    Public Enum XlBordersIndex
        xlEdgeLeft = 7
        xlEdgeTop = 8
        xlEdgeBottom = 9
        xlEdgeRight = 10
        xlInsideVertical = 11
        xlInsideHorizontal = 12
    End Enum

    Public Enum XlBorderWeight
        xlHairline = 1
        xlThin = 2
        xlMedium = -4138
        xlThick = 4
    End Enum

    Public Enum XlLineStyle
        xlContinuous = 1
        xlDash = -4115
        xlDouble = -4119
        xlLineStyleNone = -4142
    End Enum

    Public Enum XlPattern
        xlPatternAutomatic = -4105
        xlPatternNone = -4142
        xlPatternSolid = 1
        xlPatternLinearGradient = 4000
    End Enum

    Public Enum XlVAlign
        xlVAlignTop = -4160
        xlVAlignCenter = -4108
        xlVAlignBottom = -4107
    End Enum

    Public Enum XlHAlign
        xlHAlignGeneral = 1
        xlHAlignLeft = -4131
        xlHAlignCenter = -4108
        xlHAlignRight = -4152
    End Enum

    Public Enum Constants
        xlNone = -4142
        xlAutomatic = -4105
    End Enum

End Namespace

Namespace Microsoft.Office.Core

    Public Enum MsoThemeColorSchemeIndex
        msoThemeDark1 = 1
        msoThemeLight1 = 2
        msoThemeDark2 = 3
        msoThemeLight2 = 4
        msoThemeAccent1 = 5
        msoThemeAccent2 = 6
        msoThemeAccent3 = 7
        msoThemeAccent4 = 8
        msoThemeAccent5 = 9
        msoThemeAccent6 = 10
        msoThemeHyperlink = 11
        msoThemeFollowedHyperlink = 12
    End Enum

    Public Class ThemeColor
        ''' <summary>The colour as an OLE colour (red in the low byte).</summary>
        Public Property RGB As Integer
    End Class

    ''' <summary>The colours of a workbook's theme; Office's default theme unless changed.</summary>
    Public Class ThemeColorScheme
        ''' <summary>
        ''' Every workbook starts from the same fixed list of twelve colours, unlike Excel, which
        ''' reads them from the theme the workbook carries. An index outside 1 to 12 throws
        ''' IndexOutOfRangeException here.
        ''' </summary>
        Private ReadOnly schemeColors As ThemeColor() =
            {&H0, &HFFFFFF, &H7D491F, &HE1ECEE, &HBD814F, &H4D50C0, &H59BB9B, &HA26480, &HC6AC4B, &H4696F7, &HFF0000, &H800080}.
            Select(Function(c) New ThemeColor With {.RGB = c}).ToArray()

        Default Public ReadOnly Property Colors(Index As MsoThemeColorSchemeIndex) As ThemeColor
            Get
                Return schemeColors(Index - 1)
            End Get
        End Property
    End Class

    Public Class OfficeTheme
        Public ReadOnly Property ThemeColorScheme As New ThemeColorScheme
    End Class

End Namespace
