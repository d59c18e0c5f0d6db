' Connects an Excel add-in to the Office UI: a ribbon tab with four buttons, plus a command-bar
' popup that is only left visible on older Excel. At AddinInitialize it stores the host Excel
' objects in shared globals and runs the license check. At AddinStartupComplete it loads settings
' and records the main window handle, and at AddinBeginShutdown it releases those globals. Both
' "run" entry points, ribbon and menu, go through one handler that makes sure a workbook exists,
' checks licenses and shows frmMain modally. The options button reuses frmMain, opened on its
' options page. Most handlers turn off errors with On Error Resume Next.
Imports System.ComponentModel
Imports System.Runtime.InteropServices

<ProgId("PelveDex.AddinModule"), _
         Guid("0911ECFC-FE5F-4C7F-A9A6-97ADAEE5D6FC")> _
Public Class AddinModule
  Inherits AddinExpress.MSO.ADXAddinModule

  ''' <summary>
  ''' These fields are assigned in InitializeComponent, and WithEvents lets the Handles clauses
  ''' below bind to them.
  ''' </summary>
  Friend WithEvents rbtnOptions As AddinExpress.MSO.ADXRibbonButton
  Friend WithEvents adxOBVATOMenu As AddinExpress.MSO.ADXMainMenu
  Friend WithEvents adxOBVATOMenuePopup As AddinExpress.MSO.ADXCommandBarPopup
  Friend WithEvents mbtnRunAddIn As AddinExpress.MSO.ADXCommandBarButton
  Friend WithEvents rbtnInfo As AddinExpress.MSO.ADXRibbonButton
  Friend WithEvents rbtnHelp As AddinExpress.MSO.ADXRibbonButton
  Friend WithEvents rbtnRunAddIn As AddinExpress.MSO.ADXRibbonButton
  Friend WithEvents AdxRibbonGroup1 As AddinExpress.MSO.ADXRibbonGroup
  Friend WithEvents adxOBVATORibbonTab As AddinExpress.MSO.ADXRibbonTab

  Private components As System.ComponentModel.IContainer

  Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.adxOBVATORibbonTab = New AddinExpress.MSO.ADXRibbonTab(Me.components)
Me.AdxRibbonGroup1 = New AddinExpress.MSO.ADXRibbonGroup(Me.components)
Me.rbtnRunAddIn = New AddinExpress.MSO.ADXRibbonButton(Me.components)
Me.rbtnHelp = New AddinExpress.MSO.ADXRibbonButton(Me.components)
Me.rbtnInfo = New AddinExpress.MSO.ADXRibbonButton(Me.components)
Me.rbtnOptions = New AddinExpress.MSO.ADXRibbonButton(Me.components)
Me.adxOBVATOMenu = New AddinExpress.MSO.ADXMainMenu(Me.components)
Me.adxOBVATOMenuePopup = New AddinExpress.MSO.ADXCommandBarPopup(Me.components)
Me.mbtnRunAddIn = New AddinExpress.MSO.ADXCommandBarButton(Me.components)
'adxOBVATORibbonTab
Me.adxOBVATORibbonTab.Caption = "DranoNia"
Me.adxOBVATORibbonTab.Controls.Add(Me.AdxRibbonGroup1)
Me.adxOBVATORibbonTab.Id = "DranoNia"
Me.adxOBVATORibbonTab.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
Me.adxOBVATORibbonTab.Shared = True
'AdxRibbonGroup1
Me.AdxRibbonGroup1.Caption = "Jahresplan"
Me.AdxRibbonGroup1.Controls.Add(Me.rbtnRunAddIn)
Me.AdxRibbonGroup1.Controls.Add(Me.rbtnHelp)
Me.AdxRibbonGroup1.Controls.Add(Me.rbtnInfo)
Me.AdxRibbonGroup1.Controls.Add(Me.rbtnOptions)
Me.AdxRibbonGroup1.Id = "adxRibbonGroupXlJahresplan"
Me.AdxRibbonGroup1.ImageTransparentColor = System.Drawing.Color.Transparent
Me.AdxRibbonGroup1.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
Me.AdxRibbonGroup1.Shared = True
'rbtnRunAddIn
Me.rbtnRunAddIn.Caption = "Jahresplan anlegen"
Me.rbtnRunAddIn.Id = "rbtnRunAddIn"
Me.rbtnRunAddIn.ImageMso = "SharePointListsWorkOffline"
Me.rbtnRunAddIn.ImageTransparentColor = System.Drawing.Color.Transparent
Me.rbtnRunAddIn.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
Me.rbtnRunAddIn.ScreenTip = "Jahresplan anlegen"
Me.rbtnRunAddIn.Size = AddinExpress.MSO.ADXRibbonXControlSize.Large
Me.rbtnRunAddIn.SuperTip = "Es wird ein Dialog angezeigt, in dem Se detailliert festlegen können, wie der Jah" & _
    "resplan aufgebaut und formatiert sein soll..."
