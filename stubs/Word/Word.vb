' Stand-in for the word processor's object model (namespace Word, as a type-library import names
' it). A plain stand-in: a template is a text file in which a bookmark is written [tm_Name];
' setting a bookmark's Range.Text replaces the bookmark with the text; Visible = True shows a
' plain window with the document's current text; PrintOut writes the text to standard output.

Imports System.Drawing
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Word

    Public Enum WdSaveOptions
        wdDoNotSaveChanges = 0
    End Enum

    <ProgId("Word.Application")>
    Public Class Application
        Private shown As Boolean

        Public ReadOnly Property Documents As New Documents(Me)

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property ActiveDocument As Document
            Get
                ' With no document open this gives Nothing, whereas Word raises an error when
                ' ActiveDocument is read while no document is open.
                Return Documents.LastOrDefault()
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return shown
            End Get
            Set(value As Boolean)
                shown = value
                For Each doc In Documents
                    doc.ShowWindow(value)
                Next
            End Set
        End Property

        Public Sub Quit()
            For Each doc In Documents.ToList()
                doc.Close(WdSaveOptions.wdDoNotSaveChanges)
            Next
        End Sub
    End Class

    Public Class Documents
        Inherits List(Of Document)
        Private ReadOnly app As Application

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        ''' <summary>A new document with the template's text.</summary>
        Public Overloads Function Add(Template As Object, Optional NewTemplate As Object = False) As Document
            Dim doc As New Document(app, File.ReadAllText(CStr(Template)), Path.GetFileName(CStr(Template)))
            MyBase.Add(doc)
            doc.ShowWindow(app.Visible)
            Return doc
        End Function
    End Class

    Public Class Document
        Private ReadOnly app As Application
        Private window As Form
        Private textBox As TextBox
        Private ReadOnly name As String
        Public ReadOnly Property Bookmarks As Bookmarks
        Private content As String

        Friend Sub New(app As Application, text As String, name As String)
            Me.app = app
            Me.content = text
            Me.Name = name
            Bookmarks = New Bookmarks(Me)
        End Sub

        Friend Property Text As String
            Get
                Return content
            End Get
            Set(value As String)
                content = value
                If textBox IsNot Nothing Then textBox.Text = content
            End Set
        End Property

        Public Sub PrintOut(Optional Background As Object = True)
            Console.WriteLine(content)
            Console.Out.Flush()
        End Sub

        ''' <summary>
        ''' SaveChanges is ignored and nothing is ever written back to the template file, whereas
        ''' Word honours the argument.
        ''' </summary>
        Public Sub Close(SaveChanges As Object)
            ShowWindow(False)
            app.Documents.Remove(Me)
        End Sub

        Friend Sub ShowWindow(show As Boolean)
            If show AndAlso window Is Nothing Then
                window = New Form With {.Text = name, .Size = New Size(640, 600)}
                textBox = New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = content}
                window.Controls.Add(textBox)
                window.Show()
            ElseIf Not show AndAlso window IsNot Nothing Then
                window.Close()
                window = Nothing
                textBox = Nothing
            End If
        End Sub
    End Class

    Public Class Bookmarks
        Private ReadOnly doc As Document

        Friend Sub New(doc As Document)
            Me.doc = doc
        End Sub

        Public Function Exists(Name As String) As Boolean
            Return doc.Text.Contains("[" & Name & "]")
        End Function

        Default Public ReadOnly Property Item(Index As Object) As Bookmark
            Get
                ' A name that is no bookmark still gives a Bookmark here, and setting its
                ' Range.Text then changes nothing, since the mark is not found; Word raises an
                ' error for a missing bookmark.
                Return New Bookmark(doc, CStr(Index))
            End Get
        End Property
    End Class

    Public Class Bookmark
        Public ReadOnly Property Range As Range

        Friend Sub New(doc As Document, name As String)
            Range = New Range(doc, name)
        End Sub
    End Class

    Public Class Range
        Private ReadOnly doc As Document
        Private ReadOnly name As String

        Friend Sub New(doc As Document, name As String)
            Me.doc = doc
            Me.name = name
        End Sub

        ''' <summary>Setting it replaces the bookmark (which then no longer exists) with the text.</summary>
        Public WriteOnly Property Text As String
            Set(value As String)
                Dim mark = "[" & name & "]"
                Dim i = doc.Text.IndexOf(mark)
                If i >= 0 Then doc.Text = doc.Text.Substring(0, i) & value & doc.Text.Substring(i + mark.Length)
            End Set
        End Property
    End Class

End Namespace
