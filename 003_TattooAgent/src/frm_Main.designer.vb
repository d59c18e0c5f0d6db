Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'NOTE: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.cmd_Word = New sevSoft.sevButton
        Me.cmd_Mail = New sevSoft.sevButton
        Me.cmd_Drucken = New sevSoft.sevButton
        Me.cmd_Vorlagen = New sevSoft.sevButton
        Me.tp_Main = New System.Windows.Forms.TabControl
        Me.tp_Pers = New System.Windows.Forms.TabPage
        Me.cmd_PLZ = New sevSoft.sevButton
        Me.cmd_Datum = New sevSoft.sevButton
        Me.cmd_Alter = New sevSoft.sevButton
        Me.cmd_Check_Mail = New sevSoft.sevButton
        Me.dtp_Datum = New System.Windows.Forms.DateTimePicker
        Me.lbl_Anfage = New System.Windows.Forms.Label
        Me.dtp_Geburtstag = New System.Windows.Forms.DateTimePicker
        Me.lbl_Geburtstag = New System.Windows.Forms.Label
        Me.txt_Perso = New System.Windows.Forms.TextBox
        Me.lbl_Perso = New System.Windows.Forms.Label
        Me.txt_Mail = New System.Windows.Forms.TextBox
        Me.lbl_Mail = New System.Windows.Forms.Label
        Me.txt_Telefon = New System.Windows.Forms.TextBox
        Me.lbl_Telefon = New System.Windows.Forms.Label
        Me.txt_Ort = New System.Windows.Forms.TextBox
        Me.lbl_Ort = New System.Windows.Forms.Label
        Me.txt_PLZ = New System.Windows.Forms.TextBox
        Me.lbl_PLZ = New System.Windows.Forms.Label
        Me.txt_Straße = New System.Windows.Forms.TextBox
        Me.lbl_Strasse = New System.Windows.Forms.Label
        Me.txt_Nachname = New System.Windows.Forms.TextBox
        Me.lbl_Nachname = New System.Windows.Forms.Label
        Me.txt_Vorname = New System.Windows.Forms.TextBox
        Me.lbl_Vorname = New System.Windows.Forms.Label
        Me.cbo_Anrede = New System.Windows.Forms.ComboBox
        Me.Anrede = New System.Windows.Forms.Label
        Me.tp_Gesundheit = New System.Windows.Forms.TabPage
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox09 = New System.Windows.Forms.CheckBox
        Me.CheckBox08 = New System.Windows.Forms.CheckBox
        Me.CheckBox07 = New System.Windows.Forms.CheckBox
        Me.CheckBox06 = New System.Windows.Forms.CheckBox
        Me.CheckBox05 = New System.Windows.Forms.CheckBox
        Me.CheckBox04 = New System.Windows.Forms.CheckBox
        Me.CheckBox03 = New System.Windows.Forms.CheckBox
        Me.CheckBox02 = New System.Windows.Forms.CheckBox
        Me.CheckBox01 = New System.Windows.Forms.CheckBox
        Me.lbl_Frage_13 = New System.Windows.Forms.Label
        Me.lbl_Frage_12 = New System.Windows.Forms.Label
        Me.lbl_Frage_11 = New System.Windows.Forms.Label
        Me.lbl_Frage_10 = New System.Windows.Forms.Label
        Me.lbl_Frage_09 = New System.Windows.Forms.Label
        Me.lbl_Frage_08 = New System.Windows.Forms.Label
        Me.lbl_Frage_07 = New System.Windows.Forms.Label
        Me.lbl_Frage_06 = New System.Windows.Forms.Label
        Me.lbl_Frage_05 = New System.Windows.Forms.Label
        Me.lbl_Frage_04 = New System.Windows.Forms.Label
        Me.lbl_Frage_03 = New System.Windows.Forms.Label
        Me.lbl_Frage_02 = New System.Windows.Forms.Label
        Me.lbl_Frage_01 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape14 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape13 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.tp_Tattoo = New System.Windows.Forms.TabPage
        Me.cbo_Gutschein = New System.Windows.Forms.ComboBox
        Me.txt_Gutschein = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lilbl_AGB = New System.Windows.Forms.LinkLabel
        Me.lbl_Position = New System.Windows.Forms.Label
        Me.lbl_Seite = New System.Windows.Forms.Label
        Me.lbl_Wo = New System.Windows.Forms.Label
        Me.chk_AGB = New System.Windows.Forms.CheckBox
        Me.cbo_Position = New System.Windows.Forms.ComboBox
        Me.cbo_Seite = New System.Windows.Forms.ComboBox
        Me.cbo_Ausfuehrung = New System.Windows.Forms.ComboBox
        Me.lbl_Ausfuehrung = New System.Windows.Forms.Label
        Me.lbl_AGB = New System.Windows.Forms.Label
        Me.cbo_Künstler = New System.Windows.Forms.ComboBox
        Me.lbl_Mitarbeiter = New System.Windows.Forms.Label
        Me.txt_Pfad = New System.Windows.Forms.TextBox
        Me.lbl_Pfad = New System.Windows.Forms.Label
        Me.txt_Wuensche = New System.Windows.Forms.TextBox
        Me.cbo_Aenderungen = New System.Windows.Forms.ComboBox
        Me.lbl_Aenderungen = New System.Windows.Forms.Label
        Me.cbo_Vorlage = New System.Windows.Forms.ComboBox
        Me.lbl_Vorlage = New System.Windows.Forms.Label
        Me.cbo_Platz = New System.Windows.Forms.ComboBox
        Me.lbl_Platz = New System.Windows.Forms.Label
        Me.cbo_Art = New System.Windows.Forms.ComboBox
        Me.lbl_Art = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.cmd_Speichern = New sevSoft.sevButton
        Me.cmd_Laden = New sevSoft.sevButton
        Me.cmd_Neu = New sevSoft.sevButton
        Me.cmd_Info = New sevSoft.sevButton
        Me.cmd_Lizenz = New sevSoft.sevButton
        Me.cmd_Gutscheine = New sevSoft.sevButton
        Me.cmd_Config = New sevSoft.sevButton
        Me.cmd_Kalender = New sevSoft.sevButton
        Me.cmd_Fernwartung = New sevSoft.sevButton
        Me.cmd_Hilfe = New sevSoft.sevButton
        Me.cmd_Dokumentation = New sevSoft.sevButton
        Me.cmd_Beenden = New sevSoft.sevButton
        Me.cmd_Update = New sevSoft.sevButton
        Me.tp_Main.SuspendLayout()
        Me.tp_Pers.SuspendLayout()
        Me.tp_Gesundheit.SuspendLayout()
        Me.tp_Tattoo.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmd_Word
        '
        Me.cmd_Word.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Word.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Word.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Word.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Word.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Word.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Word.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Word.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Word.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Word.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Word.Enabled = False
        Me.cmd_Word.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Word.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Word.ImageRes = 6812
        Me.cmd_Word.LoadDefaults = False
        Me.cmd_Word.Location = New System.Drawing.Point(616, 160)
        Me.cmd_Word.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Word.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Word.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Word.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Word.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Word.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Word.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Word.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Word.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Word.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Word.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Word.Name = "cmd_Word"
        Me.cmd_Word.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Word.TabIndex = 74
        Me.cmd_Word.Text = "Word Öffnen"
        Me.cmd_Word.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Word.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'cmd_Mail
        '
        Me.cmd_Mail.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Mail.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Mail.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Mail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Mail.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Mail.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Mail.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Mail.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Mail.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Mail.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Mail.Enabled = False
        Me.cmd_Mail.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Mail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Mail.ImageRes = 6235
        Me.cmd_Mail.LoadDefaults = False
        Me.cmd_Mail.Location = New System.Drawing.Point(616, 128)
        Me.cmd_Mail.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Mail.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Mail.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Mail.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Mail.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Mail.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Mail.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Mail.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Mail.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Mail.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Mail.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Mail.Name = "cmd_Mail"
        Me.cmd_Mail.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Mail.TabIndex = 73
        Me.cmd_Mail.Text = "E-Mail Senden"
        Me.cmd_Mail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Mail.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'cmd_Drucken
        '
        Me.cmd_Drucken.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Drucken.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Drucken.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Drucken.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Drucken.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Drucken.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Drucken.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Drucken.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Drucken.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Drucken.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Drucken.Enabled = False
        Me.cmd_Drucken.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Drucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Drucken.ImageRes = 6506
        Me.cmd_Drucken.LoadDefaults = False
        Me.cmd_Drucken.Location = New System.Drawing.Point(616, 192)
        Me.cmd_Drucken.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Drucken.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Drucken.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Drucken.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Drucken.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Drucken.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Drucken.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Drucken.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Drucken.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Drucken.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Drucken.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Drucken.Name = "cmd_Drucken"
        Me.cmd_Drucken.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Drucken.TabIndex = 75
        Me.cmd_Drucken.Text = "Anfrage Drucken"
        Me.cmd_Drucken.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Drucken.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'cmd_Vorlagen
        '
        Me.cmd_Vorlagen.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Vorlagen.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Vorlagen.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Vorlagen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Vorlagen.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Vorlagen.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Vorlagen.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Vorlagen.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Vorlagen.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Vorlagen.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Vorlagen.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Vorlagen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Vorlagen.ImageRes = 6900
        Me.cmd_Vorlagen.LoadDefaults = False
        Me.cmd_Vorlagen.Location = New System.Drawing.Point(320, 320)
        Me.cmd_Vorlagen.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Vorlagen.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Vorlagen.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Vorlagen.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Vorlagen.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Vorlagen.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Vorlagen.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Vorlagen.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Vorlagen.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Vorlagen.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Vorlagen.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Vorlagen.Name = "cmd_Vorlagen"
        Me.cmd_Vorlagen.Size = New System.Drawing.Size(112, 23)
        Me.cmd_Vorlagen.TabIndex = 18
        Me.cmd_Vorlagen.Text = "Vorlagen öffnen"
        Me.cmd_Vorlagen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Vorlagen.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tp_Main
        '
        Me.tp_Main.Controls.Add(Me.tp_Pers)
        Me.tp_Main.Controls.Add(Me.tp_Gesundheit)
        Me.tp_Main.Controls.Add(Me.tp_Tattoo)
        Me.tp_Main.Location = New System.Drawing.Point(16, 8)
        Me.tp_Main.Name = "tp_Main"
        Me.tp_Main.SelectedIndex = 0
        Me.tp_Main.Size = New System.Drawing.Size(584, 712)
        Me.tp_Main.TabIndex = 19
        '
        'tp_Pers
        '
        Me.tp_Pers.BackColor = System.Drawing.Color.Silver
        Me.tp_Pers.Controls.Add(Me.cmd_PLZ)
        Me.tp_Pers.Controls.Add(Me.cmd_Datum)
        Me.tp_Pers.Controls.Add(Me.cmd_Alter)
        Me.tp_Pers.Controls.Add(Me.cmd_Check_Mail)
        Me.tp_Pers.Controls.Add(Me.dtp_Datum)
        Me.tp_Pers.Controls.Add(Me.lbl_Anfage)
        Me.tp_Pers.Controls.Add(Me.dtp_Geburtstag)
        Me.tp_Pers.Controls.Add(Me.lbl_Geburtstag)
        Me.tp_Pers.Controls.Add(Me.txt_Perso)
        Me.tp_Pers.Controls.Add(Me.lbl_Perso)
        Me.tp_Pers.Controls.Add(Me.txt_Mail)
        Me.tp_Pers.Controls.Add(Me.lbl_Mail)
        Me.tp_Pers.Controls.Add(Me.txt_Telefon)
        Me.tp_Pers.Controls.Add(Me.lbl_Telefon)
        Me.tp_Pers.Controls.Add(Me.txt_Ort)
        Me.tp_Pers.Controls.Add(Me.lbl_Ort)
        Me.tp_Pers.Controls.Add(Me.txt_PLZ)
        Me.tp_Pers.Controls.Add(Me.lbl_PLZ)
        Me.tp_Pers.Controls.Add(Me.txt_Straße)
        Me.tp_Pers.Controls.Add(Me.lbl_Strasse)
        Me.tp_Pers.Controls.Add(Me.txt_Nachname)
        Me.tp_Pers.Controls.Add(Me.lbl_Nachname)
        Me.tp_Pers.Controls.Add(Me.txt_Vorname)
        Me.tp_Pers.Controls.Add(Me.lbl_Vorname)
        Me.tp_Pers.Controls.Add(Me.cbo_Anrede)
        Me.tp_Pers.Controls.Add(Me.Anrede)
        Me.tp_Pers.Location = New System.Drawing.Point(4, 22)
        Me.tp_Pers.Name = "tp_Pers"
        Me.tp_Pers.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Pers.Size = New System.Drawing.Size(576, 686)
        Me.tp_Pers.TabIndex = 0
        Me.tp_Pers.Text = "Persöhnliche Daten"
        '
        'cmd_PLZ
        '
        Me.cmd_PLZ.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_PLZ.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_PLZ.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_PLZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_PLZ.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_PLZ.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_PLZ.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_PLZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_PLZ.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_PLZ.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_PLZ.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_PLZ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_PLZ.ImageRes = 6419
        Me.cmd_PLZ.LoadDefaults = False
        Me.cmd_PLZ.Location = New System.Drawing.Point(320, 296)
        Me.cmd_PLZ.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_PLZ.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_PLZ.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_PLZ.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_PLZ.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_PLZ.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_PLZ.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_PLZ.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_PLZ.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_PLZ.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_PLZ.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_PLZ.Name = "cmd_PLZ"
        Me.cmd_PLZ.Size = New System.Drawing.Size(112, 23)
        Me.cmd_PLZ.TabIndex = 20
        Me.cmd_PLZ.Text = "Suchen"
        Me.cmd_PLZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_PLZ.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'cmd_Datum
        '
        Me.cmd_Datum.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Datum.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Datum.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Datum.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Datum.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Datum.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Datum.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Datum.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Datum.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Datum.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Datum.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Datum.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Datum.ImageRes = 6913
        Me.cmd_Datum.LoadDefaults = False
        Me.cmd_Datum.Location = New System.Drawing.Point(320, 544)
        Me.cmd_Datum.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Datum.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Datum.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Datum.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Datum.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Datum.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Datum.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Datum.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Datum.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Datum.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Datum.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Datum.Name = "cmd_Datum"
        Me.cmd_Datum.Size = New System.Drawing.Size(112, 23)
        Me.cmd_Datum.TabIndex = 23
        Me.cmd_Datum.Text = "Datum prüfen"
        Me.cmd_Datum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Datum.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'cmd_Alter
        '
        Me.cmd_Alter.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Alter.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Alter.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Alter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Alter.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Alter.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Alter.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Alter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Alter.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Alter.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Alter.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Alter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Alter.ImageRes = 6913
        Me.cmd_Alter.LoadDefaults = False
        Me.cmd_Alter.Location = New System.Drawing.Point(320, 480)
        Me.cmd_Alter.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Alter.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Alter.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Alter.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Alter.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Alter.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Alter.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Alter.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Alter.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Alter.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Alter.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Alter.Name = "cmd_Alter"
        Me.cmd_Alter.Size = New System.Drawing.Size(112, 23)
        Me.cmd_Alter.TabIndex = 22
        Me.cmd_Alter.Text = "Alter prüfen"
        Me.cmd_Alter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Alter.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'cmd_Check_Mail
        '
        Me.cmd_Check_Mail.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Check_Mail.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Check_Mail.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Check_Mail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Check_Mail.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Check_Mail.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Check_Mail.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Check_Mail.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Check_Mail.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Check_Mail.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Check_Mail.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Check_Mail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Check_Mail.ImageRes = 6913
        Me.cmd_Check_Mail.LoadDefaults = False
        Me.cmd_Check_Mail.Location = New System.Drawing.Point(320, 416)
        Me.cmd_Check_Mail.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Check_Mail.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Check_Mail.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Check_Mail.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Check_Mail.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Check_Mail.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Check_Mail.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Check_Mail.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Check_Mail.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Check_Mail.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Check_Mail.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Check_Mail.Name = "cmd_Check_Mail"
        Me.cmd_Check_Mail.Size = New System.Drawing.Size(112, 23)
        Me.cmd_Check_Mail.TabIndex = 21
        Me.cmd_Check_Mail.Text = "E-Mail prüfen"
        Me.cmd_Check_Mail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Check_Mail.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'dtp_Datum
        '
        Me.dtp_Datum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Datum.Location = New System.Drawing.Point(8, 544)
        Me.dtp_Datum.Name = "dtp_Datum"
        Me.dtp_Datum.Size = New System.Drawing.Size(304, 20)
        Me.dtp_Datum.TabIndex = 10
        '
        'lbl_Anfage
        '
        Me.lbl_Anfage.AutoSize = True
        Me.lbl_Anfage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Anfage.Location = New System.Drawing.Point(8, 520)
        Me.lbl_Anfage.Name = "lbl_Anfage"
        Me.lbl_Anfage.Size = New System.Drawing.Size(170, 13)
        Me.lbl_Anfage.TabIndex = 0
        Me.lbl_Anfage.Text = "Anfrage Datum / Erstkontakt"
        '
        'dtp_Geburtstag
        '
        Me.dtp_Geburtstag.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Geburtstag.Location = New System.Drawing.Point(8, 480)
        Me.dtp_Geburtstag.Name = "dtp_Geburtstag"
        Me.dtp_Geburtstag.Size = New System.Drawing.Size(304, 20)
        Me.dtp_Geburtstag.TabIndex = 9
        '
        'lbl_Geburtstag
        '
        Me.lbl_Geburtstag.AutoSize = True
        Me.lbl_Geburtstag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Geburtstag.Location = New System.Drawing.Point(8, 456)
        Me.lbl_Geburtstag.Name = "lbl_Geburtstag"
        Me.lbl_Geburtstag.Size = New System.Drawing.Size(85, 13)
        Me.lbl_Geburtstag.TabIndex = 10
        Me.lbl_Geburtstag.Text = "Geburtsdatum"
        '
        'txt_Perso
        '
        Me.txt_Perso.Location = New System.Drawing.Point(8, 608)
        Me.txt_Perso.Name = "txt_Perso"
        Me.txt_Perso.Size = New System.Drawing.Size(304, 20)
        Me.txt_Perso.TabIndex = 11
        '
        'lbl_Perso
        '
        Me.lbl_Perso.AutoSize = True
        Me.lbl_Perso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Perso.Location = New System.Drawing.Point(8, 584)
        Me.lbl_Perso.Name = "lbl_Perso"
        Me.lbl_Perso.Size = New System.Drawing.Size(144, 13)
        Me.lbl_Perso.TabIndex = 0
        Me.lbl_Perso.Text = "Personalausweisnummer"
        '
        'txt_Mail
        '
        Me.txt_Mail.Location = New System.Drawing.Point(8, 416)
        Me.txt_Mail.Name = "txt_Mail"
        Me.txt_Mail.Size = New System.Drawing.Size(304, 20)
        Me.txt_Mail.TabIndex = 8
        '
        'lbl_Mail
        '
        Me.lbl_Mail.AutoSize = True
        Me.lbl_Mail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Mail.Location = New System.Drawing.Point(8, 392)
        Me.lbl_Mail.Name = "lbl_Mail"
        Me.lbl_Mail.Size = New System.Drawing.Size(91, 13)
        Me.lbl_Mail.TabIndex = 0
        Me.lbl_Mail.Text = "E-Mail Adresse"
        '
        'txt_Telefon
        '
        Me.txt_Telefon.Location = New System.Drawing.Point(8, 352)
        Me.txt_Telefon.Name = "txt_Telefon"
        Me.txt_Telefon.Size = New System.Drawing.Size(304, 20)
        Me.txt_Telefon.TabIndex = 7
        '
        'lbl_Telefon
        '
        Me.lbl_Telefon.AutoSize = True
        Me.lbl_Telefon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Telefon.Location = New System.Drawing.Point(8, 328)
        Me.lbl_Telefon.Name = "lbl_Telefon"
        Me.lbl_Telefon.Size = New System.Drawing.Size(50, 13)
        Me.lbl_Telefon.TabIndex = 0
        Me.lbl_Telefon.Text = "Telefon"
        '
        'txt_Ort
        '
        Me.txt_Ort.Location = New System.Drawing.Point(72, 296)
        Me.txt_Ort.Name = "txt_Ort"
        Me.txt_Ort.Size = New System.Drawing.Size(240, 20)
        Me.txt_Ort.TabIndex = 6
        '
        'lbl_Ort
        '
        Me.lbl_Ort.AutoSize = True
        Me.lbl_Ort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ort.Location = New System.Drawing.Point(72, 272)
        Me.lbl_Ort.Name = "lbl_Ort"
        Me.lbl_Ort.Size = New System.Drawing.Size(24, 13)
        Me.lbl_Ort.TabIndex = 0
        Me.lbl_Ort.Text = "Ort"
        '
        'txt_PLZ
        '
        Me.txt_PLZ.Location = New System.Drawing.Point(8, 296)
        Me.txt_PLZ.Name = "txt_PLZ"
        Me.txt_PLZ.Size = New System.Drawing.Size(56, 20)
        Me.txt_PLZ.TabIndex = 5
        '
        'lbl_PLZ
        '
        Me.lbl_PLZ.AutoSize = True
        Me.lbl_PLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PLZ.Location = New System.Drawing.Point(8, 272)
        Me.lbl_PLZ.Name = "lbl_PLZ"
        Me.lbl_PLZ.Size = New System.Drawing.Size(30, 13)
        Me.lbl_PLZ.TabIndex = 0
        Me.lbl_PLZ.Text = "PLZ"
        '
        'txt_Straße
        '
        Me.txt_Straße.Location = New System.Drawing.Point(8, 232)
        Me.txt_Straße.Name = "txt_Straße"
        Me.txt_Straße.Size = New System.Drawing.Size(304, 20)
        Me.txt_Straße.TabIndex = 4
        '
        'lbl_Strasse
        '
        Me.lbl_Strasse.AutoSize = True
        Me.lbl_Strasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Strasse.Location = New System.Drawing.Point(8, 208)
        Me.lbl_Strasse.Name = "lbl_Strasse"
        Me.lbl_Strasse.Size = New System.Drawing.Size(44, 13)
        Me.lbl_Strasse.TabIndex = 0
        Me.lbl_Strasse.Text = "Straße"
        '
        'txt_Nachname
        '
        Me.txt_Nachname.Location = New System.Drawing.Point(8, 168)
        Me.txt_Nachname.Name = "txt_Nachname"
        Me.txt_Nachname.Size = New System.Drawing.Size(304, 20)
        Me.txt_Nachname.TabIndex = 3
        '
        'lbl_Nachname
        '
        Me.lbl_Nachname.AutoSize = True
        Me.lbl_Nachname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Nachname.Location = New System.Drawing.Point(8, 144)
        Me.lbl_Nachname.Name = "lbl_Nachname"
        Me.lbl_Nachname.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Nachname.TabIndex = 0
        Me.lbl_Nachname.Text = "Nachname"
        '
        'txt_Vorname
        '
        Me.txt_Vorname.Location = New System.Drawing.Point(8, 104)
        Me.txt_Vorname.Name = "txt_Vorname"
        Me.txt_Vorname.Size = New System.Drawing.Size(304, 20)
        Me.txt_Vorname.TabIndex = 2
        '
        'lbl_Vorname
        '
        Me.lbl_Vorname.AutoSize = True
        Me.lbl_Vorname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vorname.Location = New System.Drawing.Point(8, 80)
        Me.lbl_Vorname.Name = "lbl_Vorname"
        Me.lbl_Vorname.Size = New System.Drawing.Size(56, 13)
        Me.lbl_Vorname.TabIndex = 0
        Me.lbl_Vorname.Text = "Vorname"
        '
        'cbo_Anrede
        '
        Me.cbo_Anrede.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbo_Anrede.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbo_Anrede.FormattingEnabled = True
        Me.cbo_Anrede.Items.AddRange(New Object() {"", "Herr", "Frau"})
        Me.cbo_Anrede.Location = New System.Drawing.Point(8, 40)
        Me.cbo_Anrede.Name = "cbo_Anrede"
        Me.cbo_Anrede.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Anrede.TabIndex = 1
        '
        'Anrede
        '
        Me.Anrede.AutoSize = True
        Me.Anrede.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anrede.Location = New System.Drawing.Point(8, 16)
        Me.Anrede.Name = "Anrede"
        Me.Anrede.Size = New System.Drawing.Size(47, 13)
        Me.Anrede.TabIndex = 0
        Me.Anrede.Text = "Anrede"
        '
        'tp_Gesundheit
        '
        Me.tp_Gesundheit.BackColor = System.Drawing.Color.Silver
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox13)
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox12)
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox11)
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox10)
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox09)
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox08)
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox07)
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox06)
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox05)
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox04)
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox03)
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox02)
        Me.tp_Gesundheit.Controls.Add(Me.CheckBox01)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_13)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_12)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_11)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_10)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_09)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_08)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_07)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_06)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_05)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_04)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_03)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_02)
        Me.tp_Gesundheit.Controls.Add(Me.lbl_Frage_01)
        Me.tp_Gesundheit.Controls.Add(Me.ShapeContainer1)
        Me.tp_Gesundheit.Location = New System.Drawing.Point(4, 22)
        Me.tp_Gesundheit.Name = "tp_Gesundheit"
        Me.tp_Gesundheit.Size = New System.Drawing.Size(576, 686)
        Me.tp_Gesundheit.TabIndex = 2
        Me.tp_Gesundheit.Text = "Gesundheits-Check"
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox13.Location = New System.Drawing.Point(432, 496)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox13.TabIndex = 13
        Me.CheckBox13.Text = "Nein"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox12.Location = New System.Drawing.Point(432, 456)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox12.TabIndex = 12
        Me.CheckBox12.Text = "Nein"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox11.Location = New System.Drawing.Point(432, 416)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox11.TabIndex = 11
        Me.CheckBox11.Text = "Nein"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox10.Location = New System.Drawing.Point(432, 376)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox10.TabIndex = 10
        Me.CheckBox10.Text = "Nein"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox09
        '
        Me.CheckBox09.AutoSize = True
        Me.CheckBox09.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox09.Location = New System.Drawing.Point(432, 336)
        Me.CheckBox09.Name = "CheckBox09"
        Me.CheckBox09.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox09.TabIndex = 9
        Me.CheckBox09.Text = "Nein"
        Me.CheckBox09.UseVisualStyleBackColor = True
        '
        'CheckBox08
        '
        Me.CheckBox08.AutoSize = True
        Me.CheckBox08.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox08.Location = New System.Drawing.Point(432, 296)
        Me.CheckBox08.Name = "CheckBox08"
        Me.CheckBox08.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox08.TabIndex = 8
        Me.CheckBox08.Text = "Nein"
        Me.CheckBox08.UseVisualStyleBackColor = True
        '
        'CheckBox07
        '
        Me.CheckBox07.AutoSize = True
        Me.CheckBox07.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox07.Location = New System.Drawing.Point(432, 256)
        Me.CheckBox07.Name = "CheckBox07"
        Me.CheckBox07.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox07.TabIndex = 7
        Me.CheckBox07.Text = "Nein"
        Me.CheckBox07.UseVisualStyleBackColor = True
        '
        'CheckBox06
        '
        Me.CheckBox06.AutoSize = True
        Me.CheckBox06.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox06.Location = New System.Drawing.Point(432, 216)
        Me.CheckBox06.Name = "CheckBox06"
        Me.CheckBox06.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox06.TabIndex = 6
        Me.CheckBox06.Text = "Nein"
        Me.CheckBox06.UseVisualStyleBackColor = True
        '
        'CheckBox05
        '
        Me.CheckBox05.AutoSize = True
        Me.CheckBox05.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox05.Location = New System.Drawing.Point(432, 176)
        Me.CheckBox05.Name = "CheckBox05"
        Me.CheckBox05.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox05.TabIndex = 5
        Me.CheckBox05.Text = "Nein"
        Me.CheckBox05.UseVisualStyleBackColor = True
        '
        'CheckBox04
        '
        Me.CheckBox04.AutoSize = True
        Me.CheckBox04.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox04.Location = New System.Drawing.Point(432, 136)
        Me.CheckBox04.Name = "CheckBox04"
        Me.CheckBox04.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox04.TabIndex = 4
        Me.CheckBox04.Text = "Nein"
        Me.CheckBox04.UseVisualStyleBackColor = True
        '
        'CheckBox03
        '
        Me.CheckBox03.AutoSize = True
        Me.CheckBox03.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox03.Location = New System.Drawing.Point(432, 96)
        Me.CheckBox03.Name = "CheckBox03"
        Me.CheckBox03.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox03.TabIndex = 3
        Me.CheckBox03.Text = "Nein"
        Me.CheckBox03.UseVisualStyleBackColor = True
        '
        'CheckBox02
        '
        Me.CheckBox02.AutoSize = True
        Me.CheckBox02.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox02.Location = New System.Drawing.Point(432, 56)
        Me.CheckBox02.Name = "CheckBox02"
        Me.CheckBox02.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox02.TabIndex = 2
        Me.CheckBox02.Text = "Nein"
        Me.CheckBox02.UseVisualStyleBackColor = True
        '
        'CheckBox01
        '
        Me.CheckBox01.AutoSize = True
        Me.CheckBox01.ForeColor = System.Drawing.Color.DarkGreen
        Me.CheckBox01.Location = New System.Drawing.Point(432, 16)
        Me.CheckBox01.Name = "CheckBox01"
        Me.CheckBox01.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox01.TabIndex = 1
        Me.CheckBox01.Text = "Nein"
        Me.CheckBox01.UseVisualStyleBackColor = True
        '
        'lbl_Frage_13
        '
        Me.lbl_Frage_13.AutoSize = True
        Me.lbl_Frage_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_13.Location = New System.Drawing.Point(8, 496)
        Me.lbl_Frage_13.Name = "lbl_Frage_13"
        Me.lbl_Frage_13.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_13.TabIndex = 0
        Me.lbl_Frage_13.Text = "Frage Nr. 13"
        '
        'lbl_Frage_12
        '
        Me.lbl_Frage_12.AutoSize = True
        Me.lbl_Frage_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_12.Location = New System.Drawing.Point(8, 456)
        Me.lbl_Frage_12.Name = "lbl_Frage_12"
        Me.lbl_Frage_12.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_12.TabIndex = 0
        Me.lbl_Frage_12.Text = "Frage Nr. 12"
        '
        'lbl_Frage_11
        '
        Me.lbl_Frage_11.AutoSize = True
        Me.lbl_Frage_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_11.Location = New System.Drawing.Point(8, 416)
        Me.lbl_Frage_11.Name = "lbl_Frage_11"
        Me.lbl_Frage_11.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_11.TabIndex = 0
        Me.lbl_Frage_11.Text = "Frage Nr. 11"
        '
        'lbl_Frage_10
        '
        Me.lbl_Frage_10.AutoSize = True
        Me.lbl_Frage_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_10.Location = New System.Drawing.Point(8, 376)
        Me.lbl_Frage_10.Name = "lbl_Frage_10"
        Me.lbl_Frage_10.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_10.TabIndex = 0
        Me.lbl_Frage_10.Text = "Frage Nr. 10"
        '
        'lbl_Frage_09
        '
        Me.lbl_Frage_09.AutoSize = True
        Me.lbl_Frage_09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_09.Location = New System.Drawing.Point(8, 336)
        Me.lbl_Frage_09.Name = "lbl_Frage_09"
        Me.lbl_Frage_09.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_09.TabIndex = 0
        Me.lbl_Frage_09.Text = "Frage Nr. 09"
        '
        'lbl_Frage_08
        '
        Me.lbl_Frage_08.AutoSize = True
        Me.lbl_Frage_08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_08.Location = New System.Drawing.Point(8, 296)
        Me.lbl_Frage_08.Name = "lbl_Frage_08"
        Me.lbl_Frage_08.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_08.TabIndex = 0
        Me.lbl_Frage_08.Text = "Frage Nr. 08"
        '
        'lbl_Frage_07
        '
        Me.lbl_Frage_07.AutoSize = True
        Me.lbl_Frage_07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_07.Location = New System.Drawing.Point(8, 256)
        Me.lbl_Frage_07.Name = "lbl_Frage_07"
        Me.lbl_Frage_07.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_07.TabIndex = 0
        Me.lbl_Frage_07.Text = "Frage Nr. 07"
        '
        'lbl_Frage_06
        '
        Me.lbl_Frage_06.AutoSize = True
        Me.lbl_Frage_06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_06.Location = New System.Drawing.Point(8, 216)
        Me.lbl_Frage_06.Name = "lbl_Frage_06"
        Me.lbl_Frage_06.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_06.TabIndex = 0
        Me.lbl_Frage_06.Text = "Frage Nr. 06"
        '
        'lbl_Frage_05
        '
        Me.lbl_Frage_05.AutoSize = True
        Me.lbl_Frage_05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_05.Location = New System.Drawing.Point(8, 176)
        Me.lbl_Frage_05.Name = "lbl_Frage_05"
        Me.lbl_Frage_05.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_05.TabIndex = 0
        Me.lbl_Frage_05.Text = "Frage Nr. 05"
        '
        'lbl_Frage_04
        '
        Me.lbl_Frage_04.AutoSize = True
        Me.lbl_Frage_04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_04.Location = New System.Drawing.Point(8, 136)
        Me.lbl_Frage_04.Name = "lbl_Frage_04"
        Me.lbl_Frage_04.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_04.TabIndex = 0
        Me.lbl_Frage_04.Text = "Frage Nr. 04"
        '
        'lbl_Frage_03
        '
        Me.lbl_Frage_03.AutoSize = True
        Me.lbl_Frage_03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_03.Location = New System.Drawing.Point(8, 96)
        Me.lbl_Frage_03.Name = "lbl_Frage_03"
        Me.lbl_Frage_03.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_03.TabIndex = 0
        Me.lbl_Frage_03.Text = "Frage Nr. 03"
        '
        'lbl_Frage_02
        '
        Me.lbl_Frage_02.AutoSize = True
        Me.lbl_Frage_02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_02.Location = New System.Drawing.Point(8, 56)
        Me.lbl_Frage_02.Name = "lbl_Frage_02"
        Me.lbl_Frage_02.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_02.TabIndex = 0
        Me.lbl_Frage_02.Text = "Frage Nr. 02"
        '
        'lbl_Frage_01
        '
        Me.lbl_Frage_01.AutoSize = True
        Me.lbl_Frage_01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Frage_01.Location = New System.Drawing.Point(8, 16)
        Me.lbl_Frage_01.Name = "lbl_Frage_01"
        Me.lbl_Frage_01.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Frage_01.TabIndex = 0
        Me.lbl_Frage_01.Text = "Frage Nr. 01"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape14, Me.LineShape13, Me.LineShape12, Me.LineShape11, Me.LineShape10, Me.LineShape9, Me.LineShape8, Me.LineShape7, Me.LineShape6, Me.LineShape5, Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(576, 686)
        Me.ShapeContainer1.TabIndex = 14
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape14
        '
        Me.LineShape14.Name = "LineShape14"
        Me.LineShape14.X1 = 416
        Me.LineShape14.X2 = 416
        Me.LineShape14.Y1 = 9
        Me.LineShape14.Y2 = 520
        '
        'LineShape13
        '
        Me.LineShape13.Name = "LineShape13"
        Me.LineShape13.X1 = 9
        Me.LineShape13.X2 = 485
        Me.LineShape13.Y1 = 520
        Me.LineShape13.Y2 = 520
        '
        'LineShape12
        '
        Me.LineShape12.Name = "LineShape12"
        Me.LineShape12.X1 = 9
        Me.LineShape12.X2 = 485
        Me.LineShape12.Y1 = 480
        Me.LineShape12.Y2 = 480
        '
        'LineShape11
        '
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = 9
        Me.LineShape11.X2 = 485
        Me.LineShape11.Y1 = 440
        Me.LineShape11.Y2 = 440
        '
        'LineShape10
        '
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = 9
        Me.LineShape10.X2 = 485
        Me.LineShape10.Y1 = 400
        Me.LineShape10.Y2 = 400
        '
        'LineShape9
        '
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 9
        Me.LineShape9.X2 = 485
        Me.LineShape9.Y1 = 360
        Me.LineShape9.Y2 = 360
        '
        'LineShape8
        '
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 9
        Me.LineShape8.X2 = 485
        Me.LineShape8.Y1 = 320
        Me.LineShape8.Y2 = 320
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 9
        Me.LineShape7.X2 = 485
        Me.LineShape7.Y1 = 280
        Me.LineShape7.Y2 = 280
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 9
        Me.LineShape6.X2 = 485
        Me.LineShape6.Y1 = 240
        Me.LineShape6.Y2 = 240
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 9
        Me.LineShape5.X2 = 485
        Me.LineShape5.Y1 = 200
        Me.LineShape5.Y2 = 200
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 9
        Me.LineShape4.X2 = 485
        Me.LineShape4.Y1 = 160
        Me.LineShape4.Y2 = 160
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 9
        Me.LineShape3.X2 = 485
        Me.LineShape3.Y1 = 120
        Me.LineShape3.Y2 = 120
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 9
        Me.LineShape2.X2 = 485
        Me.LineShape2.Y1 = 80
        Me.LineShape2.Y2 = 80
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 9
        Me.LineShape1.X2 = 485
        Me.LineShape1.Y1 = 40
        Me.LineShape1.Y2 = 40
        '
        'tp_Tattoo
        '
        Me.tp_Tattoo.BackColor = System.Drawing.Color.Silver
        Me.tp_Tattoo.Controls.Add(Me.cbo_Gutschein)
        Me.tp_Tattoo.Controls.Add(Me.txt_Gutschein)
        Me.tp_Tattoo.Controls.Add(Me.Label1)
        Me.tp_Tattoo.Controls.Add(Me.lilbl_AGB)
        Me.tp_Tattoo.Controls.Add(Me.lbl_Position)
        Me.tp_Tattoo.Controls.Add(Me.lbl_Seite)
        Me.tp_Tattoo.Controls.Add(Me.lbl_Wo)
        Me.tp_Tattoo.Controls.Add(Me.chk_AGB)
        Me.tp_Tattoo.Controls.Add(Me.cbo_Position)
        Me.tp_Tattoo.Controls.Add(Me.cbo_Seite)
        Me.tp_Tattoo.Controls.Add(Me.cbo_Ausfuehrung)
        Me.tp_Tattoo.Controls.Add(Me.lbl_Ausfuehrung)
        Me.tp_Tattoo.Controls.Add(Me.cmd_Vorlagen)
        Me.tp_Tattoo.Controls.Add(Me.lbl_AGB)
        Me.tp_Tattoo.Controls.Add(Me.cbo_Künstler)
        Me.tp_Tattoo.Controls.Add(Me.lbl_Mitarbeiter)
        Me.tp_Tattoo.Controls.Add(Me.txt_Pfad)
        Me.tp_Tattoo.Controls.Add(Me.lbl_Pfad)
        Me.tp_Tattoo.Controls.Add(Me.txt_Wuensche)
        Me.tp_Tattoo.Controls.Add(Me.cbo_Aenderungen)
        Me.tp_Tattoo.Controls.Add(Me.lbl_Aenderungen)
        Me.tp_Tattoo.Controls.Add(Me.cbo_Vorlage)
        Me.tp_Tattoo.Controls.Add(Me.lbl_Vorlage)
        Me.tp_Tattoo.Controls.Add(Me.cbo_Platz)
        Me.tp_Tattoo.Controls.Add(Me.lbl_Platz)
        Me.tp_Tattoo.Controls.Add(Me.cbo_Art)
        Me.tp_Tattoo.Controls.Add(Me.lbl_Art)
        Me.tp_Tattoo.Location = New System.Drawing.Point(4, 22)
        Me.tp_Tattoo.Name = "tp_Tattoo"
        Me.tp_Tattoo.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Tattoo.Size = New System.Drawing.Size(576, 686)
        Me.tp_Tattoo.TabIndex = 1
        Me.tp_Tattoo.Text = "Tattoo"
        '
        'cbo_Gutschein
        '
        Me.cbo_Gutschein.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbo_Gutschein.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbo_Gutschein.FormattingEnabled = True
        Me.cbo_Gutschein.Items.AddRange(New Object() {"", "Ja", "Nein"})
        Me.cbo_Gutschein.Location = New System.Drawing.Point(280, 40)
        Me.cbo_Gutschein.Name = "cbo_Gutschein"
        Me.cbo_Gutschein.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Gutschein.TabIndex = 11
        '
        'txt_Gutschein
        '
        Me.txt_Gutschein.Location = New System.Drawing.Point(416, 40)
        Me.txt_Gutschein.Name = "txt_Gutschein"
        Me.txt_Gutschein.Size = New System.Drawing.Size(128, 20)
        Me.txt_Gutschein.TabIndex = 12
        Me.txt_Gutschein.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(280, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(229, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Besitzen Sie einen Gutschein von uns?"
        '
        'lilbl_AGB
        '
        Me.lilbl_AGB.AutoSize = True
        Me.lilbl_AGB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lilbl_AGB.Location = New System.Drawing.Point(400, 632)
        Me.lilbl_AGB.Name = "lilbl_AGB"
        Me.lilbl_AGB.Size = New System.Drawing.Size(72, 13)
        Me.lilbl_AGB.TabIndex = 19
        Me.lilbl_AGB.TabStop = True
        Me.lilbl_AGB.Text = "AGB öffnen"
        '
        'lbl_Position
        '
        Me.lbl_Position.AutoSize = True
        Me.lbl_Position.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Position.Location = New System.Drawing.Point(272, 168)
        Me.lbl_Position.Name = "lbl_Position"
        Me.lbl_Position.Size = New System.Drawing.Size(122, 13)
        Me.lbl_Position.TabIndex = 0
        Me.lbl_Position.Text = "In welcher Position?"
        '
        'lbl_Seite
        '
        Me.lbl_Seite.AutoSize = True
        Me.lbl_Seite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Seite.Location = New System.Drawing.Point(144, 168)
        Me.lbl_Seite.Name = "lbl_Seite"
        Me.lbl_Seite.Size = New System.Drawing.Size(90, 13)
        Me.lbl_Seite.TabIndex = 0
        Me.lbl_Seite.Text = "Welche Seite?"
        '
        'lbl_Wo
        '
        Me.lbl_Wo.AutoSize = True
        Me.lbl_Wo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Wo.Location = New System.Drawing.Point(8, 168)
        Me.lbl_Wo.Name = "lbl_Wo"
        Me.lbl_Wo.Size = New System.Drawing.Size(72, 13)
        Me.lbl_Wo.TabIndex = 0
        Me.lbl_Wo.Text = "Wo genau?"
        '
        'chk_AGB
        '
        Me.chk_AGB.AutoSize = True
        Me.chk_AGB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AGB.Location = New System.Drawing.Point(16, 656)
        Me.chk_AGB.Name = "chk_AGB"
        Me.chk_AGB.Size = New System.Drawing.Size(356, 17)
        Me.chk_AGB.TabIndex = 13
        Me.chk_AGB.Text = "Ja, habe die AGB gelesen, verstanden und akzeptiere sie."
        Me.chk_AGB.UseVisualStyleBackColor = True
        '
        'cbo_Position
        '
        Me.cbo_Position.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbo_Position.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbo_Position.FormattingEnabled = True
        Me.cbo_Position.Items.AddRange(New Object() {"", "Rechts", "Links", "Mittig", "Oben", "Unten"})
        Me.cbo_Position.Location = New System.Drawing.Point(272, 192)
        Me.cbo_Position.Name = "cbo_Position"
        Me.cbo_Position.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Position.TabIndex = 5
        '
        'cbo_Seite
        '
        Me.cbo_Seite.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbo_Seite.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbo_Seite.FormattingEnabled = True
        Me.cbo_Seite.Items.AddRange(New Object() {"", "Rechts", "Links", "Mittig"})
        Me.cbo_Seite.Location = New System.Drawing.Point(144, 192)
        Me.cbo_Seite.Name = "cbo_Seite"
        Me.cbo_Seite.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Seite.TabIndex = 4
        '
        'cbo_Ausfuehrung
        '
        Me.cbo_Ausfuehrung.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbo_Ausfuehrung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbo_Ausfuehrung.FormattingEnabled = True
        Me.cbo_Ausfuehrung.Items.AddRange(New Object() {"", "Black´n´grey", "Farbig"})
        Me.cbo_Ausfuehrung.Location = New System.Drawing.Point(8, 104)
        Me.cbo_Ausfuehrung.Name = "cbo_Ausfuehrung"
        Me.cbo_Ausfuehrung.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Ausfuehrung.TabIndex = 2
        '
        'lbl_Ausfuehrung
        '
        Me.lbl_Ausfuehrung.AutoSize = True
        Me.lbl_Ausfuehrung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ausfuehrung.Location = New System.Drawing.Point(8, 80)
        Me.lbl_Ausfuehrung.Name = "lbl_Ausfuehrung"
        Me.lbl_Ausfuehrung.Size = New System.Drawing.Size(256, 13)
        Me.lbl_Ausfuehrung.TabIndex = 0
        Me.lbl_Ausfuehrung.Text = "In welcher Ausführung soll das Tattoo sein?"
        '
        'lbl_AGB
        '
        Me.lbl_AGB.AutoSize = True
        Me.lbl_AGB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AGB.Location = New System.Drawing.Point(8, 632)
        Me.lbl_AGB.Name = "lbl_AGB"
        Me.lbl_AGB.Size = New System.Drawing.Size(380, 13)
        Me.lbl_AGB.TabIndex = 0
        Me.lbl_AGB.Text = "Haben Sie unsere AGB durchgelesen, verstanden und akzeptiert?"
        '
        'cbo_Künstler
        '
        Me.cbo_Künstler.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbo_Künstler.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbo_Künstler.FormattingEnabled = True
        Me.cbo_Künstler.Location = New System.Drawing.Point(8, 592)
        Me.cbo_Künstler.Name = "cbo_Künstler"
        Me.cbo_Künstler.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Künstler.TabIndex = 10
        '
        'lbl_Mitarbeiter
        '
        Me.lbl_Mitarbeiter.AutoSize = True
        Me.lbl_Mitarbeiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Mitarbeiter.Location = New System.Drawing.Point(8, 568)
        Me.lbl_Mitarbeiter.Name = "lbl_Mitarbeiter"
        Me.lbl_Mitarbeiter.Size = New System.Drawing.Size(309, 13)
        Me.lbl_Mitarbeiter.TabIndex = 0
        Me.lbl_Mitarbeiter.Text = "Welcher Tätowierer soll die Tätowierung vornehmen?"
        '
        'txt_Pfad
        '
        Me.txt_Pfad.Location = New System.Drawing.Point(8, 320)
        Me.txt_Pfad.Name = "txt_Pfad"
        Me.txt_Pfad.Size = New System.Drawing.Size(304, 20)
        Me.txt_Pfad.TabIndex = 7
        '
        'lbl_Pfad
        '
        Me.lbl_Pfad.AutoSize = True
        Me.lbl_Pfad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Pfad.Location = New System.Drawing.Point(8, 296)
        Me.lbl_Pfad.Name = "lbl_Pfad"
        Me.lbl_Pfad.Size = New System.Drawing.Size(292, 13)
        Me.lbl_Pfad.TabIndex = 0
        Me.lbl_Pfad.Text = "Welche Vorlage ist es? Verzeichnis und Pfadname"
        '
        'txt_Wuensche
        '
        Me.txt_Wuensche.Location = New System.Drawing.Point(8, 416)
        Me.txt_Wuensche.Multiline = True
        Me.txt_Wuensche.Name = "txt_Wuensche"
        Me.txt_Wuensche.Size = New System.Drawing.Size(304, 136)
        Me.txt_Wuensche.TabIndex = 9
        '
        'cbo_Aenderungen
        '
        Me.cbo_Aenderungen.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbo_Aenderungen.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbo_Aenderungen.FormattingEnabled = True
        Me.cbo_Aenderungen.Items.AddRange(New Object() {"", "Ja", "Nein"})
        Me.cbo_Aenderungen.Location = New System.Drawing.Point(8, 384)
        Me.cbo_Aenderungen.Name = "cbo_Aenderungen"
        Me.cbo_Aenderungen.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Aenderungen.TabIndex = 8
        '
        'lbl_Aenderungen
        '
        Me.lbl_Aenderungen.AutoSize = True
        Me.lbl_Aenderungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Aenderungen.Location = New System.Drawing.Point(8, 360)
        Me.lbl_Aenderungen.Name = "lbl_Aenderungen"
        Me.lbl_Aenderungen.Size = New System.Drawing.Size(307, 13)
        Me.lbl_Aenderungen.TabIndex = 0
        Me.lbl_Aenderungen.Text = "Haben Sie ggf. Änderungswünsche von der Vorlage?"
        '
        'cbo_Vorlage
        '
        Me.cbo_Vorlage.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbo_Vorlage.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbo_Vorlage.FormattingEnabled = True
        Me.cbo_Vorlage.Items.AddRange(New Object() {"", "Ja", "Nein"})
        Me.cbo_Vorlage.Location = New System.Drawing.Point(8, 256)
        Me.cbo_Vorlage.Name = "cbo_Vorlage"
        Me.cbo_Vorlage.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Vorlage.TabIndex = 6
        '
        'lbl_Vorlage
        '
        Me.lbl_Vorlage.AutoSize = True
        Me.lbl_Vorlage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Vorlage.Location = New System.Drawing.Point(8, 232)
        Me.lbl_Vorlage.Name = "lbl_Vorlage"
        Me.lbl_Vorlage.Size = New System.Drawing.Size(189, 13)
        Me.lbl_Vorlage.TabIndex = 0
        Me.lbl_Vorlage.Text = "Haben Sie eine Tattoo-Vorlage?"
        '
        'cbo_Platz
        '
        Me.cbo_Platz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbo_Platz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbo_Platz.FormattingEnabled = True
        Me.cbo_Platz.Items.AddRange(New Object() {"", "Hals", "Brust", "Rücken", "Bauch", "Seite", "Oberarm", "Unterarm", "Hand", "Oberschenkel", "Unterschenkel", "Fuß", "Andere"})
        Me.cbo_Platz.Location = New System.Drawing.Point(8, 192)
        Me.cbo_Platz.Name = "cbo_Platz"
        Me.cbo_Platz.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Platz.TabIndex = 3
        '
        'lbl_Platz
        '
        Me.lbl_Platz.AutoSize = True
        Me.lbl_Platz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Platz.Location = New System.Drawing.Point(8, 144)
        Me.lbl_Platz.Name = "lbl_Platz"
        Me.lbl_Platz.Size = New System.Drawing.Size(308, 13)
        Me.lbl_Platz.TabIndex = 0
        Me.lbl_Platz.Text = "An welcher Körperstelle soll das Tattoo plaziert sein?"
        '
        'cbo_Art
        '
        Me.cbo_Art.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbo_Art.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbo_Art.FormattingEnabled = True
        Me.cbo_Art.Items.AddRange(New Object() {"", "Asia", "Bio Mechanik", "Blumen ", "Cartoon", "Chicano", "Drachen", "Fantasy", "New School", "Old School", "Pin Up", "Portrait", "Realistisch", "Religiöses", "Schädel", "Schrift", "Sonstige", "Tierreich ", "Tribal, Ornament"})
        Me.cbo_Art.Location = New System.Drawing.Point(8, 40)
        Me.cbo_Art.Name = "cbo_Art"
        Me.cbo_Art.Size = New System.Drawing.Size(121, 21)
        Me.cbo_Art.Sorted = True
        Me.cbo_Art.TabIndex = 1
        '
        'lbl_Art
        '
        Me.lbl_Art.AutoSize = True
        Me.lbl_Art.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Art.Location = New System.Drawing.Point(8, 16)
        Me.lbl_Art.Name = "lbl_Art"
        Me.lbl_Art.Size = New System.Drawing.Size(233, 13)
        Me.lbl_Art.TabIndex = 0
        Me.lbl_Art.Text = "Was für ein Tattoo möchten Sie haben?"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 304)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(247, 13)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "Leiden Sie unter Wundheilungsstörungen?"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 272)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(222, 13)
        Me.Label16.TabIndex = 50
        Me.Label16.Text = "Leiden Sie unter akuten Krankheiten?"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 240)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(161, 13)
        Me.Label17.TabIndex = 49
        Me.Label17.Text = "Leiden Sie unter Hepatitis?"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 208)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(132, 13)
        Me.Label18.TabIndex = 48
        Me.Label18.Text = "Leiden Sie unter HIV?"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 176)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(162, 13)
        Me.Label19.TabIndex = 47
        Me.Label19.Text = "Leiden Sie unter Epilepsie?"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 144)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(161, 13)
        Me.Label20.TabIndex = 46
        Me.Label20.Text = "Leiden Sie unter Diabetes?"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(370, 13)
        Me.Label21.TabIndex = 45
        Me.Label21.Text = "Haben Sie in den vergangen 2 Tagen Medikamente genommen?"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 80)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(380, 13)
        Me.Label22.TabIndex = 44
        Me.Label22.Text = "Haben Sie in den vergangen 2 Tagen Drogen zu sich genommen?"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(385, 13)
        Me.Label23.TabIndex = 43
        Me.Label23.Text = "Haben Sie in den vergangen 2 Tagen  Alkohol zu sich genommen?"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(8, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(355, 13)
        Me.Label24.TabIndex = 42
        Me.Label24.Text = "Haben Sie in den vergangen 2 Tagen Antibiotika genommen?"
        '
        'cmd_Speichern
        '
        Me.cmd_Speichern.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Speichern.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Speichern.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Speichern.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Speichern.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Speichern.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Speichern.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Speichern.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Speichern.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Speichern.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Speichern.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Speichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Speichern.ImageRes = 6116
        Me.cmd_Speichern.LoadDefaults = False
        Me.cmd_Speichern.Location = New System.Drawing.Point(616, 96)
        Me.cmd_Speichern.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Speichern.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Speichern.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Speichern.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Speichern.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Speichern.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Speichern.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Speichern.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Speichern.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Speichern.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Speichern.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Speichern.Name = "cmd_Speichern"
        Me.cmd_Speichern.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Speichern.TabIndex = 72
        Me.cmd_Speichern.Text = "Anfrage Speichern"
        Me.cmd_Speichern.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Speichern.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'cmd_Laden
        '
        Me.cmd_Laden.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Laden.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Laden.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Laden.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Laden.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Laden.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Laden.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Laden.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Laden.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Laden.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Laden.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Laden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Laden.ImageRes = 6117
        Me.cmd_Laden.LoadDefaults = False
        Me.cmd_Laden.Location = New System.Drawing.Point(616, 64)
        Me.cmd_Laden.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Laden.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Laden.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Laden.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Laden.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Laden.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Laden.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Laden.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Laden.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Laden.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Laden.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Laden.Name = "cmd_Laden"
        Me.cmd_Laden.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Laden.TabIndex = 71
        Me.cmd_Laden.Text = "Anfrage Laden"
        Me.cmd_Laden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Laden.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'cmd_Neu
        '
        Me.cmd_Neu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Neu.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Neu.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Neu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Neu.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Neu.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Neu.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Neu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Neu.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Neu.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Neu.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Neu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Neu.ImageRes = 6101
        Me.cmd_Neu.LoadDefaults = False
        Me.cmd_Neu.Location = New System.Drawing.Point(616, 32)
        Me.cmd_Neu.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Neu.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Neu.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Neu.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Neu.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Neu.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Neu.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Neu.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Neu.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Neu.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Neu.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Neu.Name = "cmd_Neu"
        Me.cmd_Neu.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Neu.TabIndex = 70
        Me.cmd_Neu.Text = "neue Anfrage"
        Me.cmd_Neu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Neu.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'cmd_Info
        '
        Me.cmd_Info.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Info.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Info.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Info.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Info.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Info.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Info.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Info.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Info.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Info.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Info.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Info.Image = CType(resources.GetObject("cmd_Info.Image"), System.Drawing.Image)
        Me.cmd_Info.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Info.LoadDefaults = False
        Me.cmd_Info.Location = New System.Drawing.Point(616, 224)
        Me.cmd_Info.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Info.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Info.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Info.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Info.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Info.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Info.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Info.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Info.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Info.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Info.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Info.Name = "cmd_Info"
        Me.cmd_Info.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Info.TabIndex = 76
        Me.cmd_Info.Text = "Lizenzinformationen"
        Me.cmd_Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Info.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'cmd_Lizenz
        '
        Me.cmd_Lizenz.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Lizenz.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Lizenz.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Lizenz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Lizenz.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Lizenz.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Lizenz.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Lizenz.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Lizenz.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Lizenz.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Lizenz.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Lizenz.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Lizenz.ImageRes = 6927
        Me.cmd_Lizenz.LoadDefaults = False
        Me.cmd_Lizenz.Location = New System.Drawing.Point(616, 256)
        Me.cmd_Lizenz.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Lizenz.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Lizenz.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Lizenz.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Lizenz.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Lizenz.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Lizenz.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Lizenz.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Lizenz.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Lizenz.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Lizenz.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Lizenz.Name = "cmd_Lizenz"
        Me.cmd_Lizenz.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Lizenz.TabIndex = 77
        Me.cmd_Lizenz.Text = "Lizenz"
        Me.cmd_Lizenz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Lizenz.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cmd_Lizenz.Visible = False
        '
        'cmd_Gutscheine
        '
        Me.cmd_Gutscheine.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Gutscheine.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Gutscheine.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Gutscheine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Gutscheine.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Gutscheine.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Gutscheine.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Gutscheine.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Gutscheine.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Gutscheine.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Gutscheine.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Gutscheine.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Gutscheine.ImageRes = 6802
        Me.cmd_Gutscheine.LoadDefaults = False
        Me.cmd_Gutscheine.Location = New System.Drawing.Point(616, 288)
        Me.cmd_Gutscheine.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Gutscheine.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Gutscheine.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Gutscheine.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Gutscheine.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Gutscheine.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Gutscheine.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Gutscheine.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Gutscheine.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Gutscheine.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Gutscheine.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Gutscheine.Name = "cmd_Gutscheine"
        Me.cmd_Gutscheine.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Gutscheine.TabIndex = 78
        Me.cmd_Gutscheine.Text = "Gutscheine"
        Me.cmd_Gutscheine.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Gutscheine.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cmd_Gutscheine.Visible = False
        '
        'cmd_Config
        '
        Me.cmd_Config.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Config.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Config.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Config.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Config.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Config.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Config.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Config.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Config.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Config.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Config.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Config.Image = CType(resources.GetObject("cmd_Config.Image"), System.Drawing.Image)
        Me.cmd_Config.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Config.LoadDefaults = False
        Me.cmd_Config.Location = New System.Drawing.Point(616, 352)
        Me.cmd_Config.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Config.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Config.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Config.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Config.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Config.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Config.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Config.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Config.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Config.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Config.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Config.Name = "cmd_Config"
        Me.cmd_Config.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Config.TabIndex = 80
        Me.cmd_Config.Text = "Konfiguration"
        Me.cmd_Config.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Config.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cmd_Config.Visible = False
        '
        'cmd_Kalender
        '
        Me.cmd_Kalender.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Kalender.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Kalender.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Kalender.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Kalender.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Kalender.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Kalender.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Kalender.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Kalender.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Kalender.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Kalender.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Kalender.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Kalender.ImageRes = 6908
        Me.cmd_Kalender.LoadDefaults = False
        Me.cmd_Kalender.Location = New System.Drawing.Point(616, 320)
        Me.cmd_Kalender.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Kalender.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Kalender.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Kalender.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Kalender.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Kalender.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Kalender.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Kalender.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Kalender.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Kalender.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Kalender.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Kalender.Name = "cmd_Kalender"
        Me.cmd_Kalender.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Kalender.TabIndex = 79
        Me.cmd_Kalender.Text = "Kalender"
        Me.cmd_Kalender.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Kalender.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cmd_Kalender.Visible = False
        '
        'cmd_Fernwartung
        '
        Me.cmd_Fernwartung.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Fernwartung.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Fernwartung.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Fernwartung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Fernwartung.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Fernwartung.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Fernwartung.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Fernwartung.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Fernwartung.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Fernwartung.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Fernwartung.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Fernwartung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Fernwartung.ImageRes = 6204
        Me.cmd_Fernwartung.LoadDefaults = False
        Me.cmd_Fernwartung.Location = New System.Drawing.Point(616, 664)
        Me.cmd_Fernwartung.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Fernwartung.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Fernwartung.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Fernwartung.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Fernwartung.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Fernwartung.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Fernwartung.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Fernwartung.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Fernwartung.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Fernwartung.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Fernwartung.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Fernwartung.Name = "cmd_Fernwartung"
        Me.cmd_Fernwartung.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Fernwartung.TabIndex = 84
        Me.cmd_Fernwartung.Text = "Fernwartung"
        Me.cmd_Fernwartung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Fernwartung.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cmd_Fernwartung.Visible = False
        '
        'cmd_Hilfe
        '
        Me.cmd_Hilfe.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Hilfe.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Hilfe.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Hilfe.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Hilfe.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Hilfe.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Hilfe.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Hilfe.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Hilfe.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Hilfe.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Hilfe.ImageRes = 6938
        Me.cmd_Hilfe.LoadDefaults = False
        Me.cmd_Hilfe.Location = New System.Drawing.Point(616, 632)
        Me.cmd_Hilfe.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Hilfe.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Hilfe.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Hilfe.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Hilfe.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Hilfe.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Hilfe.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Hilfe.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Hilfe.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Hilfe.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Hilfe.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Hilfe.Name = "cmd_Hilfe"
        Me.cmd_Hilfe.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Hilfe.TabIndex = 83
        Me.cmd_Hilfe.Text = "Hilfe / Support"
        Me.cmd_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Hilfe.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'cmd_Dokumentation
        '
        Me.cmd_Dokumentation.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Dokumentation.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Dokumentation.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Dokumentation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Dokumentation.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Dokumentation.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Dokumentation.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Dokumentation.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Dokumentation.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Dokumentation.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Dokumentation.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Dokumentation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Dokumentation.ImageRes = 6924
        Me.cmd_Dokumentation.LoadDefaults = False
        Me.cmd_Dokumentation.Location = New System.Drawing.Point(616, 600)
        Me.cmd_Dokumentation.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Dokumentation.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Dokumentation.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Dokumentation.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Dokumentation.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Dokumentation.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Dokumentation.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Dokumentation.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Dokumentation.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Dokumentation.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Dokumentation.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Dokumentation.Name = "cmd_Dokumentation"
        Me.cmd_Dokumentation.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Dokumentation.TabIndex = 82
        Me.cmd_Dokumentation.Text = "Dokumentation"
        Me.cmd_Dokumentation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Dokumentation.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cmd_Dokumentation.Visible = False
        '
        'cmd_Beenden
        '
        Me.cmd_Beenden.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Beenden.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Beenden.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Beenden.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Beenden.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Beenden.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Beenden.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Beenden.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Beenden.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Beenden.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Beenden.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Beenden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Beenden.ImageRes = 6917
        Me.cmd_Beenden.LoadDefaults = False
        Me.cmd_Beenden.Location = New System.Drawing.Point(616, 696)
        Me.cmd_Beenden.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Beenden.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Beenden.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Beenden.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Beenden.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Beenden.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Beenden.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Beenden.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Beenden.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Beenden.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Beenden.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Beenden.Name = "cmd_Beenden"
        Me.cmd_Beenden.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Beenden.TabIndex = 85
        Me.cmd_Beenden.Text = "Beenden"
        Me.cmd_Beenden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Beenden.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'cmd_Update
        '
        Me.cmd_Update.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.cmd_Update.BackColorFrom = System.Drawing.SystemColors.ControlDark
        Me.cmd_Update.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.cmd_Update.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmd_Update.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatGradient3D
        Me.cmd_Update.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Vista
        Me.cmd_Update.ButtonType = sevSoft.sevButton.ButtonTypeEnum.RADNORMAL
        Me.cmd_Update.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Update.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Small
        Me.cmd_Update.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.Flat
        Me.cmd_Update.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmd_Update.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Update.ImageRes = 6209
        Me.cmd_Update.LoadDefaults = False
        Me.cmd_Update.Location = New System.Drawing.Point(616, 384)
        Me.cmd_Update.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.cmd_Update.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.cmd_Update.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.cmd_Update.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmd_Update.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Update.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmd_Update.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmd_Update.MenuForeColor = System.Drawing.SystemColors.WindowText
        Me.cmd_Update.MenuForeColorHover = System.Drawing.SystemColors.WindowText
        Me.cmd_Update.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.cmd_Update.MenuStyle = sevSoft.sevButton.MenuStyleEnum.OfficeXPSandD
        Me.cmd_Update.Name = "cmd_Update"
        Me.cmd_Update.Size = New System.Drawing.Size(120, 23)
        Me.cmd_Update.TabIndex = 81
        Me.cmd_Update.Text = "Online-Update"
        Me.cmd_Update.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmd_Update.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.cmd_Update.Visible = False
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(754, 732)
        Me.Controls.Add(Me.cmd_Update)
        Me.Controls.Add(Me.cmd_Kalender)
        Me.Controls.Add(Me.cmd_Config)
        Me.Controls.Add(Me.cmd_Gutscheine)
        Me.Controls.Add(Me.cmd_Lizenz)
        Me.Controls.Add(Me.cmd_Info)
        Me.Controls.Add(Me.cmd_Neu)
        Me.Controls.Add(Me.cmd_Laden)
        Me.Controls.Add(Me.cmd_Speichern)
        Me.Controls.Add(Me.cmd_Dokumentation)
        Me.Controls.Add(Me.cmd_Hilfe)
        Me.Controls.Add(Me.cmd_Fernwartung)
        Me.Controls.Add(Me.cmd_Beenden)
        Me.Controls.Add(Me.tp_Main)
        Me.Controls.Add(Me.cmd_Drucken)
        Me.Controls.Add(Me.cmd_Mail)
        Me.Controls.Add(Me.cmd_Word)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.tp_Main.ResumeLayout(False)
        Me.tp_Pers.ResumeLayout(False)
        Me.tp_Pers.PerformLayout()
        Me.tp_Gesundheit.ResumeLayout(False)
        Me.tp_Gesundheit.PerformLayout()
        Me.tp_Tattoo.ResumeLayout(False)
        Me.tp_Tattoo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
