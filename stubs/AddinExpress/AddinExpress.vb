' Stand-in for the Add-in Express framework (namespace AddinExpress.MSO) that loads PelveDex into
' Excel: the module base class, the ribbon and command-bar controls the module's designer sets,
' and the calls a host needs to load a module (Connect), press its buttons and unload it
' (Disconnect). There is no Office here; the host hands in its application object.

Imports System.ComponentModel
Imports System.Drawing
Imports System.Text
Imports System.Security

Namespace AddinExpress.MSO

    <Flags>
    Public Enum ADXRibbons
        msrExcelWorkbook = 524288
    End Enum

    <Flags>
    Public Enum ADXOfficeHostApp
        ohaNone = 0
        ohaExcel = 1
    End Enum

    Public Enum ADXRibbonXControlSize
        Regular = 0
        Large = 1
    End Enum

    Public Enum ADXMsoButtonStyle
        msoButtonAutomatic = 0
        msoButtonIcon = 1
        msoButtonCaption = 2
        msoButtonIconAndCaption = 3
    End Enum

    ''' <summary>The ribbon control that raised an event, as Office hands it to the add-in.</summary>
    Public Interface IRibbonControl
        ReadOnly Property Id As String
        ReadOnly Property Tag As String
    End Interface

    Public Class ADXRibbonBeforeLoadEventArgs
        Inherits EventArgs
        ''' <summary>The ribbon XML Office is about to load; the handler may change it.</summary>
        Public Property Xml As String
    End Class

    ''' <summary>The controls a ribbon tab, ribbon group, command bar or popup holds, in order.</summary>
    Public Class ADXBaseControlCollection
        Inherits List(Of Component)
    End Class

    ''' <summary>What all the module's ribbon and command-bar controls share.</summary>
    Public MustInherit Class ADXComponent
        Inherits Component

        Protected Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Property Caption As String
        Public ReadOnly Property Controls As New ADXBaseControlCollection
    End Class

    Public MustInherit Class ADXRibbonComponent
        Inherits ADXComponent
        Implements IRibbonControl

        Protected Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property Id As String Implements IRibbonControl.Id
        Public Property Tag As String Implements IRibbonControl.Tag
        Public Property Ribbons As ADXRibbons
        Public Property [Shared] As Boolean
        Public Property ImageTransparentColor As Color
        Public Property ImageMso As String
        Public Property ScreenTip As String
        Public Property SuperTip As String
        Public Property Visible As Boolean = True
        Public Property Enabled As Boolean = True

        ''' <summary>This control as ribbon XML, with its children.</summary>
        Friend Function ToXml(element As String) As String
            Dim xml As New StringBuilder
            xml.Append("<" & element & If([Shared], " idQ=""shared:" & Id & """", " id=""" & Id & """"))
            xml.Append(" label=""" & SecurityElement.Escape(Caption) & """")
            If ImageMso <> "" Then xml.Append(" imageMso=""" & ImageMso & """")
            If ScreenTip <> "" Then xml.Append(" screentip=""" & SecurityElement.Escape(ScreenTip) & """")
            If TypeOf Me Is ADXRibbonButton Then
                xml.Append(" size=""" & If(CType(Me, ADXRibbonButton).Size = ADXRibbonXControlSize.Large, "large", "normal") & """ onAction=""OnAction""/>")
                Return xml.ToString()
            End If
            xml.Append(">")
            For Each child In Controls.OfType(Of ADXRibbonComponent)()
                xml.Append(child.ToXml(If(TypeOf child Is ADXRibbonGroup, "group", "button")))
            Next
            xml.Append("</" & element & ">")
            Return xml.ToString()
        End Function
    End Class

    Public Class ADXRibbonTab
        Inherits ADXRibbonComponent

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class ADXRibbonGroup
        Inherits ADXRibbonComponent

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class ADXRibbonButton
        Inherits ADXRibbonComponent

        Public Delegate Sub RibbonClickHandler(sender As Object, control As IRibbonControl, pressed As Boolean)
        Public Event OnClick As RibbonClickHandler

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property Size As ADXRibbonXControlSize

        ''' <summary>Presses the button, as Office does when the user clicks it.</summary>
        Public Sub PerformClick()
            RaiseEvent OnClick(Me, Me, False)
        End Sub
    End Class

    Public Class ADXCommandBar
        Inherits ADXComponent

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property CommandBarName As String
        Public Property CommandBarTag As String
        Public Property SupportedApp As ADXOfficeHostApp
        Public Property SupportedApps As ADXOfficeHostApp
        Public Property Temporary As Boolean
        Public Property UpdateCounter As Integer
    End Class

    Public Class ADXMainMenu
        Inherits ADXCommandBar

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class ADXCommandBarControl
        Inherits ADXComponent

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property BeforeID As Integer
        Public Property ControlTag As String
        Public Property Temporary As Boolean
        Public Property TooltipText As String
        Public Property UpdateCounter As Integer
        Public Property Visible As Boolean = True
        Public Property Enabled As Boolean = True
    End Class

    Public Class ADXCommandBarPopup
        Inherits ADXCommandBarControl

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class ADXCommandBarButton
        Inherits ADXCommandBarControl

        Public Delegate Sub ClickHandler(sender As Object)
        Public Event Click As ClickHandler

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property FaceID As Integer
        Public Property ImageTransparentColor As Color
        Public Property Style As ADXMsoButtonStyle

        ''' <summary>Presses the menu button.</summary>
        Public Sub PerformClick()
            RaiseEvent Click(Me)
        End Sub
    End Class

    ''' <summary>
    ''' The base of an add-in module. A host loads it with Connect (initialise, the ribbon XML,
    ''' startup complete, in Office's order) and unloads it with Disconnect (begin shutdown).
    ''' </summary>
    Public Class ADXAddinModule
        Inherits Component

        Public Event AddinInitialize As EventHandler
        Public Event AddinStartupComplete As EventHandler
        Public Event AddinBeginShutdown As EventHandler
        Public Event OnRibbonBeforeLoad As EventHandler(Of ADXRibbonBeforeLoadEventArgs)

        Public Property AddinName As String
        Public Property [Namespace] As String
        Public Property SupportedApps As ADXOfficeHostApp
        ''' <summary>The Office application that loaded the module.</summary>
        Public ReadOnly Property HostApplication As Object
        ''' <summary>The ribbon XML as the module left it in OnRibbonBeforeLoad.</summary>
        Public ReadOnly Property RibbonXml As String

        Public Overridable Function GetContainer() As IContainer
            Return Nothing
        End Function

        Public Overridable Sub UninstallControls()
        End Sub

        ''' <summary>Registration with Office; nothing to register here.</summary>
        Public Shared Sub ADXRegister(t As Type)
        End Sub

        Public Shared Sub ADXUnregister(t As Type)
        End Sub

        ''' <summary>The module's ribbon buttons, in the order they were made.</summary>
        Public Function RibbonButtons() As List(Of ADXRibbonButton)
            Return GetContainer().Components.OfType(Of ADXRibbonButton)().ToList()
        End Function

        Public Sub Connect(host As Object)
            _HostApplication = host
            RaiseEvent AddinInitialize(Me, EventArgs.Empty)
            Dim ribbon As New StringBuilder
            ribbon.Append("<customUI xmlns=""http://schemas.microsoft.com/office/2006/01/customui"" xmlns:shared=""" & [Namespace] & """ onLoad=""OnRibbonLoad""><ribbon><tabs>")
            For Each ribbonTab In GetContainer().Components.OfType(Of ADXRibbonTab)()
                ribbon.Append(ribbonTab.ToXml("tab"))
            Next
            ribbon.Append("</tabs></ribbon></customUI>")
            Dim e As New ADXRibbonBeforeLoadEventArgs With {.Xml = ribbon.ToString()}
            RaiseEvent OnRibbonBeforeLoad(Me, e)
            _RibbonXml = e.Xml
            RaiseEvent AddinStartupComplete(Me, EventArgs.Empty)
        End Sub

        Public Sub Disconnect()
            RaiseEvent AddinBeginShutdown(Me, EventArgs.Empty)
            _HostApplication = Nothing
        End Sub
    End Class

End Namespace
