Partial Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Windows Form-Designer erforderlich
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.pnlMain = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnLicense = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnInfo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnHelp = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnDoIt = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.regMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pgJahresplan = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.regSubs = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pgSubMain = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.btnPreview = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.cbGradients = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cbDatesInCells = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.grpOrientation = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.obHorizontal = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.obVertical = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.obYearOther = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cbKWs = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.obYear1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cbMonatKurz = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.obYear2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblColorTheme = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.obYear3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblBaseFontCell = New System.Windows.Forms.Label()
        Me.clYearOther = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.clBaseFont = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.dbtnColorTheme = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsThemeColors = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsTCDummy = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblBaseFont = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picThemeColor1 = New System.Windows.Forms.PictureBox()
        Me.lblOrientationTXT = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picThemeColor2 = New System.Windows.Forms.PictureBox()
        Me.picThemeColor6 = New System.Windows.Forms.PictureBox()
        Me.picThemeColor3 = New System.Windows.Forms.PictureBox()
        Me.picThemeColor5 = New System.Windows.Forms.PictureBox()
        Me.picThemeColor4 = New System.Windows.Forms.PictureBox()
        Me.pgSubInsertTab = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.frTabColorSample = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.lblTabColor = New System.Windows.Forms.Label()
        Me.lstInsertSheets = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.btnChooseTabColor = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblInsertAtTXT = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTOCSheetNameTXT = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSheetName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblTabColorTXT = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pgSubRedLetterDays = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cbFeiertage = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblEntryCell = New System.Windows.Forms.Label()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbEntryBold = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.cbEntryUnderline = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.clEntrySize = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.btnChooseEntryTextcolor = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.clEntryFont = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cbEntryItalic = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnChooseEntryBackcolor = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.pgSubHolidays = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.lblHolidaysCell = New System.Windows.Forms.Label()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnChooseHolidaysBackcolor = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cbFerien = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pgSubSpecialDays = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cbMoFrBold = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnChooseColorMoFrText = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblMoFrCell = New System.Windows.Forms.Label()
        Me.btnChooseColorMoFrBack = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cbSaBold = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnChooseColorSaText = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cbSoBold = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnChooseColorSoText = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.grpLineSpecialDays = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.lblSoCell = New System.Windows.Forms.Label()
        Me.btnChooseColorSoBack = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblSaCell = New System.Windows.Forms.Label()
        Me.btnChooseColorSaBack = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cbFr = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cbDo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cbMi = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cbDi = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cbMo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cbSo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cbSa = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pgSubHeading = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.frHeadingSample = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.lblHeadingCell = New System.Windows.Forms.Label()
        Me.cbHeadingUnderline = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbHeadingItalic = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.cbHeading = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cbHeadingBold = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnChooseHeadingBackcolor = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnChooseHeadingTextcolor = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblHeadingFontTXT = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblHeadingCellTXT = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.clHeadingSize = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.txtHeading = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.clHeadingFont = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.pgOptions = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.grpRLDHolidays = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.clBundesland = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblBundesland = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.obSwiss = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.obAustria = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.obGermany = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblCountry = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.ttForm = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.btnTransparent = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.ucCommonOptions = New PelveDex.ucCommonOptions()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.regMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.regMain.SuspendLayout()
        CType(Me.pgJahresplan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgJahresplan.SuspendLayout()
        CType(Me.regSubs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pgSubMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgSubMain.SuspendLayout()
        CType(Me.grpOrientation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpOrientation.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOrientation.Panel.SuspendLayout()
        Me.grpOrientation.SuspendLayout()
        CType(Me.clYearOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clBaseFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsThemeColors.SuspendLayout()
        CType(Me.picThemeColor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picThemeColor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picThemeColor6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picThemeColor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picThemeColor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picThemeColor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pgSubInsertTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgSubInsertTab.SuspendLayout()
        CType(Me.frTabColorSample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frTabColorSample.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frTabColorSample.Panel.SuspendLayout()
        Me.frTabColorSample.SuspendLayout()
        CType(Me.pgSubRedLetterDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgSubRedLetterDays.SuspendLayout()
        CType(Me.clEntrySize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clEntryFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pgSubHolidays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgSubHolidays.SuspendLayout()
        CType(Me.pgSubSpecialDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgSubSpecialDays.SuspendLayout()
        CType(Me.grpLineSpecialDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLineSpecialDays.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLineSpecialDays.SuspendLayout()
        CType(Me.pgSubHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgSubHeading.SuspendLayout()
        CType(Me.frHeadingSample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frHeadingSample.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frHeadingSample.Panel.SuspendLayout()
        Me.frHeadingSample.SuspendLayout()
        CType(Me.clHeadingSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clHeadingFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pgOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgOptions.SuspendLayout()
        CType(Me.grpRLDHolidays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpRLDHolidays.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRLDHolidays.Panel.SuspendLayout()
        Me.grpRLDHolidays.SuspendLayout()
        CType(Me.clBundesland, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.btnLicense)
        Me.pnlMain.Controls.Add(Me.btnInfo)
        Me.pnlMain.Controls.Add(Me.btnHelp)
        Me.pnlMain.Controls.Add(Me.btnDoIt)
        Me.pnlMain.Controls.Add(Me.picLogo)
        Me.pnlMain.Controls.Add(Me.regMain)
        Me.pnlMain.Controls.Add(Me.btnCancel)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(600, 522)
        Me.pnlMain.StateNormal.Color2 = System.Drawing.Color.White
        Me.pnlMain.StateNormal.ColorAngle = -135.0!
        Me.pnlMain.StateNormal.ColorStyle = CType(26, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.pnlMain.TabIndex = 0
        '
        'btnLicense
        '
        Me.btnLicense.ButtonStyle = CType(7, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.btnLicense.Location = New System.Drawing.Point(276, 484)
        Me.btnLicense.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnLicense.Name = "btnLicense"
        Me.btnLicense.Size = New System.Drawing.Size(90, 26)
        Me.btnLicense.StateNormal.Content.Image.ImageColorMap = System.Drawing.Color.Magenta
        Me.btnLicense.StateNormal.Content.Image.ImageColorTo = System.Drawing.Color.Transparent
        Me.btnLicense.StatePressed.Content.Image.ImageColorMap = System.Drawing.Color.Magenta
        Me.btnLicense.StatePressed.Content.Image.ImageColorTo = System.Drawing.Color.Transparent
        Me.btnLicense.StateTracking.Content.Image.ImageColorMap = System.Drawing.Color.Magenta
        Me.btnLicense.StateTracking.Content.Image.ImageColorTo = System.Drawing.Color.Transparent
        Me.btnLicense.TabIndex = 113
        Me.ttForm.SetToolTip(Me.btnLicense, "Lizenzinfos anzeigen/Lizenz einlesen")
        Me.btnLicense.Values.Image = CType(resources.GetObject("btnLicense.Values.Image"), System.Drawing.Image)
        Me.btnLicense.Values.Text = "Lizenz"
        '
        'btnInfo
        '
        Me.btnInfo.ButtonStyle = CType(7, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.btnInfo.Location = New System.Drawing.Point(210, 484)
        Me.btnInfo.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(60, 26)
        Me.btnInfo.StateNormal.Content.Image.ImageColorMap = System.Drawing.Color.Magenta
        Me.btnInfo.StateNormal.Content.Image.ImageColorTo = System.Drawing.Color.Transparent
        Me.btnInfo.StatePressed.Content.Image.ImageColorMap = System.Drawing.Color.Magenta
        Me.btnInfo.StatePressed.Content.Image.ImageColorTo = System.Drawing.Color.Transparent
        Me.btnInfo.StateTracking.Content.Image.ImageColorMap = System.Drawing.Color.Magenta
        Me.btnInfo.StateTracking.Content.Image.ImageColorTo = System.Drawing.Color.Transparent
        Me.btnInfo.TabIndex = 113
        Me.ttForm.SetToolTip(Me.btnInfo, "Klicken Sie hier, um Infos zum Add-In anzuzeigen...")
        Me.btnInfo.Values.Image = CType(resources.GetObject("btnInfo.Values.Image"), System.Drawing.Image)
        Me.btnInfo.Values.Text = "Info"
        '
        'btnHelp
        '
        Me.btnHelp.ButtonStyle = CType(7, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.btnHelp.Location = New System.Drawing.Point(144, 484)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(60, 26)
        Me.btnHelp.TabIndex = 112
        Me.ttForm.SetToolTip(Me.btnHelp, "Klicken Sie hier, um Hilfe zum Add-In anzuzeigen...")
        Me.btnHelp.Values.Image = CType(resources.GetObject("btnHelp.Values.Image"), System.Drawing.Image)
        Me.btnHelp.Values.Text = "Hilfe"
        '
        'btnDoIt
        '
        Me.btnDoIt.Location = New System.Drawing.Point(391, 480)
        Me.btnDoIt.Name = "btnDoIt"
        Me.btnDoIt.Size = New System.Drawing.Size(105, 30)
        Me.btnDoIt.TabIndex = 1
        Me.ttForm.SetToolTip(Me.btnDoIt, "Jahresplan in Arbeitsmappe einfügen")
        Me.btnDoIt.Values.Image = CType(resources.GetObject("btnDoIt.Values.Image"), System.Drawing.Image)
        Me.btnDoIt.Values.Text = " Anlegen"
        '
        'picLogo
        '
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picLogo.Location = New System.Drawing.Point(12, 478)
        Me.picLogo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(122, 32)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogo.TabIndex = 111
        Me.picLogo.TabStop = False
        Me.picLogo.Tag = ""
        Me.ttForm.SetToolTip(Me.picLogo, "Klicken Sie hier, um uns im Internet zu besuchen...")
        '
        'regMain
        '
        Me.regMain.Bar.ItemMaximumSize = New System.Drawing.Size(500, 200)
        Me.regMain.Bar.TabBorderStyle = CType(18, ComponentFactory.Krypton.Toolkit.TabBorderStyle)
        Me.regMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.regMain.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.regMain.Location = New System.Drawing.Point(12, 12)
        Me.regMain.Name = "regMain"
        Me.regMain.OverrideFocus.Tab.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.regMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pgJahresplan, Me.pgOptions})
        Me.regMain.Panel.PanelBackStyle = CType(2, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.regMain.SelectedIndex = 0
        Me.regMain.Size = New System.Drawing.Size(576, 460)
        Me.regMain.TabIndex = 2
        Me.regMain.Text = "KryptonNavigator1"
        '
        'pgJahresplan
        '
        Me.pgJahresplan.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pgJahresplan.Controls.Add(Me.regSubs)
        Me.pgJahresplan.Flags = 65534
        Me.pgJahresplan.LastVisibleSet = True
        Me.pgJahresplan.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pgJahresplan.Name = "pgJahresplan"
        Me.pgJahresplan.Padding = New System.Windows.Forms.Padding(8)
        Me.pgJahresplan.Size = New System.Drawing.Size(574, 429)
        Me.pgJahresplan.Text = "Jahresplan anlegen"
        Me.pgJahresplan.ToolTipTitle = "Page ToolTip"
        Me.pgJahresplan.UniqueName = "61850E371E0B49B85497C9DA25FF6FEE"
        '
        'regSubs
        '
        Me.regSubs.AllowTabFocus = False
        Me.regSubs.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.regSubs.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.regSubs.Location = New System.Drawing.Point(11, 13)
        Me.regSubs.Name = "regSubs"
        Me.regSubs.NavigatorMode = CType(11, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.regSubs.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pgSubMain, Me.pgSubInsertTab, Me.pgSubRedLetterDays, Me.pgSubHolidays, Me.pgSubSpecialDays, Me.pgSubHeading})
        Me.regSubs.Panel.PanelBackStyle = CType(2, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.regSubs.SelectedIndex = 0
        Me.regSubs.Size = New System.Drawing.Size(552, 405)
        Me.regSubs.TabIndex = 4
        Me.regSubs.Text = "regSubs"
        '
        'pgSubMain
        '
        Me.pgSubMain.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pgSubMain.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnPreview})
        Me.pgSubMain.Controls.Add(Me.cbGradients)
        Me.pgSubMain.Controls.Add(Me.cbDatesInCells)
        Me.pgSubMain.Controls.Add(Me.grpOrientation)
        Me.pgSubMain.Controls.Add(Me.obYearOther)
        Me.pgSubMain.Controls.Add(Me.cbKWs)
        Me.pgSubMain.Controls.Add(Me.obYear1)
        Me.pgSubMain.Controls.Add(Me.cbMonatKurz)
        Me.pgSubMain.Controls.Add(Me.obYear2)
        Me.pgSubMain.Controls.Add(Me.lblColorTheme)
        Me.pgSubMain.Controls.Add(Me.obYear3)
        Me.pgSubMain.Controls.Add(Me.lblBaseFontCell)
        Me.pgSubMain.Controls.Add(Me.clYearOther)
        Me.pgSubMain.Controls.Add(Me.clBaseFont)
        Me.pgSubMain.Controls.Add(Me.dbtnColorTheme)
        Me.pgSubMain.Controls.Add(Me.lblBaseFont)
        Me.pgSubMain.Controls.Add(Me.picThemeColor1)
        Me.pgSubMain.Controls.Add(Me.lblOrientationTXT)
        Me.pgSubMain.Controls.Add(Me.picThemeColor2)
        Me.pgSubMain.Controls.Add(Me.picThemeColor6)
        Me.pgSubMain.Controls.Add(Me.picThemeColor3)
        Me.pgSubMain.Controls.Add(Me.picThemeColor5)
        Me.pgSubMain.Controls.Add(Me.picThemeColor4)
        Me.pgSubMain.Flags = 63998
        Me.pgSubMain.LastVisibleSet = True
        Me.pgSubMain.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pgSubMain.Name = "pgSubMain"
        Me.pgSubMain.Padding = New System.Windows.Forms.Padding(8)
        Me.pgSubMain.Size = New System.Drawing.Size(550, 257)
        Me.pgSubMain.Text = "Jahr, Optik und Aufbau festlegen"
        Me.pgSubMain.ToolTipTitle = "Page ToolTip"
        Me.pgSubMain.UniqueName = "A004DBF8D5924E0A4985BEA1B83302CD"
        '
        'btnPreview
        '
        Me.btnPreview.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        CType(Me.btnPreview, ComponentFactory.Krypton.Toolkit.ButtonSpec).Image = CType(resources.GetObject("btnPreview.Image"), System.Drawing.Image)
        CType(Me.btnPreview, ComponentFactory.Krypton.Toolkit.ButtonSpec).Style = CType(1, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        CType(Me.btnPreview, ComponentFactory.Krypton.Toolkit.ButtonSpec).Text = "Vorschau"
        CType(Me.btnPreview, ComponentFactory.Krypton.Toolkit.ButtonSpec).ToolTipBody = "Vorschau ein-/ausschalten"
        CType(Me.btnPreview, ComponentFactory.Krypton.Toolkit.ButtonSpec).UniqueName = "F7F8719DD8AA455A58ADCBA427AC80F5"
        '
        'cbGradients
        '
        Me.cbGradients.Location = New System.Drawing.Point(366, 180)
        Me.cbGradients.Name = "cbGradients"
        Me.cbGradients.Size = New System.Drawing.Size(154, 20)
        Me.cbGradients.TabIndex = 114
        Me.ttForm.SetToolTip(Me.cbGradients, "Wenn aktiviert, werden die Hintergründe für Überschrift und Zellen für Tagesdatum" & _
                " mit einem Farbverlauf versehen")
        Me.cbGradients.Values.Text = "Farbverläufe verwenden"
        '
        'cbDatesInCells
        '
        Me.cbDatesInCells.Location = New System.Drawing.Point(366, 206)
        Me.cbDatesInCells.Name = "cbDatesInCells"
        Me.cbDatesInCells.Size = New System.Drawing.Size(133, 20)
        Me.cbDatesInCells.TabIndex = 37
        Me.ttForm.SetToolTip(Me.cbDatesInCells, "Wenn aktiviert, wird das Tagesdatum mit dem Wochentag in die Zelle  eingefügt," & _
                vbCrLf & "andernfalls wird das Tagesdatum in einer feststehende Leiste links ausge" & _
                "gben")
        Me.cbDatesInCells.Values.Text = "Tagesdatum in Zelle"
        '
        'grpOrientation
        '
        Me.grpOrientation.AutoSize = True
        Me.grpOrientation.Location = New System.Drawing.Point(102, 148)
        Me.grpOrientation.Name = "grpOrientation"
        '
        'grpOrientation.Panel
        '
        Me.grpOrientation.Panel.Controls.Add(Me.obHorizontal)
        Me.grpOrientation.Panel.Controls.Add(Me.obVertical)
        Me.grpOrientation.Size = New System.Drawing.Size(154, 26)
        Me.grpOrientation.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.grpOrientation.TabIndex = 36
        '
        'obHorizontal
        '
        Me.obHorizontal.Location = New System.Drawing.Point(72, 3)
        Me.obHorizontal.Name = "obHorizontal"
        Me.obHorizontal.Size = New System.Drawing.Size(79, 20)
        Me.obHorizontal.TabIndex = 35
        Me.ttForm.SetToolTip(Me.obHorizontal, "Monatsnamen untereinander, Tage nebeneinander")
        Me.obHorizontal.Values.Text = "Horizontal"
        '
        'obVertical
        '
        Me.obVertical.Location = New System.Drawing.Point(2, 3)
        Me.obVertical.Name = "obVertical"
        Me.obVertical.Size = New System.Drawing.Size(64, 20)
        Me.obVertical.TabIndex = 34
        Me.ttForm.SetToolTip(Me.obVertical, "Monatsnamen nebeneinander, Tage untereinander")
        Me.obVertical.Values.Text = "Vertikal"
        '
        'obYearOther
        '
        Me.obYearOther.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.obYearOther.Location = New System.Drawing.Point(176, 11)
        Me.obYearOther.Name = "obYearOther"
        Me.obYearOther.Size = New System.Drawing.Size(22, 20)
        Me.obYearOther.TabIndex = 3
        Me.obYearOther.Values.Text = " "
        '
        'cbKWs
        '
        Me.cbKWs.Location = New System.Drawing.Point(102, 206)
        Me.cbKWs.Name = "cbKWs"
        Me.cbKWs.Size = New System.Drawing.Size(169, 20)
        Me.cbKWs.TabIndex = 19
        Me.ttForm.SetToolTip(Me.cbKWs, "Sollen Kalenderwochen in den Jahresplan eingetragen werden?")
        Me.cbKWs.Values.Text = "Kalenderwochen eintragen"
        '
        'obYear1
        '
        Me.obYear1.Location = New System.Drawing.Point(11, 11)
        Me.obYear1.Name = "obYear1"
        Me.obYear1.Size = New System.Drawing.Size(49, 20)
        Me.obYear1.TabIndex = 0
        Me.obYear1.Values.Text = "2010"
        '
        'cbMonatKurz
        '
        Me.cbMonatKurz.Location = New System.Drawing.Point(102, 180)
        Me.cbMonatKurz.Name = "cbMonatKurz"
        Me.cbMonatKurz.Size = New System.Drawing.Size(155, 20)
        Me.cbMonatKurz.TabIndex = 7
        Me.ttForm.SetToolTip(Me.cbMonatKurz, "Wenn aktiviert, werden Monatsnamen abgekürzt ausgegeben (Jan, Feb, Mär...)")
        Me.cbMonatKurz.Values.Text = "Monatsnamen abkürzen"
        '
        'obYear2
        '
        Me.obYear2.Location = New System.Drawing.Point(66, 11)
        Me.obYear2.Name = "obYear2"
        Me.obYear2.Size = New System.Drawing.Size(49, 20)
        Me.obYear2.TabIndex = 1
        Me.obYear2.Values.Text = "2011"
        '
        'lblColorTheme
        '
        Me.lblColorTheme.AutoSize = False
        Me.lblColorTheme.Location = New System.Drawing.Point(8, 51)
        Me.lblColorTheme.Name = "lblColorTheme"
        Me.lblColorTheme.Size = New System.Drawing.Size(88, 20)
        Me.lblColorTheme.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblColorTheme.TabIndex = 33
        Me.ttForm.SetToolTip(Me.lblColorTheme, "Farbschema für Jahresplan wählen")
        Me.lblColorTheme.Values.Text = "Farbschema:"
        '
        'obYear3
        '
        Me.obYear3.Location = New System.Drawing.Point(121, 11)
        Me.obYear3.Name = "obYear3"
        Me.obYear3.Size = New System.Drawing.Size(49, 20)
        Me.obYear3.TabIndex = 2
        Me.obYear3.Values.Text = "2012"
        '
        'lblBaseFontCell
        '
        Me.lblBaseFontCell.BackColor = System.Drawing.Color.White
        Me.lblBaseFontCell.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaseFontCell.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseFontCell.ForeColor = System.Drawing.Color.Black
        Me.lblBaseFontCell.Location = New System.Drawing.Point(102, 103)
        Me.lblBaseFontCell.Margin = New System.Windows.Forms.Padding(5, 2, 5, 5)
        Me.lblBaseFontCell.Name = "lblBaseFontCell"
        Me.lblBaseFontCell.Size = New System.Drawing.Size(195, 37)
        Me.lblBaseFontCell.TabIndex = 32
        Me.lblBaseFontCell.Text = "Beispiel"
        Me.lblBaseFontCell.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttForm.SetToolTip(Me.lblBaseFontCell, "Beispiel...")
        '
        'clYearOther
        '
        Me.clYearOther.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clYearOther.DropDownWidth = 83
        Me.clYearOther.Location = New System.Drawing.Point(204, 11)
        Me.clYearOther.Name = "clYearOther"
        Me.clYearOther.Size = New System.Drawing.Size(93, 21)
        Me.clYearOther.TabIndex = 4
        '
        'clBaseFont
        '
        Me.clBaseFont.AllowButtonSpecToolTips = True
        Me.clBaseFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clBaseFont.DropDownWidth = 250
        Me.clBaseFont.Location = New System.Drawing.Point(102, 80)
        Me.clBaseFont.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.clBaseFont.Name = "clBaseFont"
        Me.clBaseFont.Size = New System.Drawing.Size(195, 21)
        Me.clBaseFont.TabIndex = 30
        Me.ttForm.SetToolTip(Me.clBaseFont, "Basisschrift für Jahresplan wählen")
        '
        'dbtnColorTheme
        '
        Me.dbtnColorTheme.AutoSize = True
        Me.dbtnColorTheme.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dbtnColorTheme.ContextMenuStrip = Me.cmsThemeColors
        Me.dbtnColorTheme.Location = New System.Drawing.Point(102, 49)
        Me.dbtnColorTheme.Name = "dbtnColorTheme"
        Me.dbtnColorTheme.Size = New System.Drawing.Size(39, 24)
        Me.dbtnColorTheme.Splitter = False
        Me.dbtnColorTheme.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.dbtnColorTheme.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.dbtnColorTheme.TabIndex = 21
        Me.ttForm.SetToolTip(Me.dbtnColorTheme, "Farbschema für Jahresplan wählen")
        Me.dbtnColorTheme.Values.Image = CType(resources.GetObject("dbtnColorTheme.Values.Image"), System.Drawing.Image)
        Me.dbtnColorTheme.Values.Text = " "
        '
        'cmsThemeColors
        '
        Me.cmsThemeColors.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmsThemeColors.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsTCDummy})
        Me.cmsThemeColors.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.cmsThemeColors.Name = "cmsThemeColors"
        Me.cmsThemeColors.ShowCheckMargin = True
        Me.cmsThemeColors.Size = New System.Drawing.Size(149, 26)
        '
        'cmsTCDummy
        '
        Me.cmsTCDummy.Name = "cmsTCDummy"
        Me.cmsTCDummy.Size = New System.Drawing.Size(148, 22)
        Me.cmsTCDummy.Text = "Dummy..."
        '
        'lblBaseFont
        '
        Me.lblBaseFont.AutoSize = False
        Me.lblBaseFont.Location = New System.Drawing.Point(8, 81)
        Me.lblBaseFont.Name = "lblBaseFont"
        Me.lblBaseFont.Size = New System.Drawing.Size(88, 20)
        Me.lblBaseFont.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblBaseFont.TabIndex = 29
        Me.ttForm.SetToolTip(Me.lblBaseFont, "Basisschrift für Jahresplan wählen")
        Me.lblBaseFont.Values.Text = "Basisschrift:"
        '
        'picThemeColor1
        '
        Me.picThemeColor1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.picThemeColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picThemeColor1.Location = New System.Drawing.Point(156, 53)
        Me.picThemeColor1.Name = "picThemeColor1"
        Me.picThemeColor1.Size = New System.Drawing.Size(18, 18)
        Me.picThemeColor1.TabIndex = 22
        Me.picThemeColor1.TabStop = False
        '
        'lblOrientationTXT
        '
        Me.lblOrientationTXT.AutoSize = False
        Me.lblOrientationTXT.Location = New System.Drawing.Point(8, 152)
        Me.lblOrientationTXT.Name = "lblOrientationTXT"
        Me.lblOrientationTXT.Size = New System.Drawing.Size(88, 20)
        Me.lblOrientationTXT.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblOrientationTXT.TabIndex = 28
        Me.lblOrientationTXT.Values.Text = "Ausrichtung:"
        '
        'picThemeColor2
        '
        Me.picThemeColor2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.picThemeColor2.Location = New System.Drawing.Point(178, 55)
        Me.picThemeColor2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.picThemeColor2.Name = "picThemeColor2"
        Me.picThemeColor2.Size = New System.Drawing.Size(16, 16)
        Me.picThemeColor2.TabIndex = 23
        Me.picThemeColor2.TabStop = False
        '
        'picThemeColor6
        '
        Me.picThemeColor6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.picThemeColor6.Location = New System.Drawing.Point(250, 55)
        Me.picThemeColor6.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.picThemeColor6.Name = "picThemeColor6"
        Me.picThemeColor6.Size = New System.Drawing.Size(16, 16)
        Me.picThemeColor6.TabIndex = 27
        Me.picThemeColor6.TabStop = False
        '
        'picThemeColor3
        '
        Me.picThemeColor3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.picThemeColor3.Location = New System.Drawing.Point(196, 55)
        Me.picThemeColor3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.picThemeColor3.Name = "picThemeColor3"
        Me.picThemeColor3.Size = New System.Drawing.Size(16, 16)
        Me.picThemeColor3.TabIndex = 24
        Me.picThemeColor3.TabStop = False
        '
        'picThemeColor5
        '
        Me.picThemeColor5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.picThemeColor5.Location = New System.Drawing.Point(232, 55)
        Me.picThemeColor5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.picThemeColor5.Name = "picThemeColor5"
        Me.picThemeColor5.Size = New System.Drawing.Size(16, 16)
        Me.picThemeColor5.TabIndex = 26
        Me.picThemeColor5.TabStop = False
        '
        'picThemeColor4
        '
        Me.picThemeColor4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.picThemeColor4.Location = New System.Drawing.Point(214, 55)
        Me.picThemeColor4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.picThemeColor4.Name = "picThemeColor4"
        Me.picThemeColor4.Size = New System.Drawing.Size(16, 16)
        Me.picThemeColor4.TabIndex = 25
        Me.picThemeColor4.TabStop = False
        '
        'pgSubInsertTab
        '
        Me.pgSubInsertTab.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pgSubInsertTab.Controls.Add(Me.frTabColorSample)
        Me.pgSubInsertTab.Controls.Add(Me.lstInsertSheets)
        Me.pgSubInsertTab.Controls.Add(Me.btnChooseTabColor)
        Me.pgSubInsertTab.Controls.Add(Me.lblInsertAtTXT)
        Me.pgSubInsertTab.Controls.Add(Me.lblTOCSheetNameTXT)
        Me.pgSubInsertTab.Controls.Add(Me.txtSheetName)
        Me.pgSubInsertTab.Controls.Add(Me.lblTabColorTXT)
        Me.pgSubInsertTab.Flags = 63998
        Me.pgSubInsertTab.LastVisibleSet = True
        Me.pgSubInsertTab.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pgSubInsertTab.Name = "pgSubInsertTab"
        Me.pgSubInsertTab.Padding = New System.Windows.Forms.Padding(8)
        Me.pgSubInsertTab.Size = New System.Drawing.Size(550, 257)
        Me.pgSubInsertTab.Text = "Optionen für Tabellenblatt"
        Me.pgSubInsertTab.ToolTipTitle = "Page ToolTip"
        Me.pgSubInsertTab.UniqueName = "0592126F6F2F40B99E82D7D26FBA8B99"
        '
        'frTabColorSample
        '
        Me.frTabColorSample.Location = New System.Drawing.Point(110, 230)
        Me.frTabColorSample.Name = "frTabColorSample"
        '
        'frTabColorSample.Panel
        '
        Me.frTabColorSample.Panel.Controls.Add(Me.lblTabColor)
        Me.frTabColorSample.Size = New System.Drawing.Size(157, 22)
        Me.frTabColorSample.StateCommon.Back.Color1 = System.Drawing.Color.Silver
        Me.frTabColorSample.StateCommon.Back.Color2 = System.Drawing.Color.White
        Me.frTabColorSample.StateCommon.Back.ColorAngle = -90.0!
        Me.frTabColorSample.StateCommon.Back.ColorStyle = CType(28, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.frTabColorSample.TabIndex = 33
        '
        'lblTabColor
        '
        Me.lblTabColor.BackColor = System.Drawing.Color.Transparent
        Me.lblTabColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTabColor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabColor.Location = New System.Drawing.Point(0, 0)
        Me.lblTabColor.Name = "lblTabColor"
        Me.lblTabColor.Size = New System.Drawing.Size(155, 20)
        Me.lblTabColor.TabIndex = 5
        Me.lblTabColor.Text = "Tabelle1"
        Me.lblTabColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttForm.SetToolTip(Me.lblTabColor, "Beispiel...")
        '
        'lstInsertSheets
        '
        Me.lstInsertSheets.Location = New System.Drawing.Point(110, 39)
        Me.lstInsertSheets.Margin = New System.Windows.Forms.Padding(5)
        Me.lstInsertSheets.Name = "lstInsertSheets"
        Me.lstInsertSheets.Size = New System.Drawing.Size(187, 185)
        Me.lstInsertSheets.TabIndex = 32
        '
        'btnChooseTabColor
        '
        Me.btnChooseTabColor.Location = New System.Drawing.Point(273, 230)
        Me.btnChooseTabColor.Name = "btnChooseTabColor"
        Me.btnChooseTabColor.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.btnChooseTabColor.Size = New System.Drawing.Size(24, 24)
        Me.btnChooseTabColor.TabIndex = 6
        Me.ttForm.SetToolTip(Me.btnChooseTabColor, "Farbe wählen")
        Me.btnChooseTabColor.Values.Image = CType(resources.GetObject("btnChooseTabColor.Values.Image"), System.Drawing.Image)
        Me.btnChooseTabColor.Values.Text = ""
        '
        'lblInsertAtTXT
        '
        Me.lblInsertAtTXT.AutoSize = False
        Me.lblInsertAtTXT.Location = New System.Drawing.Point(16, 37)
        Me.lblInsertAtTXT.Name = "lblInsertAtTXT"
        Me.lblInsertAtTXT.Size = New System.Drawing.Size(88, 20)
        Me.lblInsertAtTXT.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblInsertAtTXT.TabIndex = 0
        Me.ttForm.SetToolTip(Me.lblInsertAtTXT, "Einfügeposition festlegen")
        Me.lblInsertAtTXT.Values.Text = "Einfügen:"
        '
        'lblTOCSheetNameTXT
        '
        Me.lblTOCSheetNameTXT.AutoSize = False
        Me.lblTOCSheetNameTXT.Location = New System.Drawing.Point(16, 11)
        Me.lblTOCSheetNameTXT.Name = "lblTOCSheetNameTXT"
        Me.lblTOCSheetNameTXT.Size = New System.Drawing.Size(88, 20)
        Me.lblTOCSheetNameTXT.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTOCSheetNameTXT.TabIndex = 2
        Me.ttForm.SetToolTip(Me.lblTOCSheetNameTXT, "Name des Tabellenblattes mit Jahresplan")
        Me.lblTOCSheetNameTXT.Values.Text = "Name:"
        '
        'txtSheetName
        '
        Me.txtSheetName.Location = New System.Drawing.Point(110, 11)
        Me.txtSheetName.Name = "txtSheetName"
        Me.txtSheetName.Size = New System.Drawing.Size(187, 20)
        Me.txtSheetName.TabIndex = 3
        Me.txtSheetName.Text = "Jahresplan 2010"
        Me.ttForm.SetToolTip(Me.txtSheetName, "Name des Tabellenblattes mit Jahresplan")
        '
        'lblTabColorTXT
        '
        Me.lblTabColorTXT.AutoSize = False
        Me.lblTabColorTXT.Location = New System.Drawing.Point(16, 230)
        Me.lblTabColorTXT.Name = "lblTabColorTXT"
        Me.lblTabColorTXT.Size = New System.Drawing.Size(88, 20)
        Me.lblTabColorTXT.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTabColorTXT.TabIndex = 2
        Me.ttForm.SetToolTip(Me.lblTabColorTXT, "Farbe für das Register des Tabellenblattes mit Jahresplan")
        Me.lblTabColorTXT.Values.Text = "Registerfarbe:"
        '
        'pgSubRedLetterDays
        '
        Me.pgSubRedLetterDays.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pgSubRedLetterDays.Controls.Add(Me.cbFeiertage)
        Me.pgSubRedLetterDays.Controls.Add(Me.lblEntryCell)
        Me.pgSubRedLetterDays.Controls.Add(Me.KryptonLabel2)
        Me.pgSubRedLetterDays.Controls.Add(Me.KryptonLabel1)
        Me.pgSubRedLetterDays.Controls.Add(Me.cbEntryBold)
        Me.pgSubRedLetterDays.Controls.Add(Me.cbEntryUnderline)
        Me.pgSubRedLetterDays.Controls.Add(Me.clEntrySize)
        Me.pgSubRedLetterDays.Controls.Add(Me.btnChooseEntryTextcolor)
        Me.pgSubRedLetterDays.Controls.Add(Me.clEntryFont)
        Me.pgSubRedLetterDays.Controls.Add(Me.cbEntryItalic)
        Me.pgSubRedLetterDays.Controls.Add(Me.btnChooseEntryBackcolor)
        Me.pgSubRedLetterDays.Flags = 65534
        Me.pgSubRedLetterDays.ImageSmall = My.Resources.Resources.Unchecked
        Me.pgSubRedLetterDays.LastVisibleSet = True
        Me.pgSubRedLetterDays.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pgSubRedLetterDays.Name = "pgSubRedLetterDays"
        Me.pgSubRedLetterDays.Padding = New System.Windows.Forms.Padding(8)
        Me.pgSubRedLetterDays.Size = New System.Drawing.Size(550, 257)
        Me.pgSubRedLetterDays.Text = "Feiertage eintragen"
        Me.pgSubRedLetterDays.ToolTipTitle = "Page ToolTip"
        Me.pgSubRedLetterDays.UniqueName = "F4B10364684D4097DA9E5713480D174A"
        '
        'cbFeiertage
        '
        Me.cbFeiertage.Location = New System.Drawing.Point(11, 11)
        Me.cbFeiertage.Name = "cbFeiertage"
        Me.cbFeiertage.Size = New System.Drawing.Size(129, 20)
        Me.cbFeiertage.TabIndex = 11
        Me.ttForm.SetToolTip(Me.cbFeiertage, "Sollen Feiertage in den Jahresplan eingetragen werden?")
        Me.cbFeiertage.Values.Text = "Feiertage eintragen"
        '
        'lblEntryCell
        '
        Me.lblEntryCell.BackColor = System.Drawing.Color.White
        Me.lblEntryCell.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEntryCell.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntryCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntryCell.ForeColor = System.Drawing.Color.Black
        Me.lblEntryCell.Location = New System.Drawing.Point(84, 98)
        Me.lblEntryCell.Margin = New System.Windows.Forms.Padding(5)
        Me.lblEntryCell.Name = "lblEntryCell"
        Me.lblEntryCell.Size = New System.Drawing.Size(202, 37)
        Me.lblEntryCell.TabIndex = 10
        Me.lblEntryCell.Text = "Beispiel"
        Me.lblEntryCell.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttForm.SetToolTip(Me.lblEntryCell, "Beispiel...")
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.AutoSize = False
        Me.KryptonLabel2.Location = New System.Drawing.Point(13, 69)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(5, 5, 1, 5)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(69, 20)
        Me.KryptonLabel2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonLabel2.TabIndex = 15
        Me.ttForm.SetToolTip(Me.KryptonLabel2, "Formatierung für Feiertage einstellen")
        Me.KryptonLabel2.Values.Text = "Format:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = False
        Me.KryptonLabel1.Location = New System.Drawing.Point(13, 39)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(5, 5, 1, 5)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(69, 20)
        Me.KryptonLabel1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonLabel1.TabIndex = 7
        Me.ttForm.SetToolTip(Me.KryptonLabel1, "Schriftart für Feiertage wählen")
        Me.KryptonLabel1.Values.Text = "Schrift:"
        '
        'cbEntryBold
        '
        Me.cbEntryBold.Location = New System.Drawing.Point(202, 69)
        Me.cbEntryBold.Margin = New System.Windows.Forms.Padding(5)
        Me.cbEntryBold.Name = "cbEntryBold"
        Me.cbEntryBold.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.cbEntryBold.Size = New System.Drawing.Size(24, 24)
        Me.cbEntryBold.TabIndex = 16
        Me.ttForm.SetToolTip(Me.cbEntryBold, "Fett an/aus")
        CType(Me.cbEntryBold, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "F"
        '
        'cbEntryUnderline
        '
        Me.cbEntryUnderline.Location = New System.Drawing.Point(262, 69)
        Me.cbEntryUnderline.Margin = New System.Windows.Forms.Padding(5)
        Me.cbEntryUnderline.Name = "cbEntryUnderline"
        Me.cbEntryUnderline.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.cbEntryUnderline.Size = New System.Drawing.Size(24, 24)
        Me.cbEntryUnderline.TabIndex = 18
        Me.ttForm.SetToolTip(Me.cbEntryUnderline, "Unterstrichen an/aus")
        CType(Me.cbEntryUnderline, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "U"
        '
        'clEntrySize
        '
        Me.clEntrySize.AllowButtonSpecToolTips = True
        Me.clEntrySize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clEntrySize.DropDownWidth = 100
        Me.clEntrySize.Location = New System.Drawing.Point(238, 38)
        Me.clEntrySize.Margin = New System.Windows.Forms.Padding(5)
        Me.clEntrySize.Name = "clEntrySize"
        Me.clEntrySize.Size = New System.Drawing.Size(57, 21)
        Me.clEntrySize.TabIndex = 8
        Me.ttForm.SetToolTip(Me.clEntrySize, "Schriftgröße für Feiertage wählen")
        '
        'btnChooseEntryTextcolor
        '
        Me.btnChooseEntryTextcolor.Location = New System.Drawing.Point(84, 69)
        Me.btnChooseEntryTextcolor.Margin = New System.Windows.Forms.Padding(5)
        Me.btnChooseEntryTextcolor.Name = "btnChooseEntryTextcolor"
        Me.btnChooseEntryTextcolor.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.btnChooseEntryTextcolor.Size = New System.Drawing.Size(24, 24)
        Me.btnChooseEntryTextcolor.TabIndex = 13
        Me.ttForm.SetToolTip(Me.btnChooseEntryTextcolor, "Textfarbe wählen")
        Me.btnChooseEntryTextcolor.Values.Image = CType(resources.GetObject("btnChooseEntryTextcolor.Values.Image"), System.Drawing.Image)
        Me.btnChooseEntryTextcolor.Values.Text = ""
        '
        'clEntryFont
        '
        Me.clEntryFont.AllowButtonSpecToolTips = True
        Me.clEntryFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clEntryFont.DropDownWidth = 198
        Me.clEntryFont.Location = New System.Drawing.Point(84, 38)
        Me.clEntryFont.Margin = New System.Windows.Forms.Padding(1, 5, 5, 5)
        Me.clEntryFont.Name = "clEntryFont"
        Me.clEntryFont.Size = New System.Drawing.Size(153, 21)
        Me.clEntryFont.TabIndex = 9
        Me.ttForm.SetToolTip(Me.clEntryFont, "Schriftart für Feiertage wählen")
        '
        'cbEntryItalic
        '
        Me.cbEntryItalic.Location = New System.Drawing.Point(232, 69)
        Me.cbEntryItalic.Margin = New System.Windows.Forms.Padding(5)
        Me.cbEntryItalic.Name = "cbEntryItalic"
        Me.cbEntryItalic.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.cbEntryItalic.Size = New System.Drawing.Size(24, 24)
        Me.cbEntryItalic.TabIndex = 17
        Me.ttForm.SetToolTip(Me.cbEntryItalic, "Kursiv an/aus")
        CType(Me.cbEntryItalic, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "K"
        '
        'btnChooseEntryBackcolor
        '
        Me.btnChooseEntryBackcolor.Location = New System.Drawing.Point(114, 69)
        Me.btnChooseEntryBackcolor.Margin = New System.Windows.Forms.Padding(5)
        Me.btnChooseEntryBackcolor.Name = "btnChooseEntryBackcolor"
        Me.btnChooseEntryBackcolor.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.btnChooseEntryBackcolor.Size = New System.Drawing.Size(24, 24)
        Me.btnChooseEntryBackcolor.TabIndex = 14
        Me.ttForm.SetToolTip(Me.btnChooseEntryBackcolor, "Hintergrundfarbe wählen")
        Me.btnChooseEntryBackcolor.Values.Image = CType(resources.GetObject("btnChooseEntryBackcolor.Values.Image"), System.Drawing.Image)
        Me.btnChooseEntryBackcolor.Values.Text = ""
        '
        'pgSubHolidays
        '
        Me.pgSubHolidays.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pgSubHolidays.Controls.Add(Me.lblHolidaysCell)
        Me.pgSubHolidays.Controls.Add(Me.KryptonLabel4)
        Me.pgSubHolidays.Controls.Add(Me.btnChooseHolidaysBackcolor)
        Me.pgSubHolidays.Controls.Add(Me.cbFerien)
        Me.pgSubHolidays.Flags = 65534
        Me.pgSubHolidays.ImageSmall = My.Resources.Resources.Unchecked
        Me.pgSubHolidays.LastVisibleSet = True
        Me.pgSubHolidays.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pgSubHolidays.Name = "pgSubHolidays"
        Me.pgSubHolidays.Padding = New System.Windows.Forms.Padding(8)
        Me.pgSubHolidays.Size = New System.Drawing.Size(550, 257)
        Me.pgSubHolidays.Text = "Ferientermine hervorheben"
        Me.pgSubHolidays.ToolTipTitle = "Page ToolTip"
        Me.pgSubHolidays.UniqueName = "0560E43320C1483944B97525D9F33B08"
        '
        'lblHolidaysCell
        '
        Me.lblHolidaysCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHolidaysCell.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHolidaysCell.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHolidaysCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHolidaysCell.ForeColor = System.Drawing.Color.Black
        Me.lblHolidaysCell.Location = New System.Drawing.Point(96, 39)
        Me.lblHolidaysCell.Margin = New System.Windows.Forms.Padding(5)
        Me.lblHolidaysCell.Name = "lblHolidaysCell"
        Me.lblHolidaysCell.Size = New System.Drawing.Size(32, 32)
        Me.lblHolidaysCell.TabIndex = 16
        Me.lblHolidaysCell.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttForm.SetToolTip(Me.lblHolidaysCell, "Beispiel...")
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.AutoSize = False
        Me.KryptonLabel4.Location = New System.Drawing.Point(22, 39)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(5, 5, 1, 5)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(69, 20)
        Me.KryptonLabel4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonLabel4.TabIndex = 18
        Me.KryptonLabel4.Values.Text = "Format:"
        '
        'btnChooseHolidaysBackcolor
        '
        Me.btnChooseHolidaysBackcolor.Location = New System.Drawing.Point(138, 39)
        Me.btnChooseHolidaysBackcolor.Margin = New System.Windows.Forms.Padding(5)
        Me.btnChooseHolidaysBackcolor.Name = "btnChooseHolidaysBackcolor"
        Me.btnChooseHolidaysBackcolor.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.btnChooseHolidaysBackcolor.Size = New System.Drawing.Size(24, 24)
        Me.btnChooseHolidaysBackcolor.TabIndex = 17
        Me.ttForm.SetToolTip(Me.btnChooseHolidaysBackcolor, "Hintergrundfarbe wählen")
        Me.btnChooseHolidaysBackcolor.Values.Image = CType(resources.GetObject("btnChooseHolidaysBackcolor.Values.Image"), System.Drawing.Image)
        Me.btnChooseHolidaysBackcolor.Values.Text = ""
        '
        'cbFerien
        '
        Me.cbFerien.Location = New System.Drawing.Point(11, 11)
        Me.cbFerien.Name = "cbFerien"
        Me.cbFerien.Size = New System.Drawing.Size(172, 20)
        Me.cbFerien.TabIndex = 12
        Me.ttForm.SetToolTip(Me.cbFerien, "Sollen Ferienzeiten im Jahresplan farbig markiert werden?")
        Me.cbFerien.Values.Text = "Ferientermine hervorheben"
        '
        'pgSubSpecialDays
        '
        Me.pgSubSpecialDays.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pgSubSpecialDays.Controls.Add(Me.cbMoFrBold)
        Me.pgSubSpecialDays.Controls.Add(Me.btnChooseColorMoFrText)
        Me.pgSubSpecialDays.Controls.Add(Me.lblMoFrCell)
        Me.pgSubSpecialDays.Controls.Add(Me.btnChooseColorMoFrBack)
        Me.pgSubSpecialDays.Controls.Add(Me.cbSaBold)
        Me.pgSubSpecialDays.Controls.Add(Me.btnChooseColorSaText)
        Me.pgSubSpecialDays.Controls.Add(Me.cbSoBold)
        Me.pgSubSpecialDays.Controls.Add(Me.btnChooseColorSoText)
        Me.pgSubSpecialDays.Controls.Add(Me.grpLineSpecialDays)
        Me.pgSubSpecialDays.Controls.Add(Me.lblSoCell)
        Me.pgSubSpecialDays.Controls.Add(Me.btnChooseColorSoBack)
        Me.pgSubSpecialDays.Controls.Add(Me.lblSaCell)
        Me.pgSubSpecialDays.Controls.Add(Me.btnChooseColorSaBack)
        Me.pgSubSpecialDays.Controls.Add(Me.cbFr)
        Me.pgSubSpecialDays.Controls.Add(Me.cbDo)
        Me.pgSubSpecialDays.Controls.Add(Me.cbMi)
        Me.pgSubSpecialDays.Controls.Add(Me.cbDi)
        Me.pgSubSpecialDays.Controls.Add(Me.cbMo)
        Me.pgSubSpecialDays.Controls.Add(Me.cbSo)
        Me.pgSubSpecialDays.Controls.Add(Me.cbSa)
        Me.pgSubSpecialDays.Flags = 65534
        Me.pgSubSpecialDays.ImageSmall = My.Resources.Resources.Checked
        Me.pgSubSpecialDays.LastVisibleSet = True
        Me.pgSubSpecialDays.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pgSubSpecialDays.Name = "pgSubSpecialDays"
        Me.pgSubSpecialDays.Size = New System.Drawing.Size(550, 257)
        Me.pgSubSpecialDays.Text = "Bestimmte Tage hervorheben"
        Me.pgSubSpecialDays.ToolTipTitle = "Page ToolTip"
        Me.pgSubSpecialDays.UniqueName = "1AF2E0C9F8EB42FF1988A6BCA8F0D605"
        '
        'cbMoFrBold
        '
        Me.cbMoFrBold.Location = New System.Drawing.Point(238, 112)
        Me.cbMoFrBold.Name = "cbMoFrBold"
        Me.cbMoFrBold.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.cbMoFrBold.Size = New System.Drawing.Size(24, 24)
        Me.cbMoFrBold.TabIndex = 40
        Me.ttForm.SetToolTip(Me.cbMoFrBold, "Fett an/aus")
        CType(Me.cbMoFrBold, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "F"
        '
        'btnChooseColorMoFrText
        '
        Me.btnChooseColorMoFrText.Location = New System.Drawing.Point(178, 112)
        Me.btnChooseColorMoFrText.Name = "btnChooseColorMoFrText"
        Me.btnChooseColorMoFrText.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.btnChooseColorMoFrText.Size = New System.Drawing.Size(24, 24)
        Me.btnChooseColorMoFrText.TabIndex = 39
        Me.ttForm.SetToolTip(Me.btnChooseColorMoFrText, "Textfarbe wählen")
        Me.btnChooseColorMoFrText.Values.Image = CType(resources.GetObject("btnChooseColorMoFrText.Values.Image"), System.Drawing.Image)
        Me.btnChooseColorMoFrText.Values.Text = ""
        '
        'lblMoFrCell
        '
        Me.lblMoFrCell.BackColor = System.Drawing.Color.Silver
        Me.lblMoFrCell.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMoFrCell.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMoFrCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoFrCell.ForeColor = System.Drawing.Color.Black
        Me.lblMoFrCell.Location = New System.Drawing.Point(136, 112)
        Me.lblMoFrCell.Margin = New System.Windows.Forms.Padding(5)
        Me.lblMoFrCell.Name = "lblMoFrCell"
        Me.lblMoFrCell.Size = New System.Drawing.Size(32, 32)
        Me.lblMoFrCell.TabIndex = 37
        Me.lblMoFrCell.Text = "Xx"
        Me.lblMoFrCell.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttForm.SetToolTip(Me.lblMoFrCell, "Beispiel...")
        '
        'btnChooseColorMoFrBack
        '
        Me.btnChooseColorMoFrBack.Location = New System.Drawing.Point(208, 112)
        Me.btnChooseColorMoFrBack.Name = "btnChooseColorMoFrBack"
        Me.btnChooseColorMoFrBack.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.btnChooseColorMoFrBack.Size = New System.Drawing.Size(24, 24)
        Me.btnChooseColorMoFrBack.TabIndex = 38
        Me.ttForm.SetToolTip(Me.btnChooseColorMoFrBack, "Hintergrundfarbe wählen")
        Me.btnChooseColorMoFrBack.Values.Image = CType(resources.GetObject("btnChooseColorMoFrBack.Values.Image"), System.Drawing.Image)
        Me.btnChooseColorMoFrBack.Values.Text = ""
        '
        'cbSaBold
        '
        Me.cbSaBold.Location = New System.Drawing.Point(238, 13)
        Me.cbSaBold.Name = "cbSaBold"
        Me.cbSaBold.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.cbSaBold.Size = New System.Drawing.Size(24, 24)
        Me.cbSaBold.TabIndex = 36
        Me.ttForm.SetToolTip(Me.cbSaBold, "Fett an/aus")
        CType(Me.cbSaBold, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "F"
        '
        'btnChooseColorSaText
        '
        Me.btnChooseColorSaText.Location = New System.Drawing.Point(178, 13)
        Me.btnChooseColorSaText.Name = "btnChooseColorSaText"
        Me.btnChooseColorSaText.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.btnChooseColorSaText.Size = New System.Drawing.Size(24, 24)
        Me.btnChooseColorSaText.TabIndex = 35
        Me.ttForm.SetToolTip(Me.btnChooseColorSaText, "Textfarbe wählen")
        Me.btnChooseColorSaText.Values.Image = CType(resources.GetObject("btnChooseColorSaText.Values.Image"), System.Drawing.Image)
        Me.btnChooseColorSaText.Values.Text = ""
        '
        'cbSoBold
        '
        Me.cbSoBold.Location = New System.Drawing.Point(238, 53)
        Me.cbSoBold.Name = "cbSoBold"
        Me.cbSoBold.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.cbSoBold.Size = New System.Drawing.Size(24, 24)
        Me.cbSoBold.TabIndex = 34
        Me.ttForm.SetToolTip(Me.cbSoBold, "Fett an/aus")
        CType(Me.cbSoBold, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "F"
        '
        'btnChooseColorSoText
        '
        Me.btnChooseColorSoText.Location = New System.Drawing.Point(178, 53)
        Me.btnChooseColorSoText.Name = "btnChooseColorSoText"
        Me.btnChooseColorSoText.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.btnChooseColorSoText.Size = New System.Drawing.Size(24, 24)
        Me.btnChooseColorSoText.TabIndex = 33
        Me.ttForm.SetToolTip(Me.btnChooseColorSoText, "Textfarbe wählen")
        Me.btnChooseColorSoText.Values.Image = CType(resources.GetObject("btnChooseColorSoText.Values.Image"), System.Drawing.Image)
        Me.btnChooseColorSoText.Values.Text = ""
        '
        'grpLineSpecialDays
        '
        Me.grpLineSpecialDays.Location = New System.Drawing.Point(11, 98)
        Me.grpLineSpecialDays.Margin = New System.Windows.Forms.Padding(8)
        Me.grpLineSpecialDays.Name = "grpLineSpecialDays"
        Me.grpLineSpecialDays.Size = New System.Drawing.Size(286, 3)
        Me.grpLineSpecialDays.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grpLineSpecialDays.StateCommon.Back.Color2 = System.Drawing.Color.White
        Me.grpLineSpecialDays.StateCommon.Back.ColorAngle = -360.0!
        Me.grpLineSpecialDays.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Solid
        Me.grpLineSpecialDays.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.grpLineSpecialDays.TabIndex = 32
        '
        'lblSoCell
        '
        Me.lblSoCell.BackColor = System.Drawing.Color.Silver
        Me.lblSoCell.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSoCell.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSoCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoCell.ForeColor = System.Drawing.Color.Black
        Me.lblSoCell.Location = New System.Drawing.Point(136, 53)
        Me.lblSoCell.Margin = New System.Windows.Forms.Padding(5)
        Me.lblSoCell.Name = "lblSoCell"
        Me.lblSoCell.Size = New System.Drawing.Size(32, 32)
        Me.lblSoCell.TabIndex = 30
        Me.lblSoCell.Text = "So"
        Me.lblSoCell.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttForm.SetToolTip(Me.lblSoCell, "Beispiel...")
        '
        'btnChooseColorSoBack
        '
        Me.btnChooseColorSoBack.Location = New System.Drawing.Point(208, 53)
        Me.btnChooseColorSoBack.Name = "btnChooseColorSoBack"
        Me.btnChooseColorSoBack.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.btnChooseColorSoBack.Size = New System.Drawing.Size(24, 24)
        Me.btnChooseColorSoBack.TabIndex = 31
        Me.ttForm.SetToolTip(Me.btnChooseColorSoBack, "Hintergrundfarbe wählen")
        Me.btnChooseColorSoBack.Values.Image = CType(resources.GetObject("btnChooseColorSoBack.Values.Image"), System.Drawing.Image)
        Me.btnChooseColorSoBack.Values.Text = ""
        '
        'lblSaCell
        '
        Me.lblSaCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSaCell.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSaCell.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaCell.ForeColor = System.Drawing.Color.Black
        Me.lblSaCell.Location = New System.Drawing.Point(136, 13)
        Me.lblSaCell.Margin = New System.Windows.Forms.Padding(5)
        Me.lblSaCell.Name = "lblSaCell"
        Me.lblSaCell.Size = New System.Drawing.Size(32, 32)
        Me.lblSaCell.TabIndex = 28
        Me.lblSaCell.Text = "Sa"
        Me.lblSaCell.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttForm.SetToolTip(Me.lblSaCell, "Beispiel...")
        '
        'btnChooseColorSaBack
        '
        Me.btnChooseColorSaBack.Location = New System.Drawing.Point(208, 13)
        Me.btnChooseColorSaBack.Name = "btnChooseColorSaBack"
        Me.btnChooseColorSaBack.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.btnChooseColorSaBack.Size = New System.Drawing.Size(24, 24)
        Me.btnChooseColorSaBack.TabIndex = 29
        Me.ttForm.SetToolTip(Me.btnChooseColorSaBack, "Hintergrundfarbe wählen")
        Me.btnChooseColorSaBack.Values.Image = CType(resources.GetObject("btnChooseColorSaBack.Values.Image"), System.Drawing.Image)
        Me.btnChooseColorSaBack.Values.Text = ""
        '
        'cbFr
        '
        Me.cbFr.Location = New System.Drawing.Point(11, 216)
        Me.cbFr.Name = "cbFr"
        Me.cbFr.Size = New System.Drawing.Size(61, 20)
        Me.cbFr.TabIndex = 27
        Me.cbFr.Values.Text = "Freitag"
        '
        'cbDo
        '
        Me.cbDo.Location = New System.Drawing.Point(11, 190)
        Me.cbDo.Name = "cbDo"
        Me.cbDo.Size = New System.Drawing.Size(87, 20)
        Me.cbDo.TabIndex = 26
        Me.cbDo.Values.Text = "Donnerstag"
        '
        'cbMi
        '
        Me.cbMi.Location = New System.Drawing.Point(11, 164)
        Me.cbMi.Name = "cbMi"
        Me.cbMi.Size = New System.Drawing.Size(75, 20)
        Me.cbMi.TabIndex = 25
        Me.cbMi.Values.Text = "Mittwoch"
        '
        'cbDi
        '
        Me.cbDi.Location = New System.Drawing.Point(11, 138)
        Me.cbDi.Name = "cbDi"
        Me.cbDi.Size = New System.Drawing.Size(72, 20)
        Me.cbDi.TabIndex = 24
        Me.cbDi.Values.Text = "Dienstag"
        '
        'cbMo
        '
        Me.cbMo.Location = New System.Drawing.Point(11, 112)
        Me.cbMo.Name = "cbMo"
        Me.cbMo.Size = New System.Drawing.Size(67, 20)
        Me.cbMo.TabIndex = 23
        Me.cbMo.Values.Text = "Montag"
        '
        'cbSo
        '
        Me.cbSo.Location = New System.Drawing.Point(11, 53)
        Me.cbSo.Name = "cbSo"
        Me.cbSo.Size = New System.Drawing.Size(69, 20)
        Me.cbSo.TabIndex = 22
        Me.cbSo.Values.Text = "Sonntag"
        '
        'cbSa
        '
        Me.cbSa.Location = New System.Drawing.Point(11, 11)
        Me.cbSa.Name = "cbSa"
        Me.cbSa.Size = New System.Drawing.Size(70, 20)
        Me.cbSa.TabIndex = 21
        Me.cbSa.Values.Text = "Samstag"
        '
        'pgSubHeading
        '
        Me.pgSubHeading.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pgSubHeading.Controls.Add(Me.frHeadingSample)
        Me.pgSubHeading.Controls.Add(Me.cbHeadingUnderline)
        Me.pgSubHeading.Controls.Add(Me.KryptonLabel3)
        Me.pgSubHeading.Controls.Add(Me.cbHeadingItalic)
        Me.pgSubHeading.Controls.Add(Me.cbHeading)
        Me.pgSubHeading.Controls.Add(Me.cbHeadingBold)
        Me.pgSubHeading.Controls.Add(Me.btnChooseHeadingBackcolor)
        Me.pgSubHeading.Controls.Add(Me.btnChooseHeadingTextcolor)
        Me.pgSubHeading.Controls.Add(Me.lblHeadingFontTXT)
        Me.pgSubHeading.Controls.Add(Me.lblHeadingCellTXT)
        Me.pgSubHeading.Controls.Add(Me.clHeadingSize)
        Me.pgSubHeading.Controls.Add(Me.txtHeading)
        Me.pgSubHeading.Controls.Add(Me.clHeadingFont)
        Me.pgSubHeading.Flags = 65534
        Me.pgSubHeading.ImageSmall = My.Resources.Resources.Unchecked
        Me.pgSubHeading.LastVisibleSet = True
        Me.pgSubHeading.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pgSubHeading.Name = "pgSubHeading"
        Me.pgSubHeading.Padding = New System.Windows.Forms.Padding(8)
        Me.pgSubHeading.Size = New System.Drawing.Size(550, 257)
        Me.pgSubHeading.Text = "Überschrift einfügen"
        Me.pgSubHeading.ToolTipTitle = "Page ToolTip"
        Me.pgSubHeading.UniqueName = "D0EA7EC3A8D2473C67A1617D3CC9DF59"
        '
        'frHeadingSample
        '
        Me.frHeadingSample.Location = New System.Drawing.Point(74, 128)
        Me.frHeadingSample.Name = "frHeadingSample"
        '
        'frHeadingSample.Panel
        '
        Me.frHeadingSample.Panel.Controls.Add(Me.lblHeadingCell)
        Me.frHeadingSample.Size = New System.Drawing.Size(221, 41)
        Me.frHeadingSample.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.frHeadingSample.StateCommon.Back.Color2 = System.Drawing.Color.White
        Me.frHeadingSample.StateCommon.Back.ColorAngle = -90.0!
        Me.frHeadingSample.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Solid
        Me.frHeadingSample.TabIndex = 17
        '
        'lblHeadingCell
        '
        Me.lblHeadingCell.BackColor = System.Drawing.Color.Transparent
        Me.lblHeadingCell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeadingCell.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadingCell.ForeColor = System.Drawing.Color.Black
        Me.lblHeadingCell.Location = New System.Drawing.Point(0, 0)
        Me.lblHeadingCell.Margin = New System.Windows.Forms.Padding(5)
        Me.lblHeadingCell.Name = "lblHeadingCell"
        Me.lblHeadingCell.Size = New System.Drawing.Size(219, 39)
        Me.lblHeadingCell.TabIndex = 8
        Me.lblHeadingCell.Text = "Beispiel"
        Me.lblHeadingCell.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttForm.SetToolTip(Me.lblHeadingCell, "Beispiel...")
        '
        'cbHeadingUnderline
        '
        Me.cbHeadingUnderline.Location = New System.Drawing.Point(271, 100)
        Me.cbHeadingUnderline.Margin = New System.Windows.Forms.Padding(5)
        Me.cbHeadingUnderline.Name = "cbHeadingUnderline"
        Me.cbHeadingUnderline.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.cbHeadingUnderline.Size = New System.Drawing.Size(24, 24)
        Me.cbHeadingUnderline.TabIndex = 14
        Me.ttForm.SetToolTip(Me.cbHeadingUnderline, "Unterstrichen an/aus")
        CType(Me.cbHeadingUnderline, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "U"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.AutoSize = False
        Me.KryptonLabel3.Location = New System.Drawing.Point(11, 38)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(5, 5, 1, 5)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(61, 20)
        Me.KryptonLabel3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonLabel3.TabIndex = 16
        Me.KryptonLabel3.Values.Text = "Text:"
        '
        'cbHeadingItalic
        '
        Me.cbHeadingItalic.Location = New System.Drawing.Point(241, 100)
        Me.cbHeadingItalic.Margin = New System.Windows.Forms.Padding(5)
        Me.cbHeadingItalic.Name = "cbHeadingItalic"
        Me.cbHeadingItalic.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.cbHeadingItalic.Size = New System.Drawing.Size(24, 24)
        Me.cbHeadingItalic.TabIndex = 14
        Me.ttForm.SetToolTip(Me.cbHeadingItalic, "Kursiv an/aus")
        CType(Me.cbHeadingItalic, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "K"
        '
        'cbHeading
        '
        Me.cbHeading.Checked = True
        Me.cbHeading.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbHeading.Location = New System.Drawing.Point(11, 11)
        Me.cbHeading.Name = "cbHeading"
        Me.cbHeading.Size = New System.Drawing.Size(135, 20)
        Me.cbHeading.TabIndex = 15
        Me.ttForm.SetToolTip(Me.cbHeading, "Wenn aktiviert, wird über dem Jahresplan eine Überschrift ausgegeben")
        Me.cbHeading.Values.Text = "Überschrift einfügen"
        '
        'cbHeadingBold
        '
        Me.cbHeadingBold.Location = New System.Drawing.Point(211, 100)
        Me.cbHeadingBold.Margin = New System.Windows.Forms.Padding(5)
        Me.cbHeadingBold.Name = "cbHeadingBold"
        Me.cbHeadingBold.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.cbHeadingBold.Size = New System.Drawing.Size(24, 24)
        Me.cbHeadingBold.TabIndex = 14
        Me.ttForm.SetToolTip(Me.cbHeadingBold, "Fett an/aus")
        CType(Me.cbHeadingBold, ComponentFactory.Krypton.Toolkit.KryptonButton).Values.Text = "F"
        '
        'btnChooseHeadingBackcolor
        '
        Me.btnChooseHeadingBackcolor.Location = New System.Drawing.Point(104, 100)
        Me.btnChooseHeadingBackcolor.Margin = New System.Windows.Forms.Padding(5)
        Me.btnChooseHeadingBackcolor.Name = "btnChooseHeadingBackcolor"
        Me.btnChooseHeadingBackcolor.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.btnChooseHeadingBackcolor.Size = New System.Drawing.Size(24, 24)
        Me.btnChooseHeadingBackcolor.TabIndex = 10
        Me.ttForm.SetToolTip(Me.btnChooseHeadingBackcolor, "Hintergrundfarbe wählen")
        Me.btnChooseHeadingBackcolor.Values.Image = CType(resources.GetObject("btnChooseHeadingBackcolor.Values.Image"), System.Drawing.Image)
        Me.btnChooseHeadingBackcolor.Values.Text = ""
        '
        'btnChooseHeadingTextcolor
        '
        Me.btnChooseHeadingTextcolor.Location = New System.Drawing.Point(74, 100)
        Me.btnChooseHeadingTextcolor.Margin = New System.Windows.Forms.Padding(5)
        Me.btnChooseHeadingTextcolor.Name = "btnChooseHeadingTextcolor"
        Me.btnChooseHeadingTextcolor.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.False
        Me.btnChooseHeadingTextcolor.Size = New System.Drawing.Size(24, 24)
        Me.btnChooseHeadingTextcolor.TabIndex = 9
        Me.ttForm.SetToolTip(Me.btnChooseHeadingTextcolor, "Textfarbe wählen")
        Me.btnChooseHeadingTextcolor.Values.Image = CType(resources.GetObject("btnChooseHeadingTextcolor.Values.Image"), System.Drawing.Image)
        Me.btnChooseHeadingTextcolor.Values.Text = ""
        '
        'lblHeadingFontTXT
        '
        Me.lblHeadingFontTXT.AutoSize = False
        Me.lblHeadingFontTXT.Location = New System.Drawing.Point(11, 69)
        Me.lblHeadingFontTXT.Margin = New System.Windows.Forms.Padding(5, 5, 1, 5)
        Me.lblHeadingFontTXT.Name = "lblHeadingFontTXT"
        Me.lblHeadingFontTXT.Size = New System.Drawing.Size(61, 20)
        Me.lblHeadingFontTXT.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblHeadingFontTXT.TabIndex = 4
        Me.ttForm.SetToolTip(Me.lblHeadingFontTXT, "Schriftart und Schriftgröße für Überschrift")
        Me.lblHeadingFontTXT.Values.Text = "Schrift:"
        '
        'lblHeadingCellTXT
        '
        Me.lblHeadingCellTXT.AutoSize = False
        Me.lblHeadingCellTXT.Location = New System.Drawing.Point(11, 99)
        Me.lblHeadingCellTXT.Margin = New System.Windows.Forms.Padding(5, 5, 1, 5)
        Me.lblHeadingCellTXT.Name = "lblHeadingCellTXT"
        Me.lblHeadingCellTXT.Size = New System.Drawing.Size(61, 20)
        Me.lblHeadingCellTXT.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblHeadingCellTXT.TabIndex = 4
        Me.ttForm.SetToolTip(Me.lblHeadingCellTXT, "Hintergrund- und Vordergrundfarbe der Zelle mit Überschrift")
        Me.lblHeadingCellTXT.Values.Text = "Format:"
        '
        'clHeadingSize
        '
        Me.clHeadingSize.AllowButtonSpecToolTips = True
        Me.clHeadingSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clHeadingSize.DropDownWidth = 100
        Me.clHeadingSize.Location = New System.Drawing.Point(238, 69)
        Me.clHeadingSize.Margin = New System.Windows.Forms.Padding(0, 5, 5, 5)
        Me.clHeadingSize.Name = "clHeadingSize"
        Me.clHeadingSize.Size = New System.Drawing.Size(57, 21)
        Me.clHeadingSize.TabIndex = 6
        Me.ttForm.SetToolTip(Me.clHeadingSize, "Schriftgröße für Überschrift")
        '
        'txtHeading
        '
        Me.txtHeading.Location = New System.Drawing.Point(74, 39)
        Me.txtHeading.Margin = New System.Windows.Forms.Padding(1, 5, 5, 5)
        Me.txtHeading.Name = "txtHeading"
        Me.txtHeading.Size = New System.Drawing.Size(221, 20)
        Me.txtHeading.TabIndex = 5
        Me.txtHeading.Text = "Jahresplan 2010"
        Me.ttForm.SetToolTip(Me.txtHeading, "Text für Überschrift")
        '
        'clHeadingFont
        '
        Me.clHeadingFont.AllowButtonSpecToolTips = True
        Me.clHeadingFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clHeadingFont.DropDownWidth = 198
        Me.clHeadingFont.Location = New System.Drawing.Point(74, 69)
        Me.clHeadingFont.Margin = New System.Windows.Forms.Padding(1, 5, 1, 5)
        Me.clHeadingFont.Name = "clHeadingFont"
        Me.clHeadingFont.Size = New System.Drawing.Size(163, 21)
        Me.clHeadingFont.TabIndex = 6
        Me.ttForm.SetToolTip(Me.clHeadingFont, "Schriftart für Überschrift")
        '
        'pgOptions
        '
        Me.pgOptions.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pgOptions.Controls.Add(Me.grpRLDHolidays)
        Me.pgOptions.Controls.Add(Me.ucCommonOptions)
        Me.pgOptions.Flags = 65534
        Me.pgOptions.LastVisibleSet = True
        Me.pgOptions.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pgOptions.Name = "pgOptions"
        Me.pgOptions.Padding = New System.Windows.Forms.Padding(16)
        Me.pgOptions.Size = New System.Drawing.Size(574, 429)
        Me.pgOptions.Text = "Optionen"
        Me.pgOptions.ToolTipTitle = "Page ToolTip"
        Me.pgOptions.UniqueName = "15F922A47F2041B9AF9D77A3AE92407A"
        '
        'grpRLDHolidays
        '
        Me.grpRLDHolidays.CaptionStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.grpRLDHolidays.Location = New System.Drawing.Point(16, 272)
        Me.grpRLDHolidays.Name = "grpRLDHolidays"
        '
        'grpRLDHolidays.Panel
        '
        Me.grpRLDHolidays.Panel.Controls.Add(Me.clBundesland)
        Me.grpRLDHolidays.Panel.Controls.Add(Me.lblBundesland)
        Me.grpRLDHolidays.Panel.Controls.Add(Me.obSwiss)
        Me.grpRLDHolidays.Panel.Controls.Add(Me.obAustria)
        Me.grpRLDHolidays.Panel.Controls.Add(Me.obGermany)
        Me.grpRLDHolidays.Panel.Controls.Add(Me.lblCountry)
        Me.grpRLDHolidays.Size = New System.Drawing.Size(540, 138)
        Me.grpRLDHolidays.StateCommon.Back.Color2 = System.Drawing.Color.White
        Me.grpRLDHolidays.StateCommon.Back.ColorAngle = -90.0!
        Me.grpRLDHolidays.StateCommon.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Solid
        Me.grpRLDHolidays.TabIndex = 1
        Me.grpRLDHolidays.Values.Heading = "Feiertage und Ferien"
        '
        'clBundesland
        '
        Me.clBundesland.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clBundesland.DropDownWidth = 200
        Me.clBundesland.Location = New System.Drawing.Point(271, 72)
        Me.clBundesland.Name = "clBundesland"
        Me.clBundesland.Size = New System.Drawing.Size(243, 21)
        Me.clBundesland.Sorted = True
        Me.clBundesland.TabIndex = 7
        Me.ttForm.SetToolTip(Me.clBundesland, "Bundesländer/Kantone festlegen, für die Ferientremine  eingetragen und gekennzei" & _
                "chnet werden sollen")
        '
        'lblBundesland
        '
        Me.lblBundesland.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblBundesland.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.lblBundesland.Location = New System.Drawing.Point(22, 78)
        Me.lblBundesland.Name = "lblBundesland"
        Me.lblBundesland.Size = New System.Drawing.Size(244, 15)
        Me.lblBundesland.Text = "Ferien kennzeichnen für Bundesland/Kanton:"
        Me.ttForm.SetToolTip(Me.lblBundesland, "Bundesländer/Kantone festlegen, für die Ferientremine  eingetragen und gekennzei" & _
                "chnet werden sollen")
        '
        'obSwiss
        '
        Me.obSwiss.Location = New System.Drawing.Point(252, 29)
        Me.obSwiss.Name = "obSwiss"
        Me.obSwiss.Size = New System.Drawing.Size(91, 26)
        Me.obSwiss.TabIndex = 3
        Me.obSwiss.Values.Image = CType(resources.GetObject("obSwiss.Values.Image"), System.Drawing.Image)
        Me.obSwiss.Values.Text = "Schweiz"
        '
        'obAustria
        '
        Me.obAustria.Location = New System.Drawing.Point(143, 29)
        Me.obAustria.Name = "obAustria"
        Me.obAustria.Size = New System.Drawing.Size(103, 26)
        Me.obAustria.TabIndex = 2
        Me.obAustria.Values.Image = CType(resources.GetObject("obAustria.Values.Image"), System.Drawing.Image)
        Me.obAustria.Values.Text = "Österreich"
        '
        'obGermany
        '
        Me.obGermany.Checked = True
        Me.obGermany.Location = New System.Drawing.Point(22, 29)
        Me.obGermany.Name = "obGermany"
        Me.obGermany.Size = New System.Drawing.Size(115, 26)
        Me.obGermany.TabIndex = 1
        Me.obGermany.Values.Image = CType(resources.GetObject("obGermany.Values.Image"), System.Drawing.Image)
        Me.obGermany.Values.Text = "Deutschland"
        '
        'lblCountry
        '
        Me.lblCountry.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblCountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.lblCountry.Location = New System.Drawing.Point(16, 3)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(164, 15)
        Me.lblCountry.Text = "Land für Feiertage und Ferien:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(502, 480)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 30)
        Me.btnCancel.TabIndex = 0
        Me.ttForm.SetToolTip(Me.btnCancel, "Dialog schließen, zurück zu Excel")
        Me.btnCancel.Values.Text = "Abbrechen"
        '
        'KryptonManager
        '
        Me.KryptonManager.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Blue
        '
        'ColorDialog
        '
        Me.ColorDialog.AnyColor = True
        Me.ColorDialog.FullOpen = True
        '
        'btnTransparent
        '
        CType(Me.btnTransparent, ComponentFactory.Krypton.Toolkit.ButtonSpec).Image = CType(resources.GetObject("btnTransparent.Image"), System.Drawing.Image)
        CType(Me.btnTransparent, ComponentFactory.Krypton.Toolkit.ButtonSpec).ToolTipBody = "Fenster transparent ein/aus..."
        CType(Me.btnTransparent, ComponentFactory.Krypton.Toolkit.ButtonSpec).UniqueName = "EDC0AB692B194645FF853224889C9B6C"
        '
        'ucCommonOptions
        '
        Me.ucCommonOptions.AutoSize = True
        Me.ucCommonOptions.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ucCommonOptions.BackColor = System.Drawing.Color.Transparent
        Me.ucCommonOptions.Location = New System.Drawing.Point(16, 16)
        Me.ucCommonOptions.Margin = New System.Windows.Forms.Padding(0)
        Me.ucCommonOptions.Name = "ucCommonOptions"
        Me.ucCommonOptions.Size = New System.Drawing.Size(540, 248)
        Me.ucCommonOptions.TabIndex = 0
        Me.ucCommonOptions.theTaskpanes = Nothing
        '
        'frmMain
        '
        Me.AllowButtonSpecToolTips = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnTransparent})
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(600, 522)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DranoNia Jahresplan"
        Me.TextExtra = "vX.xx"
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.regMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.regMain.ResumeLayout(False)
        CType(Me.pgJahresplan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgJahresplan.ResumeLayout(False)
        CType(Me.regSubs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pgSubMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgSubMain.ResumeLayout(False)
        Me.pgSubMain.PerformLayout()
        CType(Me.grpOrientation.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOrientation.Panel.ResumeLayout(False)
        Me.grpOrientation.Panel.PerformLayout()
        CType(Me.grpOrientation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOrientation.ResumeLayout(False)
        CType(Me.clYearOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clBaseFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsThemeColors.ResumeLayout(False)
        CType(Me.picThemeColor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picThemeColor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picThemeColor6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picThemeColor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picThemeColor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picThemeColor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pgSubInsertTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgSubInsertTab.ResumeLayout(False)
        Me.pgSubInsertTab.PerformLayout()
        CType(Me.frTabColorSample.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frTabColorSample.Panel.ResumeLayout(False)
        CType(Me.frTabColorSample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frTabColorSample.ResumeLayout(False)
        CType(Me.pgSubRedLetterDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgSubRedLetterDays.ResumeLayout(False)
        Me.pgSubRedLetterDays.PerformLayout()
        CType(Me.clEntrySize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clEntryFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pgSubHolidays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgSubHolidays.ResumeLayout(False)
        Me.pgSubHolidays.PerformLayout()
        CType(Me.pgSubSpecialDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgSubSpecialDays.ResumeLayout(False)
        Me.pgSubSpecialDays.PerformLayout()
        CType(Me.grpLineSpecialDays.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpLineSpecialDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLineSpecialDays.ResumeLayout(False)
        CType(Me.pgSubHeading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgSubHeading.ResumeLayout(False)
        Me.pgSubHeading.PerformLayout()
        CType(Me.frHeadingSample.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frHeadingSample.Panel.ResumeLayout(False)
        CType(Me.frHeadingSample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frHeadingSample.ResumeLayout(False)
        CType(Me.clHeadingSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clHeadingFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pgOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgOptions.ResumeLayout(False)
        Me.pgOptions.PerformLayout()
        CType(Me.grpRLDHolidays.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRLDHolidays.Panel.ResumeLayout(False)
        Me.grpRLDHolidays.Panel.PerformLayout()
        CType(Me.grpRLDHolidays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRLDHolidays.ResumeLayout(False)
        CType(Me.clBundesland, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
