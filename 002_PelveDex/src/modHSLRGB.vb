''' <summary>
''' Converts colors between a packed Integer, RGB and HSL. RGB2HSL and HSL2RGB take channels,
''' saturation and lightness as doubles from 0 to 1 and hue in degrees, and both rely on the private
''' MinD and MaxD helpers. Integer2RGB unpacks a packed color into channels from 0 to 255.
''' </summary>
Module modHSLRGB

' ================================================================================================
'  Constants & Variables
' ================================================================================================

'--- Sub Types --------------------------------------------------------------
    Public Structure tRGB
        Public R As Double
        Public G As Double
        Public B As Double
    End Structure

    Public Structure tHSL
        Public H As Double
        Public S As Double
        Public L As Double
    End Structure

' ================================================================================================
'  External API Declarations
' ================================================================================================

    '--- declare ok for 64 bit too
    Public Declare Function ColorRGBToHLS Lib "shlwapi.dll" ( _
                ByVal clrRGB As Integer, _
                ByRef pwHue As Integer, _
                ByRef pwLuminance As Integer, _
                ByRef pwSaturation As Integer) As Integer

    Public Declare Function ColorHLSToRGB Lib "shlwapi.dll" ( _
                ByVal wHue As Integer, _
                ByVal wLuminance As Integer, _
                ByVal wSaturation As Integer) As Integer

' ================================================================================================
'  Converting colors as Integer to RGB
' ================================================================================================
Public Sub Integer2RGB(ByVal lngColor As Integer, _
            ByRef intRed As Integer, ByRef intGreen As Integer, ByRef intBlue As Integer)
    
    On Error Resume Next
    
    ' Red is the lowest byte, then green, then blue: 3368601 (&H336699) gives red 153, green 102
    ' and blue 51.
    intRed = lngColor Mod 256
    lngColor = lngColor \ 256
    intGreen = lngColor Mod 256
    lngColor = lngColor \ 256
    intBlue = lngColor Mod 256

End Sub

Public Function RGB2HSL(ByRef dataRGB As tRGB) As tHSL

    Dim MinRGB As Double
    Dim MaxRGB As Double
    Dim Delta As Double
    Dim dataHSL As tHSL

    '--- Find min and max of R, G, and B
    MinRGB = MinD(dataRGB.R, MinD(dataRGB.G, dataRGB.B))
    MaxRGB = MaxD(dataRGB.R, MaxD(dataRGB.G, dataRGB.B))

    Delta = MaxRGB - MinRGB

    '--- Calculate L (Luminosity, i.e. lightness)
    dataHSL.L = (MinRGB + MaxRGB) / 2.0

    '--- Calculate S (Saturation)
    dataHSL.S = 0
    
    ' At L = 0 or 1 the color is black or white and saturation stays 0, which also keeps both
    ' divisions below away from zero.
    If ((dataHSL.L > 0) And (dataHSL.L < 1)) Then
        If (dataHSL.L < 0.5) Then
            dataHSL.S = (Delta / (2.0 * dataHSL.L))
        Else
            dataHSL.S = (Delta / (2.0 - (2.0 * dataHSL.L)))
        End If
    End If
        
    '--- Calculate H (Hue)
    dataHSL.H = 0.0
        
    If (Delta > 0) Then
        ' The <> tests pick a single branch when two channels share the maximum. For R = B = 1 and
        ' G = 0 only this branch runs and gives -1, so magenta comes out as -60 degrees rather
        ' than 300.
        If ((MaxRGB = dataRGB.R) And (MaxRGB <> dataRGB.G)) Then
            dataHSL.H = dataHSL.H + ((dataRGB.G - dataRGB.B) / Delta)
        End If
        If ((MaxRGB = dataRGB.G) And (MaxRGB <> dataRGB.B)) Then
            dataHSL.H = dataHSL.H + (2.0 + ((dataRGB.B - dataRGB.R) / Delta))
        End If
        If ((MaxRGB = dataRGB.B) And (MaxRGB <> dataRGB.R)) Then
            dataHSL.H = dataHSL.H + (4.0 + ((dataRGB.R - dataRGB.G) / Delta))
        End If
        ' Example: R 1, G 0.5 and B 0 give L 0.5, S 1 and H = 0.5 * 60 = 30.
        dataHSL.H = (dataHSL.H * 60)
    End If
    
    '--- Return Data
    RGB2HSL = dataHSL

End Function

''' <summary>
''' c1 is passed ByRef, so the hue wrapping below also changes the caller's value.
''' </summary>
Public Function HSL2RGB(ByRef c1 As tHSL) As tRGB
        
    Dim c2 As tRGB
    Dim c3 As tRGB
    Dim c4 As tRGB

    While (c1.H < 0)
        c1.H = c1.H + 360
    End While
    
    While (c1.H > 360)
        c1.H = c1.H - 360
    End While
    
    ' Each channel gets a triangular weight over the hue circle, capped at 1 below; for H 30, R is
    ' 1.5 capped to 1, G is 0.5 and B is 0.
    If (c1.H < 120) Then
        c2.R = ((120 - c1.H) / 60.0)
        c2.G = (c1.H / 60.0)
        c2.B = 0
    ElseIf (c1.H < 240) Then
        c2.R = 0
        c2.G = ((240 - c1.H) / 60.0)
        c2.B = ((c1.H - 120) / 60.0)
    Else
        c2.R = ((c1.H - 240) / 60.0)
        c2.G = 0
        c2.B = ((360 - c1.H) / 60.0)
    End If
    c2.R = MinD(c2.R, 1)
    c2.G = MinD(c2.G, 1)
    c2.B = MinD(c2.B, 1)

    ' Saturation spreads the weights around 1: with S 1 the example becomes 2, 1, 0, and with S 0
    ' every channel is 1, which gives a gray.
    c3.R = ((2 * c1.S * c2.R) + (1 - c1.S))
    c3.G = ((2 * c1.S * c2.G) + (1 - c1.S))
    c3.B = ((2 * c1.S * c2.B) + (1 - c1.S))
        
    ' Lightness then scales toward black below 0.5 and blends toward white above it; at L 0.5 the
    ' example gives 1, 0.5, 0, which matches the RGB2HSL example.
    If (c1.L < 0.5) Then
        c4.R = (c1.L * c3.R)
        c4.G = (c1.L * c3.G)
        c4.B = (c1.L * c3.B)
    Else
        c4.R = (((1 - c1.L) * c3.R) + ((2 * c1.L) - 1))
        c4.G = (((1 - c1.L) * c3.G) + ((2 * c1.L) - 1))
        c4.B = (((1 - c1.L) * c3.B) + ((2 * c1.L) - 1))
    End If
    
    '--- Return Data
    HSL2RGB = c4
    
End Function
''' <summary>
''' On a tie, MinD and MaxD both return inB.
''' </summary>
Private Function MinD(ByVal inA As Double, ByVal inB As Double) As Double
    If (inA < inB) Then
        MinD = inA
    Else
        MinD = inB
    End If
End Function
    
Private Function MaxD(ByVal inA As Double, ByVal inB As Double) As Double
    If (inA > inB) Then
        MaxD = inA
    Else
        MaxD = inB
    End If
End Function

End Module
