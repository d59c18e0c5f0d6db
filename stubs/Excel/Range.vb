' Stand-in for Excel's object model: a range of cells of a worksheet and the formats it sets on
' them (font, fill, gradient, borders, alignment, names, comments). Reading a property reads the
' range's first cell; setting it sets every cell of the range.

Imports System.Drawing

Namespace Microsoft.Office.Interop.Excel

    Public Class Range
        Implements IEnumerable

        Friend Sub New(sheet As Worksheet, row As Integer, column As Integer, lastRow As Integer, lastColumn As Integer)
            Worksheet = sheet
            Me.Row = row
            Me.Column = column
            Me.LastRow = lastRow
            Me.LastColumn = lastColumn
        End Sub

        Public ReadOnly Property Worksheet As Worksheet
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Friend ReadOnly LastRow As Integer, LastColumn As Integer
        ''' <summary>The range stands for whole columns (Columns): an index picks a column.</summary>
        Friend IsColumns As Boolean

        ''' <summary>A range by address such as "B3", "A1:L1" or "A:A".</summary>
        Friend Shared Function Parse(sheet As Worksheet, address As String) As Range
            Dim parts = address.Replace("$", "").ToUpperInvariant().Split(":"c)
            Dim first = ParseCell(parts(0)), last = ParseCell(parts(parts.Length - 1))
            If first.Item1 = 0 Then Return New Range(sheet, 1, first.Item2, 1048576, last.Item2)
            Return New Range(sheet, first.Item1, first.Item2, last.Item1, last.Item2)
        End Function

        Private Shared Function ParseCell(text As String) As Tuple(Of Integer, Integer)
            Dim column = 0, i = 0
            Do While i < text.Length AndAlso Char.IsLetter(text(i))
                column = column * 26 + (AscW(text(i)) - AscW("A"c) + 1)
                i += 1
            Loop
            Return Tuple.Create(If(i < text.Length, CInt(text.Substring(i)), 0), column)
        End Function

        Friend Shared Function ColumnName(column As Integer) As String
            Dim name = ""
            Do While column > 0
                name = ChrW(AscW("A"c) + (column - 1) Mod 26) & name
                column = (column - 1) \ 26
            Loop
            Return name
        End Function

        ''' <summary>The address, such as "B3" or "A1:L1".</summary>
        Public ReadOnly Property Address As String
            Get
                ' Excel gives absolute addresses such as "$B$3" by default, and "$A:$A" for whole
                ' columns; this stub gives "B3" and "A1:A1048576".
                Dim first = ColumnName(Column) & Row
                Return If(LastRow = Row AndAlso LastColumn = Column, first, first & ":" & ColumnName(LastColumn) & LastRow)
            End Get
        End Property

        ''' <summary>A cell relative to the range's first cell, or a column of Columns.</summary>
        Default Public ReadOnly Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Range
            Get
                If IsColumns Then
                    Dim columns = If(TypeOf RowIndex Is String, Parse(Worksheet, CStr(RowIndex)), New Range(Worksheet, 1, CInt(RowIndex), 1048576, CInt(RowIndex)))
                    Return New Range(Worksheet, 1, columns.Column, 1048576, columns.LastColumn)
                End If
                Dim r = Row + CInt(RowIndex) - 1, c = Column + If(ColumnIndex Is Nothing, 0, CInt(ColumnIndex) - 1)
                Return New Range(Worksheet, r, c, r, c)
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>The cells of the range that hold anything, row by row (all of them for a small range).</summary>
        Friend Function CellKeys(Optional onlyUsed As Boolean = False) As IEnumerable(Of Tuple(Of Integer, Integer))
            ' Past 100000 cells, only cells already stored are visited, so formats set on a huge
            ' range miss its empty cells; Excel formats all of them.
            If onlyUsed OrElse CLng(LastRow - Row + 1) * (LastColumn - Column + 1) > 100000 Then
                Return Worksheet.Cells_.Keys.Where(Function(k) k.Item1 >= Row AndAlso k.Item1 <= LastRow AndAlso k.Item2 >= Column AndAlso k.Item2 <= LastColumn).
                    OrderBy(Function(k) k.Item1).ThenBy(Function(k) k.Item2).ToList()
            End If
            Return (From r In Enumerable.Range(Row, LastRow - Row + 1) From c In Enumerable.Range(Column, LastColumn - Column + 1) Select Tuple.Create(r, c)).ToList()
        End Function

        ''' <summary>Sets something on every cell of the range (on the used ones of a huge range).</summary>
        Friend Sub ForEachCell(action As Action(Of CellData))
            For Each key In CellKeys()
                action(Worksheet.Cell(key.Item1, key.Item2))
            Next
        End Sub

        Friend ReadOnly Property First As CellData
            Get
                Return If(Worksheet.Cell(Row, Column, False), Worksheet.Blank)
            End Get
        End Property

        ''' <summary>The range covers the whole sheet (Cells).</summary>
        Friend ReadOnly Property IsWholeSheet As Boolean
            Get
                Return Row = 1 AndAlso Column = 1 AndAlso LastRow = 1048576 AndAlso LastColumn = 16384
            End Get
        End Property

        ''' <summary>Each cell of the range as a range of its own.</summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return CellKeys().Select(Function(k) New Range(Worksheet, k.Item1, k.Item2, k.Item1, k.Item2)).GetEnumerator()
        End Function

        Public Property Value As Object
            Get
                ' On a range of several cells, Excel returns a two-dimensional array of values;
                ' this stub returns only the first cell's value.
                Return First.Value
            End Get
            Set(value As Object)
                ' An array given to Excel fills the range element by element; here the same object
                ' goes into every cell.
                ForEachCell(Sub(c) c.Value = value)
            End Set
        End Property

        ''' <summary>
        ''' Excel's Text is read-only and gives the cell's formatted display text; here setting it
        ''' sets Value, and reading it gives the value unformatted.
        ''' </summary>
        Public Property Text As Object
            Get
                Return If(Value Is Nothing, "", CStr(Value))
            End Get
            Set(value As Object)
                Me.Value = value
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me)
            End Get
        End Property

        Public ReadOnly Property Borders(Index As XlBordersIndex) As Border
            Get
                Return New Border(Me, Index)
            End Get
        End Property

        Public Function Offset(Optional RowOffset As Object = 0, Optional ColumnOffset As Object = 0) As Range
            Return New Range(Worksheet, Row + CInt(RowOffset), Column + CInt(ColumnOffset), LastRow + CInt(RowOffset), LastColumn + CInt(ColumnOffset))
        End Function

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Worksheet, 1, Column, 1048576, LastColumn)
            End Get
        End Property

        Public Property RowHeight As Object
            Get
                Dim height As Double = 15
                Worksheet.RowHeights.TryGetValue(Row, height)
                Return height
            End Get
            Set(value As Object)
                ' Only up to 10001 rows get the height here, and only up to 1001 columns the width
                ' below, while Excel sets every row or column of the range.
                For r = Row To Math.Min(LastRow, Row + 10000)
                    Worksheet.RowHeights(r) = CDbl(value)
                Next
            End Set
        End Property

        Public Property ColumnWidth As Object
            Get
                Dim width As Double = 10.71
                Worksheet.ColumnWidths.TryGetValue(Column, width)
                Return width
            End Get
            Set(value As Object)
                For c = Column To Math.Min(LastColumn, Column + 1000)
                    Worksheet.ColumnWidths(c) = CDbl(value)
                Next
            End Set
        End Property

        ''' <summary>Fits each column of the range to its longest text.</summary>
        Public Sub AutoFit()
            ' Excel measures the rendered text in its font; here the width is the character count
            ' of the longest value in any row of the column, plus one, and at least 2.
            For c = Column To Math.Min(LastColumn, Column + 1000)
                Dim column = c
                Dim longest = Worksheet.Cells_.Where(Function(kv) kv.Key.Item2 = column AndAlso kv.Value.Value IsNot Nothing).
                    Select(Function(kv) CStr(kv.Value.Value).Length).DefaultIfEmpty(0).Max()
                Worksheet.ColumnWidths(c) = Math.Max(2, longest + 1)
            Next
        End Sub

        Public Property HorizontalAlignment As Object
            Get
                Return First.HorizontalAlignment
            End Get
            Set(value As Object)
                ForEachCell(Sub(c) c.HorizontalAlignment = value)
            End Set
        End Property

        Public Property VerticalAlignment As Object
            Get
                Return First.VerticalAlignment
            End Get
            Set(value As Object)
                ForEachCell(Sub(c) c.VerticalAlignment = value)
            End Set
        End Property

        Public Property WrapText As Object
            Get
                Return First.WrapText
            End Get
            Set(value As Object)
                ForEachCell(Sub(c) c.WrapText = CBool(value))
            End Set
        End Property

        Public Property Orientation As Object
            Get
                Return First.Orientation
            End Get
            Set(value As Object)
                ForEachCell(Sub(c) c.Orientation = value)
            End Set
        End Property

        ''' <summary>
        ''' Across is ignored: Excel merges each row separately when it is True, but this stub
        ''' always records one merged area.
        ''' </summary>
        Public Sub Merge(Optional Across As Object = Nothing)
            Worksheet.MergedAreas.Add(Address)
        End Sub

        ''' <summary>Setting it gives the range a name in the workbook; reading it gives that name.</summary>
        Public Property Name As Object
            Get
                ' Excel's Name gives a Name object and fails where the range has none; this stub
                ' gives the name's text, or Nothing.
                Dim target = Worksheet.Name & "!" & Address
                Return Worksheet.Parent.Names.FirstOrDefault(Function(n) n.Value = target).Key
            End Get
            Set(value As Object)
                Worksheet.Parent.Names(CStr(value)) = Worksheet.Name & "!" & Address
            End Set
        End Property

        Public Sub [Select]()
            Worksheet.Select()
            Worksheet.Selection = Me
        End Sub

        Public Function Characters(Optional Start As Object = Nothing, Optional Length As Object = Nothing) As Characters
            Return New Characters(Me, If(Start Is Nothing, 1, CInt(Start)), If(Length Is Nothing, -1, CInt(Length)))
        End Function

        Public Function AddComment(Optional Text As Object = Nothing) As Comment
            ' Excel fails when the cell already has a comment; this stub replaces it.
            Dim note As New Comment With {.Content = If(Text Is Nothing OrElse TypeOf Text Is System.Reflection.Missing, "", CStr(Text))}
            Worksheet.Cell(Row, Column).Comment = note
            Return note
        End Function

        Public ReadOnly Property Comment As Comment
            Get
                Return First.Comment
            End Get
        End Property
    End Class

    Public Class Font
        Private ReadOnly range As Range

        Friend Sub New(range As Range)
            Me.range = range
        End Sub

        Public Property Name As Object
            Get
                Return range.First.FontName
            End Get
            Set(value As Object)
                If CStr(value) = "" Then Throw New ArgumentException("Die Name-Eigenschaft des Font-Objektes kann nicht festgelegt werden.")
                range.ForEachCell(Sub(c) c.FontName = CStr(value))
                If range.IsWholeSheet Then range.Worksheet.Blank.FontName = CStr(value)
            End Set
        End Property

        Public Property Size As Object
            Get
                Return range.First.FontSize
            End Get
            Set(value As Object)
                If CDbl(value) <= 0 Then Throw New ArgumentException("Die Size-Eigenschaft des Font-Objektes kann nicht festgelegt werden.")
                range.ForEachCell(Sub(c) c.FontSize = CDbl(value))
                If range.IsWholeSheet Then range.Worksheet.Blank.FontSize = CDbl(value)
            End Set
        End Property

        Public Property Bold As Object
            Get
                Return range.First.Bold
            End Get
            Set(value As Object)
                range.ForEachCell(Sub(c) c.Bold = CBool(value))
            End Set
        End Property

        Public Property Italic As Object
            Get
                Return range.First.Italic
            End Get
            Set(value As Object)
                range.ForEachCell(Sub(c) c.Italic = CBool(value))
            End Set
        End Property

        Public Property Underline As Object
            Get
                Return range.First.Underline
            End Get
            Set(value As Object)
                range.ForEachCell(Sub(c) c.Underline = value)
            End Set
        End Property

        ''' <summary>The colour as an OLE colour.</summary>
        Public Property Color As Object
            Get
                Return range.First.FontColor
            End Get
            Set(value As Object)
                range.ForEachCell(Sub(c) c.FontColor = CInt(value))
            End Set
        End Property

        Public Property FontStyle As Object
            Get
                Return If(range.First.FontStyle, If(range.First.Bold, "Fett", "Standard"))
            End Get
            Set(value As Object)
                range.ForEachCell(Sub(c) c.FontStyle = CStr(value))
            End Set
        End Property
    End Class

    ''' <summary>Part of a cell's text with its own font (size and style).</summary>
    Public Class Characters
        Private ReadOnly range As Range
        Private ReadOnly start As Integer, length As Integer

        Friend Sub New(range As Range, start As Integer, length As Integer)
            Me.range = range
            Me.start = start
            Me.length = length
        End Sub

        Public ReadOnly Property Font As CharactersFont
            Get
                Return New CharactersFont(range, start, length)
            End Get
        End Property
    End Class

    Public Class CharactersFont
        Private ReadOnly range As Range
        Private ReadOnly start As Integer, length As Integer

        Friend Sub New(range As Range, start As Integer, length As Integer)
            Me.range = range
            Me.start = start
            Me.length = length
        End Sub

        Private Function Run() As Tuple(Of Integer, Integer, Double, String)
            Return range.First.Runs.LastOrDefault(Function(r) r.Item1 = start AndAlso r.Item2 = length)
        End Function

        Private Sub SetRun(size As Double?, style As String)
            Dim cell = range.Worksheet.Cell(range.Row, range.Column)
            Dim old = Run()
            cell.Runs.Remove(old)
            cell.Runs.Add(Tuple.Create(start, length, If(size, If(old Is Nothing, cell.FontSize, old.Item3)), If(style, old?.Item4)))
        End Sub

        Public Property Size As Object
            Get
                Return If(Run()?.Item3, range.First.FontSize)
            End Get
            Set(value As Object)
                SetRun(CDbl(value), Nothing)
            End Set
        End Property

        Public Property FontStyle As Object
            Get
                Return If(Run()?.Item4, "Standard")
            End Get
            Set(value As Object)
                SetRun(Nothing, CStr(value))
            End Set
        End Property
    End Class

    ''' <summary>A cell's fill: a colour, or a linear gradient between theme colours.</summary>
    Public Class Interior
        Private ReadOnly range As Range

        Friend Sub New(range As Range)
            Me.range = range
        End Sub

        ''' <summary>The fill colour as an OLE colour; white where the cell has none.</summary>
        Public Property Color As Object
            Get
                Return If(range.First.FillColor < 0, &HFFFFFF, range.First.FillColor)
            End Get
            Set(value As Object)
                range.ForEachCell(Sub(c)
                                      c.FillColor = CInt(value)
                                      If c.Pattern = XlPattern.xlPatternNone OrElse c.Pattern = XlPattern.xlPatternLinearGradient Then c.Pattern = XlPattern.xlPatternSolid
                                      c.Gradient = Nothing
                                  End Sub)
            End Set
        End Property

        ''' <summary>None where the cell has no fill; else the automatic index.</summary>
        Public Property ColorIndex As Object
            Get
                ' Excel gives the fill's real colour index; here any filled cell reads as
                ' automatic, and the setter below ignores every value but none.
                Return If(range.First.Pattern = XlPattern.xlPatternNone, XlColorIndex.xlColorIndexNone, XlColorIndex.xlColorIndexAutomatic)
            End Get
            Set(value As Object)
                If CInt(value) = XlColorIndex.xlColorIndexNone Then
                    range.ForEachCell(Sub(c)
                                          c.FillColor = -1
                                          c.Pattern = XlPattern.xlPatternNone
                                          c.Gradient = Nothing
                                      End Sub)
                End If
            End Set
        End Property

        Public Property Pattern As Object
            Get
                Return range.First.Pattern
            End Get
            Set(value As Object)
                range.ForEachCell(Sub(c)
                                      c.Pattern = CInt(value)
                                      If c.Pattern = XlPattern.xlPatternLinearGradient AndAlso c.Gradient Is Nothing Then c.Gradient = New LinearGradient
                                  End Sub)
            End Set
        End Property

        Public Property PatternColorIndex As Object
            Get
                Return range.First.PatternColorIndex
            End Get
            Set(value As Object)
                range.ForEachCell(Sub(c) c.PatternColorIndex = CInt(value))
            End Set
        End Property

        ''' <summary>The gradient of the range's cells: the first cell's, which every cell of the range then shares.</summary>
        Public ReadOnly Property Gradient As LinearGradient
            Get
                ' Reading Gradient in Excel changes no cell; here it gives every cell of the range
                ' the first cell's gradient, or a new one.
                Dim shared_ = If(range.First.Gradient, New LinearGradient)
                range.ForEachCell(Sub(c) c.Gradient = shared_)
                Return shared_
            End Get
        End Property
    End Class

    Public Class LinearGradient
        Public Property Degree As Double
        Public ReadOnly Property ColorStops As New ColorStops
    End Class

    Public Class ColorStops
        Implements IEnumerable
        Private ReadOnly stops As New List(Of ColorStop)

        Public Function Add(Position As Double) As ColorStop
            Dim stop_ As New ColorStop With {.Position = Position}
            stops.Add(stop_)
            Return stop_
        End Function

        Public Sub Clear()
            stops.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return stops.Count
            End Get
        End Property

        ''' <summary>A stop by its number, from 1.</summary>
        Default Public ReadOnly Property Item(Index As Object) As ColorStop
            Get
                Return stops(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return stops.GetEnumerator()
        End Function
    End Class

    Public Class ColorStop
        Public Property Position As Double
        ''' <summary>A theme colour by Excel's number (1 = background 1, 2 = text 1, ..., 5 to 10 = accents).</summary>
        Public Property ThemeColor As Integer
        Public Property TintAndShade As Double
        Public Property Color As Integer
    End Class

    ''' <summary>What one side of a cell's border is.</summary>
    Public Class BorderData
        Public LineStyle As Integer = XlLineStyle.xlLineStyleNone
        Public Weight As Integer = XlBorderWeight.xlThin
        Public ColorIndex As Integer = XlColorIndex.xlColorIndexAutomatic
    End Class

    ''' <summary>One edge of a range (or its inside lines); setting a property sets the cells along it.</summary>
    Public Class Border
        Private ReadOnly range As Range
        Private ReadOnly index As XlBordersIndex

        Friend Sub New(range As Range, index As XlBordersIndex)
            Me.range = range
            Me.index = index
        End Sub

        Private Iterator Function Sides() As IEnumerable(Of BorderData)
            For Each key In range.CellKeys()
                Dim r = key.Item1, c = key.Item2
                Dim side = index
                Select Case index
                    Case XlBordersIndex.xlEdgeLeft
                        If c <> range.Column Then Continue For
                    Case XlBordersIndex.xlEdgeRight
                        If c <> range.LastColumn Then Continue For
                    Case XlBordersIndex.xlEdgeTop
                        If r <> range.Row Then Continue For
                    Case XlBordersIndex.xlEdgeBottom
                        If r <> range.LastRow Then Continue For
                    Case XlBordersIndex.xlInsideVertical
                        If c = range.LastColumn Then Continue For
                        side = XlBordersIndex.xlEdgeRight
                    ' Excel's diagonal borders also land here, and this stub draws them as inside
                    ' horizontal lines.
                    Case Else
                        If r = range.LastRow Then Continue For
                        side = XlBordersIndex.xlEdgeBottom
                End Select
                Dim cell = range.Worksheet.Cell(r, c)
                If Not cell.Borders.ContainsKey(side) Then cell.Borders(side) = New BorderData
                Yield cell.Borders(side)
            Next
        End Function

        Private Function FirstSide() As BorderData
            Return If(Sides().FirstOrDefault(), New BorderData)
        End Function

        Public Property LineStyle As Object
            Get
                Return FirstSide().LineStyle
            End Get
            Set(value As Object)
                For Each b In Sides()
                    b.LineStyle = CInt(value)
                Next
            End Set
        End Property

        Public Property Weight As Object
            Get
                Return FirstSide().Weight
            End Get
            Set(value As Object)
                For Each b In Sides()
                    b.Weight = CInt(value)
                Next
            End Set
        End Property

        Public Property ColorIndex As Object
            Get
                Return FirstSide().ColorIndex
            End Get
            Set(value As Object)
                For Each b In Sides()
                    b.ColorIndex = CInt(value)
                Next
            End Set
        End Property

        Public Property TintAndShade As Object
    End Class

    Public Class Comment
        Friend Content As String
        Public Property Visible As Boolean = True
        Public ReadOnly Property Shape As New Shape

        ''' <summary>Reads the comment's text; given a text, replaces it.</summary>
        Public Function Text(Optional Text_ As Object = Nothing, Optional Start As Object = Nothing, Optional Overwrite As Object = Nothing) As String
            ' Start and Overwrite are ignored and the whole text is replaced, whereas Excel uses
            ' them to place the new text at a character position.
            If Text_ IsNot Nothing AndAlso TypeOf Text_ IsNot System.Reflection.Missing Then Content = CStr(Text_)
            Return Content
        End Function
    End Class

    Public Class Shape
        Public Property Width As Single = 96
        Public Property Height As Single = 56
    End Class

End Namespace