'rbtnHelp
Me.rbtnHelp.Caption = "Hilfe"
Me.rbtnHelp.Id = "rbtnHelp"
Me.rbtnHelp.ImageMso = "WorkflowPending"
Me.rbtnHelp.ImageTransparentColor = System.Drawing.Color.Transparent
Me.rbtnHelp.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
Me.rbtnHelp.ScreenTip = "Hilfe zum Add-In anzeigen"
'rbtnInfo
Me.rbtnInfo.Caption = "Info"
Me.rbtnInfo.Id = "rbtnInfo"
Me.rbtnInfo.ImageMso = "Info"
Me.rbtnInfo.ImageTransparentColor = System.Drawing.Color.Transparent
Me.rbtnInfo.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
Me.rbtnInfo.ScreenTip = "Infos zum Add-In anzeigen"
'rbtnOptions
Me.rbtnOptions.Caption = "Optionen"
Me.rbtnOptions.Id = "rbtnOptions"
Me.rbtnOptions.ImageMso = "PropertySheet"
Me.rbtnOptions.ImageTransparentColor = System.Drawing.Color.Transparent
Me.rbtnOptions.Ribbons = CType(524288, AddinExpress.MSO.ADXRibbons)
Me.rbtnOptions.ScreenTip = "Einstellungen des Add-Ins ändern"
'adxOBVATOMenu
Me.adxOBVATOMenu.CommandBarName = "Worksheet Menu Bar"
CType(Me.adxOBVATOMenu, AddinExpress.MSO.ADXCommandBar).CommandBarTag = "bdf850a5-fffd-4485-be0a-a1a6ffef1724"
CType(Me.adxOBVATOMenu.Controls, AddinExpress.MSO.ADXBaseControlCollection).Add(Me.adxOBVATOMenuePopup)
Me.adxOBVATOMenu.SupportedApp = AddinExpress.MSO.ADXOfficeHostApp.ohaExcel
Me.adxOBVATOMenu.SupportedApps = AddinExpress.MSO.ADXOfficeHostApp.ohaExcel
CType(Me.adxOBVATOMenu, AddinExpress.MSO.ADXCommandBar).Temporary = True
CType(Me.adxOBVATOMenu, AddinExpress.MSO.ADXCommandBar).UpdateCounter = 14
'adxOBVATOMenuePopup
CType(Me.adxOBVATOMenuePopup, AddinExpress.MSO.ADXCommandBarControl).BeforeID = 30010
CType(Me.adxOBVATOMenuePopup, AddinExpress.MSO.ADXCommandBarControl).Caption = "DranoNia"
CType(Me.adxOBVATOMenuePopup.Controls, AddinExpress.MSO.ADXBaseControlCollection).Add(Me.mbtnRunAddIn)
CType(Me.adxOBVATOMenuePopup, AddinExpress.MSO.ADXCommandBarControl).ControlTag = "aaaaaaaa-bbbb-cccc-dddd-eeeeeeeeeeee"
Me.adxOBVATOMenuePopup.Temporary = True
CType(Me.adxOBVATOMenuePopup, AddinExpress.MSO.ADXCommandBarControl).TooltipText = "DranoNia Add-Ins aufrufen..."
CType(Me.adxOBVATOMenuePopup, AddinExpress.MSO.ADXCommandBarControl).UpdateCounter = 9
'mbtnRunAddIn
CType(Me.mbtnRunAddIn, AddinExpress.MSO.ADXCommandBarControl).Caption = "Jahresplan anlegen..."
CType(Me.mbtnRunAddIn, AddinExpress.MSO.ADXCommandBarControl).ControlTag = "51c851b8-6293-44d5-b336-1f6344079f1f"
Me.mbtnRunAddIn.FaceID = 4161
Me.mbtnRunAddIn.ImageTransparentColor = System.Drawing.Color.Transparent
Me.mbtnRunAddIn.Style = AddinExpress.MSO.ADXMsoButtonStyle.msoButtonIconAndCaption
CType(Me.mbtnRunAddIn, AddinExpress.MSO.ADXCommandBarControl).Temporary = True
CType(Me.mbtnRunAddIn, AddinExpress.MSO.ADXCommandBarControl).TooltipText = "Tabellenblatt mit Inhaltsverzeichnis einfügen..."
CType(Me.mbtnRunAddIn, AddinExpress.MSO.ADXCommandBarControl).UpdateCounter = 12
'AddinModule
Me.AddinName = "DranoNia Publishing · Jahresplan"
Me.Namespace = "DranoNiaAddIns"
Me.SupportedApps = AddinExpress.MSO.ADXOfficeHostApp.ohaExcel
  End Sub

  ''' <summary>
  ''' Creates the container on first use if the base class asks for it before InitializeComponent
  ''' has run.
  ''' </summary>
  Public Overrides Function GetContainer() As System.ComponentModel.IContainer
    If components Is Nothing Then
      components = New System.ComponentModel.Container
    End If
    Return components
  End Function

  '''-----------------------------------------------------------------
  ''' <summary>
  '''   Registering the Add-in Express Add-in in the system registry
  ''' </summary>
  '''-----------------------------------------------------------------
  <ComRegisterFunction()> _
  Public Shared Sub AddinRegister(ByVal t As Type)
    ' Called during COM registration; the base class writes the add-in's registry entries for type
    ' t.
    AddinExpress.MSO.ADXAddinModule.ADXRegister(t)
  End Sub

  '''-----------------------------------------------------------------
  ''' <summary>
  '''   Unregistering the Add-in Express Add-in from the system registry
  ''' </summary>
  '''-----------------------------------------------------------------
  <ComUnregisterFunction()> _
  Public Shared Sub AddinUnregister(ByVal t As Type)
    AddinExpress.MSO.ADXAddinModule.ADXUnregister(t)
  End Sub

  '''-----------------------------------------------------------------
  ''' <summary>
  '''   Uninstalling all the Add-in Express office UI elements created at design-time from the system registry
  ''' </summary>
  '''-----------------------------------------------------------------
  Public Overrides Sub UninstallControls()
    MyBase.UninstallControls()
  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    MyBase.New()
    ' The following call is required by the Add-in Express Add-in.
    ' Add any initialization after the InitializeComponent() call.
    InitializeComponent()

    ' this code fixes some .NET 2.0 redesign issues around (see 
    ' Change in Behavior for Executing Idle Time Tasks in Visual Studio 2005 topic in VS 2005 Help)
    System.Windows.Forms.Application.EnableVisualStyles()
  End Sub

  Public Overloads ReadOnly Property ExcelApp() As Excel._Application
    Get
      ' The cast throws if the host is not Excel, but SupportedApps limits the module to Excel.
      Return CType(Me.HostApplication, Excel._Application)
    End Get
  End Property

  Private Sub AddinModule_AddinInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.AddinInitialize
    ' With Resume Next each failing step is skipped, so the Err check below reports the latest
    ' error from any earlier line, not only from InitLICInfos.
    On Error Resume Next
    gobjApplication = Me.ExcelApp
    gobjExcel = CType(Me.ExcelApp, Excel.Application)
    gobjAssy = System.Reflection.Assembly.GetExecutingAssembly
    GetTitleText()
    frmLICCheck = New frmLicense()
    frmLICCheck.InitDialog()
    Dim i As Integer = modXlSlicer.InitLICInfos(True)
    If Err.Number <> 0 Then
      MsgBox(CStr(i) & "/" & Err.Description)
    End If
    ' Only a result of -1 shows the license dialog and then calls InitLICInfos a second time.
    If i = -1 Then
      frmLICCheck.ShowDialog()
      If InitLICInfos(True) <> 0 Then
      End If
    ElseIf i = -2 Then
    ElseIf i = -3 Then
    End If

    ' Runs again once the license step has finished, so its result is based on the state after
    ' that step.
    GetTitleText()
  End Sub

  Private Sub AddinModule_AddinStartupComplete(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.AddinStartupComplete
    On Error Resume Next

    Dim strCurrLang As String = modZenroRel.AppDataPath()
    strCurrLang = GetSetting(txtApp, txtSect, "CurrLang", "0")
    ' Val of non-numeric text gives 0. A value outside 0–255 makes CByte raise an error, which is
    ' skipped, so CurrLang keeps its previous value.
    CurrLang = CByte(Val(strCurrLang))
    strCurrLang = GetSetting(txtApp, txtSect, "DoProto", "0")
    ' Only the exact stored text "1" turns protocol on; "01" or "True" give False.
    DoProto = (strCurrLang = "1")

    ' Above version 12 the popup is hidden and the ribbon tab carries the commands; at 12 or lower
    ' the menu stays visible.
    If GetApplicationVersion() > 12 Then
      Me.adxOBVATOMenuePopup.Visible = False
    End If


    ' Stores whatever window is active when startup completes.
    hWndExcelMain = GetActiveWindow
  End Sub

  Private Sub AddinModule_AddinBeginShutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.AddinBeginShutdown
    On Error Resume Next
    ' Set before DoEvents, so any messages pumped there already see the flag.
    NoTimerCheck = True

    DoEvents()
    ' If the license form was never created, these calls fail and are skipped by Resume Next.
    frmLICCheck.Close()
    frmLICCheck.Dispose()
    frmLICCheck = Nothing
    gobjAssy = Nothing
    gobjExcel = Nothing
    gobjApplication = Nothing

  End Sub

  Private Sub mbtnRunAddIn_Click(ByVal sender As Object) Handles mbtnRunAddIn.Click
    On Error Resume Next
    ' OrElse means ActiveWorkbook is only checked when at least one workbook is open.
    If gobjExcel.Workbooks.Count = 0 OrElse gobjExcel.ActiveWorkbook Is Nothing Then
      Dim myErg As Integer = modMsgBoxExInpBoxEx.MsgBoxEx("Keine Arbeitsmappe geöffnet, neue Arbeitsmappe anlegen?", _
                                                  New Object() {"Anlegen", "Abbrechen"}, modMsgBoxExInpBoxEx.eIcons.vbQuestion, 1, 2, False, modXlJahresplan.txtTitel, "", "Diese Meldung nicht mehr anzeigen")

      ' Any result other than 2 adds a new blank workbook and continues.
      If myErg = 2 Then
        Exit Sub
      Else
        gobjExcel.Workbooks.Add()
      End If
    End If

    CheckLicenses()

    ' The wait cursor covers building frmMain. Because errors resume, the reset below is still
    ' reached.
    Cursor.Current = Cursors.WaitCursor

    Dim dlg As New frmMain

    dlg.ShowDialog()

    dlg.Dispose()
    dlg = Nothing
    Cursor.Current = Cursors.Default

  End Sub

  Private Sub AddinModule_OnRibbonBeforeLoad(ByVal sender As Object, ByVal e As AddinExpress.MSO.ADXRibbonBeforeLoadEventArgs) Handles MyBase.OnRibbonBeforeLoad
    On Error Resume Next
    ' Every "shared:" and ":shared" in the ribbon XML is rewritten to the OBVATO prefix before
    ' Office loads it. The replacement covers the whole XML text, so any caption or attribute
    ' containing those strings changes too.
    e.Xml = Replace(e.Xml, "shared:", "OBVATO:")
    e.Xml = Replace(e.Xml, ":shared", ":OBVATO")
  End Sub

#Region "Menu- und Symbolleisten-Aktion"

  Private Sub rbtnRunAddIn_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles rbtnRunAddIn.OnClick
    ' Delegates to the menu handler, so both entry points share the workbook prompt and license
    ' check.
    mbtnRunAddIn_Click(Me.mbtnRunAddIn)
  End Sub

  Private Sub rbtnHelp_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles rbtnHelp.OnClick
    ' Help and Info have no error trap, so exceptions from these calls are not suppressed here.
    ShowHelp()
  End Sub

  Private Sub rbtnInfo_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles rbtnInfo.OnClick
    ShowInfo()
  End Sub

  Private Sub rbtnOptions_OnClick(ByVal sender As Object, ByVal control As AddinExpress.MSO.IRibbonControl, ByVal pressed As Boolean) Handles rbtnOptions.OnClick
    On Error Resume Next
    ' Unlike the run command, this does not offer to create a workbook; it beeps and exits.
    If gobjExcel.Workbooks.Count = 0 Then
      Beep()
      Exit Sub
    End If

    CheckLicenses()

    DoEvents()
    Cursor.Current = Cursors.WaitCursor
    Dim dlg As New frmMain

    With dlg
      ' Hiding the plan page and selecting the options page lets the same form serve as the
      ' settings dialog.
      .pgJahresplan.Visible = False
      .regMain.SelectedPage = .pgOptions
      .ShowDialog()

      .Dispose()
      dlg = Nothing
    End With

    Cursor.Current = Cursors.Default
    DoEvents()

  End Sub

#End Region

End Class
