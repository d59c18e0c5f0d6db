Imports Microsoft.Office.Core

''' <summary>
''' Excel helpers of the add-in.
''' </summary>
Module modExcel

    ''' <summary>
    ''' Fills arrTColors(theme, shade) from the active workbook's theme. The theme is numbered as
    ''' Excel numbers ThemeColor (1 background 1, 2 text 1, 3 background 2, 4 text 2, 5 to 10
    ''' accent 1 to 6); shade 1 is the colour itself, shades 2 to 6 are the tints Excel's colour
    ''' picker offers for it (lighter 80/60/40 %, darker 25/50 %; for a very dark colour lighter
    ''' 50/35/25/15/5 %, for a very light one darker 5/15/25/35/50 %). Each theme also gets a swatch
    ''' in ilXlColors under "Idx_" and its colour.
    ''' </summary>
    Public Sub GetThemeColors()

        Dim scheme As ThemeColorScheme
        ' Excel's ThemeColor 1 to 4 are the scheme's dark and light colours with each pair swapped.
        Dim schemeIndex() As Integer = {0, 2, 1, 4, 3, 5, 6, 7, 8, 9, 10}
        Dim tints() As Double
        Dim baseHSL As tHSL, shadeHSL As tHSL, shadeRGB As tRGB
        Dim intRed As Integer, intGreen As Integer, intBlue As Integer
        Dim idx As Integer, shade As Integer

        If gobjExcel Is Nothing OrElse gobjExcel.ActiveWorkbook Is Nothing Then Exit Sub
        scheme = gobjExcel.ActiveWorkbook.Theme.ThemeColorScheme

        For idx = 1 To 10
            Integer2RGB(scheme.Colors(CType(schemeIndex(idx), MsoThemeColorSchemeIndex)).RGB, intRed, intGreen, intBlue)
            baseHSL = RGB2HSL(New tRGB With {.R = intRed / 255, .G = intGreen / 255, .B = intBlue / 255})

            If baseHSL.L < 0.2 Then
                tints = {0, 0.5, 0.35, 0.25, 0.15, 0.05}
            ElseIf baseHSL.L > 0.8 Then
                tints = {0, -0.05, -0.15, -0.25, -0.35, -0.5}
            Else
                tints = {0, 0.8, 0.6, 0.4, -0.25, -0.5}
            End If

            For shade = 1 To 6
                shadeHSL = baseHSL
                ' Excel tints in HSL: lighter moves the lightness toward 1, darker toward 0.
                If tints(shade - 1) > 0 Then
                    shadeHSL.L = baseHSL.L * (1 - tints(shade - 1)) + tints(shade - 1)
                Else
                    shadeHSL.L = baseHSL.L * (1 + tints(shade - 1))
                End If
                With arrTColors(idx, shade)
                    If shade = 1 Then
                        .clrRGB = RGB(intRed, intGreen, intBlue)
                    Else
                        shadeRGB = HSL2RGB(shadeHSL)
                        .clrRGB = RGB(CInt(shadeRGB.R * 255), CInt(shadeRGB.G * 255), CInt(shadeRGB.B * 255))
                    End If
                    .H = CInt(shadeHSL.H)
                    .S = CInt(shadeHSL.S * 240)
                    .L = CInt(shadeHSL.L * 240)
                    .TC = idx
                    .TS = tints(shade - 1)
                End With
            Next shade

            Dim strKey As String = "Idx_" & arrTColors(idx, 1).clrRGB
            If Not ilXlColors.Images.ContainsKey(strKey) Then
                Dim bmpSwatch As New Bitmap(16, 16)
                Using grafik As Graphics = Graphics.FromImage(bmpSwatch)
                    grafik.Clear(ColorTranslator.FromOle(arrTColors(idx, 1).clrRGB))
                    grafik.DrawRectangle(Pens.Black, 0, 0, 15, 15)
                End Using
                ilXlColors.Images.Add(strKey, bmpSwatch)
            End If
        Next idx

    End Sub

End Module
