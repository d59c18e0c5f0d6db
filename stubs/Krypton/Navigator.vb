' Stand-in for the Krypton navigator: a tab control whose pages are KryptonPages. A page's
' Visible decides whether its tab is shown; Selecting can cancel a change of page.

Imports System.ComponentModel
Imports System.Drawing
Imports ComponentFactory.Krypton.Toolkit

Namespace ComponentFactory.Krypton.Navigator

    Public Class KryptonPageCancelEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property Item As KryptonPage
        Public ReadOnly Property Index As Integer

        Public Sub New(item As KryptonPage, index As Integer)
            Me.Item = item
            Me.Index = index
        End Sub
    End Class

    Public Class KryptonPage
        Inherits TabPage
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private small As Image
        Private shown As Boolean = True

        Public ReadOnly Property ButtonSpecs As New ButtonSpecCollection(Me)
        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property StateNormal As New PaletteState(Me)
        Public Property TextTitle As String
        Public Property TextDescription As String
        Public Property UniqueName As String
        Public Property LastVisibleSet As Boolean
        Public Property Flags As Integer
        Public Property AutoHiddenSlideSize As Size
        Public Property ToolTipTitle As String
        Public Property ToolTipBody As String
        Public Property ImageMedium As Image
        Public Property ImageLarge As Image

        ''' <summary>The page's small image, shown on its tab.</summary>
        Public Property ImageSmall As Image
            Get
                Return small
            End Get
            Set(value As Image)
                small = value
                Navigator?.ShowImage(Me)
            End Set
        End Property

        ''' <summary>Whether the page's tab is shown.</summary>
        Public Shadows Property Visible As Boolean
            Get
                Return shown
            End Get
            Set(value As Boolean)
                shown = value
                Navigator?.ShowTabs()
            End Set
        End Property

        Friend Navigator As KryptonNavigator
    End Class

    Public Class NavigatorBar
        Public Property TabBorderStyle As TabBorderStyle
        Public Property ItemMaximumSize As Size
        Public Property ItemMinimumSize As Size
        Public Property BarOrientation As VisualOrientation
    End Class

    Public Class NavigatorButton
        Public Property CloseButtonDisplay As ButtonDisplay
        Public Property ContextButtonDisplay As ButtonDisplay
        Public Property PreviousButtonDisplay As ButtonDisplay
        Public Property NextButtonDisplay As ButtonDisplay
    End Class

    Public Class NavigatorPanel
        Public Property PanelBackStyle As PaletteBackStyle
        Public Property Margin As Padding
    End Class

    Public Class KryptonPageCollection
        Inherits List(Of KryptonPage)
        Private ReadOnly owner As KryptonNavigator

        Friend Sub New(owner As KryptonNavigator)
            Me.owner = owner
        End Sub

        Public Overloads Sub Add(page As KryptonPage)
            MyBase.Add(page)
            page.Navigator = owner
            owner.ShowTabs()
        End Sub

        Public Overloads Sub AddRange(pages As IEnumerable(Of KryptonPage))
            For Each page In pages
                Add(page)
            Next
        End Sub
    End Class

    Public Class KryptonNavigator
        Inherits TabControl
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private changing As Boolean

        Public Event SelectedPageChanged As EventHandler
        Public Shadows Event Selecting As EventHandler(Of KryptonPageCancelEventArgs)

        Public ReadOnly Property Pages As KryptonPageCollection
        Public ReadOnly Property Bar As New NavigatorBar
        Public ReadOnly Property Button As New NavigatorButton
        Public ReadOnly Property Panel As New NavigatorPanel
        Public ReadOnly Property StateCommon As New PaletteState(Me)
        Public ReadOnly Property OverrideFocus As New PaletteState(Me)
        ''' <summary>
        ''' NavigatorMode, Bar and Button are only stored, so the pages always show as plain tabs,
        ''' while Krypton lays them out by mode, with no tab bar in Panel mode.
        ''' </summary>
        Public Property NavigatorMode As NavigatorMode
        Public Property PaletteMode As PaletteMode
        Public Property AllowTabFocus As Boolean
        Public Property AllowPageDrag As Boolean

        Public Sub New()
            Pages = New KryptonPageCollection(Me)
            ImageList = New ImageList
        End Sub

        Public Property SelectedPage As KryptonPage
            Get
                Return TryCast(SelectedTab, KryptonPage)
            End Get
            Set(value As KryptonPage)
                If value IsNot Nothing AndAlso TabPages.Contains(value) Then SelectedTab = value
            End Set
        End Property

        ''' <summary>Shows the tabs of the visible pages, in the pages' order.</summary>
        Friend Sub ShowTabs()
            changing = True
            Try
                Dim selected = SelectedPage
                Dim wanted = Pages.Where(Function(p) p.Visible).ToList()
                If TabPages.Cast(Of TabPage)().SequenceEqual(wanted) Then Return
                TabPages.Clear()
                For Each page In wanted
                    TabPages.Add(page)
                Next
                If selected IsNot Nothing AndAlso wanted.Contains(selected) Then SelectedTab = selected
            Finally
                changing = False
            End Try
            OnSelectedIndexChanged(EventArgs.Empty)
        End Sub

        Friend Sub ShowImage(page As KryptonPage)
            ImageList.Images.RemoveByKey(page.Name)
            If page.ImageSmall IsNot Nothing Then ImageList.Images.Add(page.Name, page.ImageSmall)
            page.ImageKey = ""
            If page.ImageSmall IsNot Nothing Then page.ImageKey = page.Name
        End Sub

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            If changing OrElse e.TabPage Is Nothing Then Return
            Dim args As New KryptonPageCancelEventArgs(TryCast(e.TabPage, KryptonPage), e.TabPageIndex)
            RaiseEvent Selecting(Me, args)
            e.Cancel = args.Cancel
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not changing Then RaiseEvent SelectedPageChanged(Me, e)
        End Sub
    End Class

End Namespace
