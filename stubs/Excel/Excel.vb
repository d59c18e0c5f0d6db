' Stand-in for Excel's object model (namespace Microsoft.Office.Interop.Excel): an in-memory
' workbook of sheets and cells with value, font, fill, borders, names and comments, and the
' application around it, with only the members the PelveDex code calls.

Imports System.Drawing
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.Excel

    Public Interface _Application
    End Interface

    ''' <summary>An add-in the application has loaded (listed by the add-in's options page).</summary>
    Public Class COMAddIn
        Public Property Description As String
        Public Property ProgId As String
        Public Property Connect As Boolean
    End Class

    <ProgId("Excel.Application")>
    Public Class Application
        Implements _Application

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks As Workbooks
        Public ReadOnly Property COMAddIns As New List(Of COMAddIn)
        Public Property ScreenUpdating As Boolean = True
        Public Property DisplayAlerts As Boolean = True
        ''' <summary>
        ''' Version and Name are fixed at 14.0 and Microsoft Excel unless a caller sets them,
        ''' whereas Excel reports its installed version and its own name.
        ''' </summary>
        Public Property Version As String = "14.0"
        Public Property Name As String = "Microsoft Excel"
        Public Property ActiveWorkbook As Workbook

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return ActiveWorkbook?.ActiveSheet
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As Window
            Get
                Return If(ActiveWorkbook Is Nothing, Nothing, New Window(ActiveWorkbook.ActiveSheet))
            End Get
        End Property

        ''' <summary>The selected range of the active sheet.</summary>
        Public ReadOnly Property Selection As Object
            Get
                Return ActiveWorkbook?.ActiveSheet.Selection
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return ActiveWorkbook.ActiveSheet.Cells
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return ActiveWorkbook.ActiveSheet.Columns
            End Get
        End Property

        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Return ActiveWorkbook.ActiveSheet.Range(Cell1, Cell2)
            End Get
        End Property

        ''' <summary>
        ''' Quit does nothing here, whereas Excel closes the application. The workbooks and sheets
        ''' stay in memory.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Implements IEnumerable
        Private ReadOnly app As Application
        Private ReadOnly books As New List(Of Workbook)

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return books.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Workbook
            Get
                Return books(CInt(Index) - 1)
            End Get
        End Property

        ''' <summary>A new workbook of one sheet, which becomes the active one.</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            ' Template is ignored. Each new workbook gets one blank sheet and the next name in the
            ' Mappe series, whatever the template would have given in Excel.
            Dim book As New Workbook(app, "Mappe" & (books.Count + 1))
            books.Add(book)
            app.ActiveWorkbook = book
            Return book
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return books.ToList().GetEnumerator()
        End Function
    End Class

    Public Class Workbook
        ''' <summary>
        ''' Indices 0 to 56 fit and every slot starts at 0 (black), unlike Excel, whose palette
        ''' holds 56 default colours and rejects index 0.
        ''' </summary>
        Private ReadOnly palette(56) As Integer

        Friend Sub New(app As Application, name As String)
            Application = app
            Me.Name = name
            Sheets = New Sheets(Me)
            Sheets.Add()
        End Sub

        Public ReadOnly Property Application As Application
        Public Property Name As String
        Public ReadOnly Property Sheets As Sheets
        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Sheets
            End Get
        End Property
        Public Property ProtectWindows As Boolean
        Public Property ProtectStructure As Boolean
        Public ReadOnly Property Theme As New OfficeTheme
        ''' <summary>The workbook's names: name, and the sheet and cell address it refers to.</summary>
        Public ReadOnly Property Names As New Dictionary(Of String, String)
        Public Property ActiveSheet As Worksheet

        ''' <summary>The workbook's colour palette (slots 1 to 56).</summary>
        Public Property Colors(Index As Object) As Integer
            Get
                Return palette(CInt(Index))
            End Get
            Set(value As Integer)
                palette(CInt(Index)) = value
            End Set
        End Property
    End Class

    Public Class Sheets
        Implements IEnumerable
        Private ReadOnly book As Workbook
        Friend ReadOnly List As New List(Of Worksheet)

        Friend Sub New(book As Workbook)
            Me.book = book
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ''' <summary>A sheet by its number (from 1) or its name.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                ' An unknown name throws InvalidOperationException from First, and a number out of
                ' range throws ArgumentOutOfRangeException, where Excel raises a COM error.
                If TypeOf Index Is String Then Return List.First(Function(s) s.Name = CStr(Index))
                Return List(CInt(Index) - 1)
            End Get
        End Property

        ''' <summary>A new sheet before or after the given one (else before the active one); it becomes active.</summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing,
                            Optional Count As Object = Nothing, Optional Type As Object = Nothing) As Worksheet
            ' Count and Type are ignored, so each call adds exactly one worksheet, where Excel
            ' adds Count sheets of the given type.
            If book.ProtectStructure Then Throw New InvalidOperationException("Die Arbeitsmappe ist geschützt.")
            Dim sheet As New Worksheet(book, NewName())
            If After IsNot Nothing Then
                List.Insert(List.IndexOf(CType(After, Worksheet)) + 1, sheet)
            ElseIf Before IsNot Nothing Then
                List.Insert(List.IndexOf(CType(Before, Worksheet)), sheet)
            ElseIf book.ActiveSheet IsNot Nothing Then
                List.Insert(List.IndexOf(book.ActiveSheet), sheet)
            Else
                List.Add(sheet)
            End If
            book.ActiveSheet = sheet
            Return sheet
        End Function

        Private Function NewName() As String
            Dim number = 1
            Do While List.Any(Function(s) s.Name = "Tabelle" & number)
                number += 1
            Loop
            Return "Tabelle" & number
        End Function

        ''' <summary>Enumerates a copy, so a sheet may be deleted while enumerating.</summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToList().GetEnumerator()
        End Function
    End Class

    Public Class Tab
        Public Property Color As Object = False
    End Class

    ''' <summary>A picture pasted onto a sheet.</summary>
    Public Class Picture
        Public Property TopLeftCell As String
        Public Property Image As Image
    End Class

    Public Class Hyperlink
        Public Property Address As String
        Public Property Anchor As String
        Public Property TextToDisplay As String
    End Class

    Public Class Hyperlinks
        Inherits List(Of Hyperlink)
        Private ReadOnly sheet As Worksheet

        Friend Sub New(sheet As Worksheet)
            Me.sheet = sheet
        End Sub

        ''' <summary>A link on the anchor range, which then shows TextToDisplay (else the address).</summary>
        Public Overloads Function Add(Anchor As Object, Address As String, Optional SubAddress As Object = Nothing,
                                      Optional ScreenTip As Object = Nothing, Optional TextToDisplay As Object = Nothing) As Hyperlink
            Dim cell = CType(Anchor, Range)
            ' SubAddress and ScreenTip are ignored, so the link keeps only its address and shown
            ' text. That text overwrites the anchor cell's value.
            Dim link As New Hyperlink With {.Address = Address, .Anchor = cell.Address, .TextToDisplay = If(CStr(TextToDisplay), Address)}
            cell.Value = link.TextToDisplay
            MyBase.Add(link)
            Return link
        End Function
    End Class

    ''' <summary>What a cell holds besides its value.</summary>
    Public Class CellData
        Public Value As Object
        Public FontName As String = "Calibri"
        Public FontSize As Double = 11
        Public Bold, Italic As Boolean
        Public Underline As Object = False
        Public FontColor As Integer
        Public FontStyle As String
        ''' <summary>Runs of characters with their own font: start, length, size, style.</summary>
        Public ReadOnly Runs As New List(Of Tuple(Of Integer, Integer, Double, String))
        Public FillColor As Integer = -1
        Public Pattern As Integer = XlPattern.xlPatternNone
        Public PatternColorIndex As Integer = XlColorIndex.xlColorIndexAutomatic
        Public Gradient As LinearGradient
        Public ReadOnly Borders As New Dictionary(Of Integer, BorderData)
        Public HorizontalAlignment As Object = XlHAlign.xlHAlignGeneral
        Public VerticalAlignment As Object = XlVAlign.xlVAlignBottom
        Public WrapText As Boolean
        Public Orientation As Object = 0
        Public Comment As Comment
    End Class

    Public Class Worksheet
        Friend ReadOnly Cells_ As New Dictionary(Of Tuple(Of Integer, Integer), CellData)
        Friend ReadOnly RowHeights As New Dictionary(Of Integer, Double)
        Friend ReadOnly ColumnWidths As New Dictionary(Of Integer, Double)
        Friend Selection As Range
        ''' <summary>What a new cell starts with: the sheet's default font, which a font name or size set on the whole sheet changes.</summary>
        Friend ReadOnly Blank As New CellData

        Friend Sub New(book As Workbook, name As String)
            Parent = book
            Me.Name = name
            Hyperlinks = New Hyperlinks(Me)
            Selection = New Range(Me, 1, 1, 1, 1)
        End Sub

        Public ReadOnly Property Parent As Workbook
        Public Property Name As String
        Public ReadOnly Property Tab As New Tab
        Public ReadOnly Property Hyperlinks As Hyperlinks
        Public ReadOnly Property Pictures As New List(Of Picture)
        ''' <summary>Merged areas, as addresses.</summary>
        Public ReadOnly Property MergedAreas As New List(Of String)
        ''' <summary>The frozen panes of the sheet's window (see Window).</summary>
        Public Property SplitRow As Integer
        Public Property SplitColumn As Integer
        Public Property FreezePanes As Boolean
        Public Property DisplayHeadings As Boolean = True

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, 1048576, 16384)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 1, 1, 1048576, 16384) With {.IsColumns = True}
            End Get
        End Property

        ''' <summary>A range by address ("A1", "A1:L1") or from one cell or range to another.</summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim first = If(TypeOf Cell1 Is Range, CType(Cell1, Range), Excel.Range.Parse(Me, CStr(Cell1)))
                If Cell2 Is Nothing Then Return first
                Dim last = If(TypeOf Cell2 Is Range, CType(Cell2, Range), Excel.Range.Parse(Me, CStr(Cell2)))
                Return New Range(Me, Math.Min(first.Row, last.Row), Math.Min(first.Column, last.Column),
                                 Math.Max(first.LastRow, last.LastRow), Math.Max(first.LastColumn, last.LastColumn))
            End Get
        End Property

        ''' <summary>The range from the first to the last cell that holds a value or a format.</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                ' A cell counts once it has an entry, whether or not it holds a value or a format.
                ' Cell adds such an entry whenever it is called with create left True.
                If Cells_.Count = 0 Then Return New Range(Me, 1, 1, 1, 1)
                Return New Range(Me, Cells_.Keys.Min(Function(k) k.Item1), Cells_.Keys.Min(Function(k) k.Item2),
                                 Cells_.Keys.Max(Function(k) k.Item1), Cells_.Keys.Max(Function(k) k.Item2))
            End Get
        End Property

        Public Sub [Select](Optional Replace As Object = Nothing)
            Parent.ActiveSheet = Me
            Parent.Application.ActiveWorkbook = Parent
        End Sub

        ''' <summary>Removes the sheet; the one after it (or before it) becomes active.</summary>
        Public Sub Delete()
            ' Unlike Excel, no alert is shown whatever DisplayAlerts says. A protected structure
            ' does not stop the deletion, and neither does deleting the last sheet.
            Dim list = Parent.Sheets.List
            Dim index = list.IndexOf(Me)
            list.Remove(Me)
            If Parent.ActiveSheet Is Me AndAlso list.Count > 0 Then Parent.ActiveSheet = list(Math.Min(index, list.Count - 1))
        End Sub

        ''' <summary>Pastes the clipboard's picture at the selected cell.</summary>
        Public Sub PasteSpecial(Optional Format As Object = Nothing, Optional Link As Object = Nothing, Optional DisplayAsIcon As Object = Nothing,
                                Optional IconFileName As Object = Nothing, Optional IconIndex As Object = Nothing, Optional IconLabel As Object = Nothing,
                                Optional NoHTMLFormatting As Object = Nothing)
            ' Every argument is ignored and only a picture is taken. Clipboard.GetImage gives
            ' Nothing when the clipboard holds no image, yet a Picture is still added, whereas
            ' Excel would paste whatever the clipboard holds in the given Format.
            Pictures.Add(New Picture With {.TopLeftCell = Selection.Address, .Image = Clipboard.GetImage()})
        End Sub

        Friend Function Cell(row As Integer, column As Integer, Optional create As Boolean = True) As CellData
            Dim key = Tuple.Create(row, column)
            Dim data As CellData = Nothing
            If Not Cells_.TryGetValue(key, data) AndAlso create Then
                data = New CellData With {.FontName = Blank.FontName, .FontSize = Blank.FontSize}
                Cells_(key) = data
            End If
            Return data
        End Function
    End Class

    ''' <summary>The window of the active sheet: its frozen panes and headings.</summary>
    Public Class Window
        Private ReadOnly sheet As Worksheet

        Friend Sub New(sheet As Worksheet)
            Me.sheet = sheet
        End Sub

        Public Property SplitRow As Integer
            Get
                Return sheet.SplitRow
            End Get
            Set(value As Integer)
                sheet.SplitRow = value
            End Set
        End Property

        Public Property SplitColumn As Integer
            Get
                Return sheet.SplitColumn
            End Get
            Set(value As Integer)
                sheet.SplitColumn = value
            End Set
        End Property

        Public Property FreezePanes As Boolean
            Get
                Return sheet.FreezePanes
            End Get
            Set(value As Boolean)
                sheet.FreezePanes = value
            End Set
        End Property

        Public Property DisplayHeadings As Boolean
            Get
                Return sheet.DisplayHeadings
            End Get
            Set(value As Boolean)
                sheet.DisplayHeadings = value
            End Set
        End Property
    End Class

End Namespace
