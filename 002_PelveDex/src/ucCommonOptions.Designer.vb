<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCommonOptions
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCommonOptions))
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.grpLanguage = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.picUS = New System.Windows.Forms.PictureBox
        Me.rbEnglish = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbGerman = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.picDE = New System.Windows.Forms.PictureBox
        Me.grpProto = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.cbDoProto = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.btnLOGDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnLOGClipboard = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnLOGNotepad = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnLOGExplorer = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAddIns = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblLOGPath = New System.Windows.Forms.LinkLabel
        Me.ttForm = New System.Windows.Forms.ToolTip(Me.components)
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.clrbtnTextboxes = New ComponentFactory.Krypton.Toolkit.KryptonColorButton
        Me.cbShowQuickInfos = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.clGradients = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.btnPrevGradient = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        Me.btnCurrAngle = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        Me.btnNextGradient = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        Me.clTaskPal = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.btnPrevTaskPal = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        Me.btnNextTaskPal = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        Me.clPaletteMode = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.btnPrevPal = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        Me.btnNextPal = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        Me.grpOptics = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.txtTest = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        CType(Me.grpLanguage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLanguage.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLanguage.Panel.SuspendLayout()
        Me.grpLanguage.SuspendLayout()
        CType(Me.picUS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpProto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpProto.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpProto.Panel.SuspendLayout()
        Me.grpProto.SuspendLayout()
        CType(Me.clGradients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clTaskPal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clPaletteMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpOptics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpOptics.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOptics.Panel.SuspendLayout()
        Me.grpOptics.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonManager
        '
        Me.KryptonManager.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver
        '
        'grpLanguage
        '
        Me.grpLanguage.CaptionStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.grpLanguage.Location = New System.Drawing.Point(0, 0)
        Me.grpLanguage.Margin = New System.Windows.Forms.Padding(0, 0, 8, 8)
        Me.grpLanguage.Name = "grpLanguage"
        '
        'grpLanguage.Panel
        '
        Me.grpLanguage.Panel.Controls.Add(Me.picUS)
        Me.grpLanguage.Panel.Controls.Add(Me.rbEnglish)
        Me.grpLanguage.Panel.Controls.Add(Me.rbGerman)
        Me.grpLanguage.Panel.Controls.Add(Me.picDE)
        Me.grpLanguage.Panel.Margin = New System.Windows.Forms.Padding(8)
        Me.grpLanguage.Size = New System.Drawing.Size(210, 120)
        Me.grpLanguage.StateNormal.Back.Color2 = System.Drawing.Color.White
        Me.grpLanguage.StateNormal.Back.ColorAngle = -90.0!
        Me.grpLanguage.StateNormal.Back.ColorStyle = CType(1, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.grpLanguage.TabIndex = 0
        Me.grpLanguage.Values.Heading = "Sprache/Language"
        '
        'picUS
        '
        Me.picUS.BackColor = System.Drawing.Color.Transparent
        Me.picUS.Image = CType(resources.GetObject("picUS.Image"), System.Drawing.Image)
        Me.picUS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picUS.Location = New System.Drawing.Point(113, 29)
        Me.picUS.Name = "picUS"
        Me.picUS.Size = New System.Drawing.Size(62, 48)
        Me.picUS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUS.TabIndex = 10
        Me.picUS.TabStop = False
        '
        'rbEnglish
        '
        Me.rbEnglish.Enabled = False
        Me.rbEnglish.Location = New System.Drawing.Point(113, 3)
        Me.rbEnglish.Name = "rbEnglish"
        Me.rbEnglish.Size = New System.Drawing.Size(61, 20)
        Me.rbEnglish.TabIndex = 1
        Me.rbEnglish.Values.Text = "English"
        '
        'rbGerman
        '
        Me.rbGerman.Location = New System.Drawing.Point(16, 3)
        Me.rbGerman.Name = "rbGerman"
        Me.rbGerman.Size = New System.Drawing.Size(67, 20)
        Me.rbGerman.TabIndex = 0
        Me.rbGerman.Values.Text = "Deutsch"
        '
        'picDE
        '
        Me.picDE.BackColor = System.Drawing.Color.Transparent
        Me.picDE.Image = CType(resources.GetObject("picDE.Image"), System.Drawing.Image)
        Me.picDE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picDE.Location = New System.Drawing.Point(17, 29)
        Me.picDE.Name = "picDE"
        Me.picDE.Size = New System.Drawing.Size(62, 48)
        Me.picDE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDE.TabIndex = 7
        Me.picDE.TabStop = False
        '
        'grpProto
        '
        Me.grpProto.CaptionStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.grpProto.Location = New System.Drawing.Point(226, 0)
        Me.grpProto.Margin = New System.Windows.Forms.Padding(8, 0, 0, 8)
        Me.grpProto.Name = "grpProto"
        '
        'grpProto.Panel
        '
        Me.grpProto.Panel.Controls.Add(Me.cbDoProto)
        Me.grpProto.Panel.Controls.Add(Me.btnLOGDelete)
        Me.grpProto.Panel.Controls.Add(Me.btnLOGClipboard)
        Me.grpProto.Panel.Controls.Add(Me.btnLOGNotepad)
        Me.grpProto.Panel.Controls.Add(Me.btnLOGExplorer)
        Me.grpProto.Panel.Controls.Add(Me.btnAddIns)
        Me.grpProto.Panel.Controls.Add(Me.lblLOGPath)
        Me.grpProto.Size = New System.Drawing.Size(314, 120)
        Me.grpProto.StateNormal.Back.Color2 = System.Drawing.Color.White
        Me.grpProto.StateNormal.Back.ColorAngle = -90.0!
        Me.grpProto.StateNormal.Back.ColorStyle = CType(1, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.grpProto.TabIndex = 1
        Me.grpProto.Values.Heading = "Fehlerbehandlung"
        '
        'cbDoProto
        '
        Me.cbDoProto.Location = New System.Drawing.Point(16, 3)
        Me.cbDoProto.Name = "cbDoProto"
        Me.cbDoProto.Size = New System.Drawing.Size(255, 20)
        Me.cbDoProto.TabIndex = 0
        Me.cbDoProto.Tag = "Fehler und Hinweise in Protokoll schreiben||Write errors and hints to LOG file|"
        Me.cbDoProto.Values.Text = "Fehler und Hinweise in Protokoll schreiben"
        '
        'btnLOGDelete
        '
        Me.btnLOGDelete.Location = New System.Drawing.Point(272, 51)
        Me.btnLOGDelete.Name = "btnLOGDelete"
        Me.btnLOGDelete.Size = New System.Drawing.Size(26, 26)
        Me.btnLOGDelete.TabIndex = 6
        Me.btnLOGDelete.Tag = "|LOG-Datei löschen...||Delete LOG file..."
        Me.ttForm.SetToolTip(Me.btnLOGDelete, "LOG-Datei löschen")
        Me.btnLOGDelete.Values.Image = CType(resources.GetObject("btnLOGDelete.Values.Image"), System.Drawing.Image)
        Me.btnLOGDelete.Values.Text = ""
        '
        'btnLOGClipboard
        '
        Me.btnLOGClipboard.Location = New System.Drawing.Point(200, 51)
        Me.btnLOGClipboard.Name = "btnLOGClipboard"
        Me.btnLOGClipboard.Size = New System.Drawing.Size(26, 26)
        Me.btnLOGClipboard.TabIndex = 5
        Me.btnLOGClipboard.Tag = "|LOG in die Zwischenablage kopieren||Copy LOG file contents to clipboard"
        Me.ttForm.SetToolTip(Me.btnLOGClipboard, "Inhalt aus LOG-Datei in Zwischenablage kopieren")
        Me.btnLOGClipboard.Values.Image = CType(resources.GetObject("btnLOGClipboard.Values.Image"), System.Drawing.Image)
        Me.btnLOGClipboard.Values.Text = ""
        '
        'btnLOGNotepad
        '
        Me.btnLOGNotepad.Location = New System.Drawing.Point(168, 51)
        Me.btnLOGNotepad.Name = "btnLOGNotepad"
        Me.btnLOGNotepad.Size = New System.Drawing.Size(26, 26)
        Me.btnLOGNotepad.TabIndex = 4
        Me.btnLOGNotepad.Tag = "|LOG mit Notepad öffnen||Open LOG file with Notepad"
        Me.ttForm.SetToolTip(Me.btnLOGNotepad, "LOG-Datei mit NotePad öffnen")
        Me.btnLOGNotepad.Values.Image = CType(resources.GetObject("btnLOGNotepad.Values.Image"), System.Drawing.Image)
        Me.btnLOGNotepad.Values.Text = ""
        '
        'btnLOGExplorer
        '
        Me.btnLOGExplorer.Location = New System.Drawing.Point(136, 51)
        Me.btnLOGExplorer.Name = "btnLOGExplorer"
        Me.btnLOGExplorer.Size = New System.Drawing.Size(26, 26)
        Me.btnLOGExplorer.TabIndex = 3
        Me.btnLOGExplorer.Tag = "|Verzeichnis mit LOG im Explorer öffnen...||Open folder with LOG in Explorer..."
        Me.ttForm.SetToolTip(Me.btnLOGExplorer, "Verzeichnis mit LOG-Datei im Windows-Explorer öffen")
        Me.btnLOGExplorer.Values.Image = CType(resources.GetObject("btnLOGExplorer.Values.Image"), System.Drawing.Image)
        Me.btnLOGExplorer.Values.Text = ""
        '
        'btnAddIns
        '
        Me.btnAddIns.Location = New System.Drawing.Point(40, 51)
        Me.btnAddIns.Name = "btnAddIns"
        Me.btnAddIns.Size = New System.Drawing.Size(68, 26)
        Me.btnAddIns.TabIndex = 2
        Me.ttForm.SetToolTip(Me.btnAddIns, "Liste installierter Ad-Ins für Support anzeigen")
        Me.btnAddIns.Values.Text = "Add-Ins?"
        '
        'lblLOGPath
        '
        Me.lblLOGPath.AutoSize = True
        Me.lblLOGPath.BackColor = System.Drawing.Color.Transparent
        Me.lblLOGPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLOGPath.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLOGPath.Location = New System.Drawing.Point(47, 29)
        Me.lblLOGPath.Name = "lblLOGPath"
        Me.lblLOGPath.Size = New System.Drawing.Size(61, 13)
        Me.lblLOGPath.TabIndex = 1
        Me.lblLOGPath.TabStop = True
        Me.lblLOGPath.Text = "lblLOGPath"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(41, 57)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel3.TabIndex = 29
        Me.ttForm.SetToolTip(Me.KryptonLabel3, "Hintergrund/Farbverlauf für Dialoge")
        Me.KryptonLabel3.Values.Text = "Hintergrund:"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(8, 30)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(113, 20)
        Me.KryptonLabel2.TabIndex = 28
        Me.ttForm.SetToolTip(Me.KryptonLabel2, "Optik für Aufgabenbereiche und Optionsgruppen")
        Me.KryptonLabel2.Values.Text = "Aufgabenbereiche:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(23, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(98, 20)
        Me.KryptonLabel1.TabIndex = 27
        Me.ttForm.SetToolTip(Me.KryptonLabel1, "Generelle Optik für Dialoge")
        Me.KryptonLabel1.Values.Text = "Generelle Optik:"
        '
        'clrbtnTextboxes
        '
        Me.clrbtnTextboxes.ButtonStyle = CType(12, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.clrbtnTextboxes.Location = New System.Drawing.Point(342, 3)
        Me.clrbtnTextboxes.Name = "clrbtnTextboxes"
        Me.clrbtnTextboxes.SelectedColor = System.Drawing.Color.Moccasin
        Me.clrbtnTextboxes.Size = New System.Drawing.Size(171, 20)
        Me.clrbtnTextboxes.Splitter = False
        Me.clrbtnTextboxes.Strings.MoreColors = "&Mehr Farben..."
        Me.clrbtnTextboxes.Strings.NoColor = "&Keine Farbe"
        Me.clrbtnTextboxes.Strings.RecentColors = "Zuletzt verwendet"
        Me.clrbtnTextboxes.Strings.StandardColors = "Standardfarben"
        Me.clrbtnTextboxes.Strings.ThemeColors = "Farbschemas"
        Me.clrbtnTextboxes.TabIndex = 3
        Me.ttForm.SetToolTip(Me.clrbtnTextboxes, "Hintergrund/Hervorhebung für aktivierte Textfelder")
        Me.clrbtnTextboxes.Values.Image = CType(resources.GetObject("clrbtnTextboxes.Values.Image"), System.Drawing.Image)
        Me.clrbtnTextboxes.Values.Text = "Hintergrund Textfelder"
        '
        'cbShowQuickInfos
        '
        Me.cbShowQuickInfos.Location = New System.Drawing.Point(363, 61)
        Me.cbShowQuickInfos.Name = "cbShowQuickInfos"
        Me.cbShowQuickInfos.Size = New System.Drawing.Size(134, 20)
        Me.cbShowQuickInfos.TabIndex = 5
        Me.ttForm.SetToolTip(Me.cbShowQuickInfos, "Sollen überall QuickInfos angezeigt werden?")
        Me.cbShowQuickInfos.Values.Text = "QuickInfos anzeigen"
        '
        'clGradients
        '
        Me.clGradients.AllowButtonSpecToolTips = True
        Me.clGradients.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnPrevGradient, Me.btnCurrAngle, Me.btnNextGradient})
        Me.clGradients.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clGradients.DropDownWidth = 140
        Me.clGradients.Items.AddRange(New Object() {"<Standard>", "Variante 1", "Variante 2", "Variante 3", "Variante 4", "Variante 5"})
        Me.clGradients.Location = New System.Drawing.Point(127, 55)
        Me.clGradients.Name = "clGradients"
        Me.clGradients.Size = New System.Drawing.Size(172, 24)
        Me.clGradients.TabIndex = 2
        Me.ttForm.SetToolTip(Me.clGradients, "Hintergrund/Farbverlauf für Dialoge")
        '
        'btnPrevGradient
        '
        Me.btnPrevGradient.ToolTipBody = "Farbverlauf ändern, -45°"
        Me.btnPrevGradient.ToolTipStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.btnPrevGradient.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowLeft
        Me.btnPrevGradient.UniqueName = "A96EBA0DB651413CA96EBA0DB651413C"
        '
        'btnCurrAngle
        '
        Me.btnCurrAngle.Style = CType(10, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.btnCurrAngle.Text = "-45"
        Me.btnCurrAngle.UniqueName = "EA0F22A221494A56EA0F22A221494A56"
        '
        'btnNextGradient
        '
        Me.btnNextGradient.ToolTipBody = "Farbverlauf ändern, +45°"
        Me.btnNextGradient.ToolTipStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.btnNextGradient.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowRight
        Me.btnNextGradient.UniqueName = "B28D3A53F4234D5BB28D3A53F4234D5B"
        '
        'clTaskPal
        '
        Me.clTaskPal.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnPrevTaskPal, Me.btnNextTaskPal})
        Me.clTaskPal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clTaskPal.DropDownWidth = 140
        Me.clTaskPal.Items.AddRange(New Object() {"<Standard>", "System", "Office 2003", "Office 2007/Blau", "Office 2007/Silber", "Office 2007/Schwarz", "Office 2010/Blau", "Office 2010/Silber", "Office 2010/Schwarz", "Sparkle/Blau", "Sparkle/Orange"})
        Me.clTaskPal.Location = New System.Drawing.Point(127, 29)
        Me.clTaskPal.Name = "clTaskPal"
        Me.clTaskPal.Size = New System.Drawing.Size(172, 21)
        Me.clTaskPal.TabIndex = 1
        Me.ttForm.SetToolTip(Me.clTaskPal, "Optik für Aufgabenbereiche und Optionsgruppen")
        '
        'btnPrevTaskPal
        '
        Me.btnPrevTaskPal.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowLeft
        Me.btnPrevTaskPal.UniqueName = "FD88CABB90074E57FD88CABB90074E57"
        '
        'btnNextTaskPal
        '
        Me.btnNextTaskPal.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowRight
        Me.btnNextTaskPal.UniqueName = "9AC6044CC87742CF9AC6044CC87742CF"
        '
        'clPaletteMode
        '
        Me.clPaletteMode.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnPrevPal, Me.btnNextPal})
        Me.clPaletteMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clPaletteMode.DropDownWidth = 140
        Me.clPaletteMode.Items.AddRange(New Object() {"System", "Office 2003", "Office 2007/Blau", "Office 2007/Silber", "Office 2007/Schwarz", "Office 2010/Blau", "Office 2010/Silber", "Office 2010/Schwarz", "Sparkle/Blau", "Sparkle/Orange"})
        Me.clPaletteMode.Location = New System.Drawing.Point(127, 3)
        Me.clPaletteMode.Name = "clPaletteMode"
        Me.clPaletteMode.Size = New System.Drawing.Size(172, 21)
        Me.clPaletteMode.TabIndex = 0
        Me.ttForm.SetToolTip(Me.clPaletteMode, "Generelle Optik für Dialoge")
        '
        'btnPrevPal
        '
        Me.btnPrevPal.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowLeft
        Me.btnPrevPal.UniqueName = "A96EBA0DB651413CA96EBA0DB651413C"
        '
        'btnNextPal
        '
        Me.btnNextPal.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowRight
        Me.btnNextPal.UniqueName = "B28D3A53F4234D5BB28D3A53F4234D5B"
        '
        'grpOptics
        '
        Me.grpOptics.CaptionStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.grpOptics.Location = New System.Drawing.Point(0, 128)
        Me.grpOptics.Margin = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.grpOptics.Name = "grpOptics"
        '
        'grpOptics.Panel
        '
        Me.grpOptics.Panel.Controls.Add(Me.KryptonLabel3)
        Me.grpOptics.Panel.Controls.Add(Me.KryptonLabel2)
        Me.grpOptics.Panel.Controls.Add(Me.KryptonLabel1)
        Me.grpOptics.Panel.Controls.Add(Me.txtTest)
        Me.grpOptics.Panel.Controls.Add(Me.clrbtnTextboxes)
        Me.grpOptics.Panel.Controls.Add(Me.cbShowQuickInfos)
        Me.grpOptics.Panel.Controls.Add(Me.clGradients)
        Me.grpOptics.Panel.Controls.Add(Me.clTaskPal)
        Me.grpOptics.Panel.Controls.Add(Me.clPaletteMode)
        Me.grpOptics.Size = New System.Drawing.Size(540, 120)
        Me.grpOptics.StateNormal.Back.Color2 = System.Drawing.Color.White
        Me.grpOptics.StateNormal.Back.ColorAngle = -90.0!
        Me.grpOptics.StateNormal.Back.ColorStyle = CType(1, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.grpOptics.TabIndex = 2
        Me.grpOptics.Values.Heading = "Anzeige"
        '
        'txtTest
        '
        Me.txtTest.AlwaysActive = False
        Me.txtTest.Location = New System.Drawing.Point(363, 29)
        Me.txtTest.Name = "txtTest"
        Me.txtTest.Size = New System.Drawing.Size(150, 20)
        Me.txtTest.StateActive.Back.Color1 = System.Drawing.Color.Moccasin
        Me.txtTest.TabIndex = 4
        Me.txtTest.Text = "Testtext..."
        '
        'ucCommonOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpOptics)
        Me.Controls.Add(Me.grpProto)
        Me.Controls.Add(Me.grpLanguage)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ucCommonOptions"
        Me.Size = New System.Drawing.Size(540, 248)
        CType(Me.grpLanguage.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLanguage.Panel.ResumeLayout(False)
        Me.grpLanguage.Panel.PerformLayout()
        CType(Me.grpLanguage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLanguage.ResumeLayout(False)
        CType(Me.picUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpProto.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpProto.Panel.ResumeLayout(False)
        Me.grpProto.Panel.PerformLayout()
        CType(Me.grpProto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpProto.ResumeLayout(False)
        CType(Me.clGradients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clTaskPal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clPaletteMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpOptics.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOptics.Panel.ResumeLayout(False)
        Me.grpOptics.Panel.PerformLayout()
        CType(Me.grpOptics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOptics.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents grpLanguage As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents picUS As System.Windows.Forms.PictureBox
    Friend WithEvents rbEnglish As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbGerman As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents picDE As System.Windows.Forms.PictureBox
    Friend WithEvents grpProto As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cbDoProto As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents btnLOGDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnLOGClipboard As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnLOGNotepad As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnLOGExplorer As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddIns As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblLOGPath As System.Windows.Forms.LinkLabel
    Friend WithEvents ttForm As System.Windows.Forms.ToolTip

    Friend WithEvents grpOptics As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtTest As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents clrbtnTextboxes As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents cbShowQuickInfos As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents clGradients As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents btnPrevGradient As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnCurrAngle As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnNextGradient As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents clTaskPal As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents btnPrevTaskPal As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnNextTaskPal As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents clPaletteMode As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents btnPrevPal As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents btnNextPal As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
