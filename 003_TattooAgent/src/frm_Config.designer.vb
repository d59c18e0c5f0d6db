<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Config
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Config))
      Me.txt_Mail = New System.Windows.Forms.TextBox()
      Me.lbl_Mail = New System.Windows.Forms.Label()
      Me.txt_Fax = New System.Windows.Forms.TextBox()
      Me.lbl_Fax = New System.Windows.Forms.Label()
      Me.txt_Telefon = New System.Windows.Forms.TextBox()
      Me.lbl_Telefon = New System.Windows.Forms.Label()
      Me.txt_Ort = New System.Windows.Forms.TextBox()
      Me.lbl_Ort = New System.Windows.Forms.Label()
      Me.lbl_PLZ = New System.Windows.Forms.Label()
      Me.tpc_Config = New System.Windows.Forms.TabControl()
      Me.tp_Studio = New System.Windows.Forms.TabPage()
      Me.Label1 = New System.Windows.Forms.Label()
      Me.txt_Homepage = New System.Windows.Forms.TextBox()
      Me.lbl_Studio = New System.Windows.Forms.Label()
      Me.lbl_Straße = New System.Windows.Forms.Label()
      Me.txt_Studio = New System.Windows.Forms.TextBox()
      Me.txt_Straße = New System.Windows.Forms.TextBox()
      Me.txt_PLZ = New System.Windows.Forms.TextBox()
      Me.tp_Künstler = New System.Windows.Forms.TabPage()
      Me.lbl_Künstlernamen = New System.Windows.Forms.Label()
      Me.lbl_EMAIL = New System.Windows.Forms.Label()
      Me.lbl_Künstler_1 = New System.Windows.Forms.Label()
      Me.lbl_Künstler_2 = New System.Windows.Forms.Label()
      Me.lbl_Künstler_3 = New System.Windows.Forms.Label()
      Me.lbl_Künstler_4 = New System.Windows.Forms.Label()
      Me.lbl_Künstler_5 = New System.Windows.Forms.Label()
      Me.txt_Künstler_1 = New System.Windows.Forms.TextBox()
      Me.txt_Künstler_2 = New System.Windows.Forms.TextBox()
      Me.txt_Künstler_3 = New System.Windows.Forms.TextBox()
      Me.txt_Künstler_4 = New System.Windows.Forms.TextBox()
      Me.txt_Künstler_5 = New System.Windows.Forms.TextBox()
      Me.txt_Künstler_Mail_1 = New System.Windows.Forms.TextBox()
      Me.txt_Künstler_Mail_2 = New System.Windows.Forms.TextBox()
      Me.txt_Künstler_Mail_3 = New System.Windows.Forms.TextBox()
      Me.txt_Künstler_Mail_4 = New System.Windows.Forms.TextBox()
      Me.txt_Künstler_Mail_5 = New System.Windows.Forms.TextBox()
      Me.tp_Gesunheit = New System.Windows.Forms.TabPage()
      Me.txt_Frage_01 = New System.Windows.Forms.TextBox()
      Me.txt_Frage_02 = New System.Windows.Forms.TextBox()
      Me.txt_Frage_03 = New System.Windows.Forms.TextBox()
      Me.txt_Frage_04 = New System.Windows.Forms.TextBox()
      Me.txt_Frage_05 = New System.Windows.Forms.TextBox()
      Me.txt_Frage_06 = New System.Windows.Forms.TextBox()
      Me.txt_Frage_07 = New System.Windows.Forms.TextBox()
      Me.txt_Frage_08 = New System.Windows.Forms.TextBox()
      Me.txt_Frage_09 = New System.Windows.Forms.TextBox()
      Me.txt_Frage_10 = New System.Windows.Forms.TextBox()
      Me.txt_Frage_11 = New System.Windows.Forms.TextBox()
      Me.txt_Frage_12 = New System.Windows.Forms.TextBox()
      Me.txt_Frage_13 = New System.Windows.Forms.TextBox()
      Me.lbl_Frage_01 = New System.Windows.Forms.Label()
      Me.lbl_Frage_02 = New System.Windows.Forms.Label()
      Me.lbl_Frage_03 = New System.Windows.Forms.Label()
      Me.lbl_Frage_04 = New System.Windows.Forms.Label()
      Me.lbl_Frage_05 = New System.Windows.Forms.Label()
      Me.lbl_Frage_06 = New System.Windows.Forms.Label()
      Me.lbl_Frage_07 = New System.Windows.Forms.Label()
      Me.lbl_Frage_08 = New System.Windows.Forms.Label()
      Me.lbl_Frage_09 = New System.Windows.Forms.Label()
      Me.lbl_Frage_10 = New System.Windows.Forms.Label()
      Me.lbl_Frage_11 = New System.Windows.Forms.Label()
      Me.lbl_Frage_12 = New System.Windows.Forms.Label()
      Me.lbl_Frage_13 = New System.Windows.Forms.Label()
      Me.tp_Mail = New System.Windows.Forms.TabPage()
      Me.txt_User = New System.Windows.Forms.TextBox()
      Me.lbl_User = New System.Windows.Forms.Label()
      Me.txt_Paßwort = New System.Windows.Forms.TextBox()
      Me.lbl_Passwort = New System.Windows.Forms.Label()
      Me.txt_Port = New System.Windows.Forms.TextBox()
      Me.lbl_Port = New System.Windows.Forms.Label()
      Me.txt_SMTP = New System.Windows.Forms.TextBox()
      Me.lbl_SMTP = New System.Windows.Forms.Label()
      Me.cmd_Laden = New sevSoft.sevButton()
      Me.cmd_Speichern = New sevSoft.sevButton()
      Me.cmd_Werkseinstellung = New sevSoft.sevButton()
      Me.tpc_Config.SuspendLayout()
      Me.tp_Studio.SuspendLayout()
      Me.tp_Künstler.SuspendLayout()
      Me.tp_Gesunheit.SuspendLayout()
      Me.tp_Mail.SuspendLayout()
      Me.SuspendLayout()
      '
      'txt_Mail
      '
      Me.txt_Mail.Location = New System.Drawing.Point(144, 248)
      Me.txt_Mail.Name = "txt_Mail"
      Me.txt_Mail.Size = New System.Drawing.Size(304, 20)
      Me.txt_Mail.TabIndex = 8
      '
      'lbl_Mail
      '
      Me.lbl_Mail.AutoSize = True
      Me.lbl_Mail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Mail.Location = New System.Drawing.Point(24, 256)
      Me.lbl_Mail.Name = "lbl_Mail"
      Me.lbl_Mail.Size = New System.Drawing.Size(46, 13)
      Me.lbl_Mail.TabIndex = 0
      Me.lbl_Mail.Text = "E-Mail:"
      '
      'txt_Fax
      '
      Me.txt_Fax.Location = New System.Drawing.Point(144, 184)
      Me.txt_Fax.Name = "txt_Fax"
      Me.txt_Fax.Size = New System.Drawing.Size(304, 20)
      Me.txt_Fax.TabIndex = 6
      '
      'lbl_Fax
      '
      Me.lbl_Fax.AutoSize = True
      Me.lbl_Fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Fax.Location = New System.Drawing.Point(24, 192)
      Me.lbl_Fax.Name = "lbl_Fax"
      Me.lbl_Fax.Size = New System.Drawing.Size(31, 13)
      Me.lbl_Fax.TabIndex = 0
      Me.lbl_Fax.Text = "Fax:"
      '
      'txt_Telefon
      '
      Me.txt_Telefon.Location = New System.Drawing.Point(144, 152)
      Me.txt_Telefon.Name = "txt_Telefon"
      Me.txt_Telefon.Size = New System.Drawing.Size(304, 20)
      Me.txt_Telefon.TabIndex = 5
      '
      'lbl_Telefon
      '
      Me.lbl_Telefon.AutoSize = True
      Me.lbl_Telefon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Telefon.Location = New System.Drawing.Point(24, 160)
      Me.lbl_Telefon.Name = "lbl_Telefon"
      Me.lbl_Telefon.Size = New System.Drawing.Size(54, 13)
      Me.lbl_Telefon.TabIndex = 0
      Me.lbl_Telefon.Text = "Telefon:"
      '
      'txt_Ort
      '
      Me.txt_Ort.Location = New System.Drawing.Point(144, 120)
      Me.txt_Ort.Name = "txt_Ort"
      Me.txt_Ort.Size = New System.Drawing.Size(304, 20)
      Me.txt_Ort.TabIndex = 4
      '
      'lbl_Ort
      '
      Me.lbl_Ort.AutoSize = True
      Me.lbl_Ort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Ort.Location = New System.Drawing.Point(24, 128)
      Me.lbl_Ort.Name = "lbl_Ort"
      Me.lbl_Ort.Size = New System.Drawing.Size(28, 13)
      Me.lbl_Ort.TabIndex = 0
      Me.lbl_Ort.Text = "Ort:"
      '
      'lbl_PLZ
      '
      Me.lbl_PLZ.AutoSize = True
      Me.lbl_PLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_PLZ.Location = New System.Drawing.Point(24, 96)
      Me.lbl_PLZ.Name = "lbl_PLZ"
      Me.lbl_PLZ.Size = New System.Drawing.Size(76, 13)
      Me.lbl_PLZ.TabIndex = 0
      Me.lbl_PLZ.Text = "Postleitzahl:"
      '
      'tpc_Config
      '
      Me.tpc_Config.Controls.Add(Me.tp_Studio)
      Me.tpc_Config.Controls.Add(Me.tp_Künstler)
      Me.tpc_Config.Controls.Add(Me.tp_Gesunheit)
      Me.tpc_Config.Controls.Add(Me.tp_Mail)
      Me.tpc_Config.Location = New System.Drawing.Point(0, 0)
      Me.tpc_Config.Name = "tpc_Config"
      Me.tpc_Config.SelectedIndex = 0
      Me.tpc_Config.Size = New System.Drawing.Size(474, 352)
      Me.tpc_Config.TabIndex = 1
      '
      'tp_Studio
      '
      Me.tp_Studio.BackColor = System.Drawing.Color.Silver
      Me.tp_Studio.Controls.Add(Me.Label1)
      Me.tp_Studio.Controls.Add(Me.txt_Homepage)
      Me.tp_Studio.Controls.Add(Me.lbl_Studio)
      Me.tp_Studio.Controls.Add(Me.lbl_Straße)
      Me.tp_Studio.Controls.Add(Me.lbl_PLZ)
      Me.tp_Studio.Controls.Add(Me.lbl_Ort)
      Me.tp_Studio.Controls.Add(Me.lbl_Telefon)
      Me.tp_Studio.Controls.Add(Me.lbl_Fax)
      Me.tp_Studio.Controls.Add(Me.lbl_Mail)
      Me.tp_Studio.Controls.Add(Me.txt_Studio)
      Me.tp_Studio.Controls.Add(Me.txt_Straße)
      Me.tp_Studio.Controls.Add(Me.txt_PLZ)
      Me.tp_Studio.Controls.Add(Me.txt_Ort)
      Me.tp_Studio.Controls.Add(Me.txt_Telefon)
      Me.tp_Studio.Controls.Add(Me.txt_Fax)
      Me.tp_Studio.Controls.Add(Me.txt_Mail)
      Me.tp_Studio.Location = New System.Drawing.Point(4, 22)
      Me.tp_Studio.Name = "tp_Studio"
      Me.tp_Studio.Padding = New System.Windows.Forms.Padding(3)
      Me.tp_Studio.Size = New System.Drawing.Size(466, 326)
      Me.tp_Studio.TabIndex = 0
      Me.tp_Studio.Text = "Studio"
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.Location = New System.Drawing.Point(24, 224)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(71, 13)
      Me.Label1.TabIndex = 0
      Me.Label1.Text = "Homepage:"
      '
      'txt_Homepage
      '
      Me.txt_Homepage.Location = New System.Drawing.Point(144, 216)
      Me.txt_Homepage.Name = "txt_Homepage"
      Me.txt_Homepage.Size = New System.Drawing.Size(304, 20)
      Me.txt_Homepage.TabIndex = 7
      '
      'lbl_Studio
      '
      Me.lbl_Studio.AutoSize = True
      Me.lbl_Studio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Studio.Location = New System.Drawing.Point(24, 32)
      Me.lbl_Studio.Name = "lbl_Studio"
      Me.lbl_Studio.Size = New System.Drawing.Size(113, 13)
      Me.lbl_Studio.TabIndex = 0
      Me.lbl_Studio.Text = "Name des Studios:"
      '
      'lbl_Straße
      '
      Me.lbl_Straße.AutoSize = True
      Me.lbl_Straße.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Straße.Location = New System.Drawing.Point(24, 64)
      Me.lbl_Straße.Name = "lbl_Straße"
      Me.lbl_Straße.Size = New System.Drawing.Size(48, 13)
      Me.lbl_Straße.TabIndex = 0
      Me.lbl_Straße.Text = "Straße:"
      '
      'txt_Studio
      '
      Me.txt_Studio.Location = New System.Drawing.Point(144, 24)
      Me.txt_Studio.Name = "txt_Studio"
      Me.txt_Studio.Size = New System.Drawing.Size(304, 20)
      Me.txt_Studio.TabIndex = 1
      '
      'txt_Straße
      '
      Me.txt_Straße.Location = New System.Drawing.Point(144, 56)
      Me.txt_Straße.Name = "txt_Straße"
      Me.txt_Straße.Size = New System.Drawing.Size(304, 20)
      Me.txt_Straße.TabIndex = 2
      '
      'txt_PLZ
      '
      Me.txt_PLZ.Location = New System.Drawing.Point(144, 88)
      Me.txt_PLZ.Name = "txt_PLZ"
      Me.txt_PLZ.Size = New System.Drawing.Size(304, 20)
      Me.txt_PLZ.TabIndex = 3
      '
      'tp_Künstler
      '
      Me.tp_Künstler.BackColor = System.Drawing.Color.Silver
      Me.tp_Künstler.Controls.Add(Me.lbl_Künstlernamen)
      Me.tp_Künstler.Controls.Add(Me.lbl_EMAIL)
      Me.tp_Künstler.Controls.Add(Me.lbl_Künstler_1)
      Me.tp_Künstler.Controls.Add(Me.lbl_Künstler_2)
      Me.tp_Künstler.Controls.Add(Me.lbl_Künstler_3)
      Me.tp_Künstler.Controls.Add(Me.lbl_Künstler_4)
      Me.tp_Künstler.Controls.Add(Me.lbl_Künstler_5)
      Me.tp_Künstler.Controls.Add(Me.txt_Künstler_1)
      Me.tp_Künstler.Controls.Add(Me.txt_Künstler_2)
      Me.tp_Künstler.Controls.Add(Me.txt_Künstler_3)
      Me.tp_Künstler.Controls.Add(Me.txt_Künstler_4)
      Me.tp_Künstler.Controls.Add(Me.txt_Künstler_5)
      Me.tp_Künstler.Controls.Add(Me.txt_Künstler_Mail_1)
      Me.tp_Künstler.Controls.Add(Me.txt_Künstler_Mail_2)
      Me.tp_Künstler.Controls.Add(Me.txt_Künstler_Mail_3)
      Me.tp_Künstler.Controls.Add(Me.txt_Künstler_Mail_4)
      Me.tp_Künstler.Controls.Add(Me.txt_Künstler_Mail_5)
      Me.tp_Künstler.Location = New System.Drawing.Point(4, 22)
      Me.tp_Künstler.Name = "tp_Künstler"
      Me.tp_Künstler.Padding = New System.Windows.Forms.Padding(3)
      Me.tp_Künstler.Size = New System.Drawing.Size(466, 326)
      Me.tp_Künstler.TabIndex = 1
      Me.tp_Künstler.Text = "Künstler"
      '
      'lbl_Künstlernamen
      '
      Me.lbl_Künstlernamen.AutoSize = True
      Me.lbl_Künstlernamen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Künstlernamen.Location = New System.Drawing.Point(152, 24)
      Me.lbl_Künstlernamen.Name = "lbl_Künstlernamen"
      Me.lbl_Künstlernamen.Size = New System.Drawing.Size(39, 13)
      Me.lbl_Künstlernamen.TabIndex = 0
      Me.lbl_Künstlernamen.Text = "Name"
      '
      'lbl_EMAIL
      '
      Me.lbl_EMAIL.AutoSize = True
      Me.lbl_EMAIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_EMAIL.Location = New System.Drawing.Point(272, 24)
      Me.lbl_EMAIL.Name = "lbl_EMAIL"
      Me.lbl_EMAIL.Size = New System.Drawing.Size(91, 13)
      Me.lbl_EMAIL.TabIndex = 0
      Me.lbl_EMAIL.Text = "E-Mail Adresse"
      '
      'lbl_Künstler_1
      '
      Me.lbl_Künstler_1.AutoSize = True
      Me.lbl_Künstler_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Künstler_1.Location = New System.Drawing.Point(8, 56)
      Me.lbl_Künstler_1.Name = "lbl_Künstler_1"
      Me.lbl_Künstler_1.Size = New System.Drawing.Size(85, 13)
      Me.lbl_Künstler_1.TabIndex = 0
      Me.lbl_Künstler_1.Text = "Künstler Nr. 1"
      '
      'lbl_Künstler_2
      '
      Me.lbl_Künstler_2.AutoSize = True
      Me.lbl_Künstler_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Künstler_2.Location = New System.Drawing.Point(8, 104)
      Me.lbl_Künstler_2.Name = "lbl_Künstler_2"
      Me.lbl_Künstler_2.Size = New System.Drawing.Size(85, 13)
      Me.lbl_Künstler_2.TabIndex = 0
      Me.lbl_Künstler_2.Text = "Künstler Nr. 2"
      '
      'lbl_Künstler_3
      '
      Me.lbl_Künstler_3.AutoSize = True
      Me.lbl_Künstler_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Künstler_3.Location = New System.Drawing.Point(8, 152)
      Me.lbl_Künstler_3.Name = "lbl_Künstler_3"
      Me.lbl_Künstler_3.Size = New System.Drawing.Size(85, 13)
      Me.lbl_Künstler_3.TabIndex = 0
      Me.lbl_Künstler_3.Text = "Künstler Nr. 3"
      '
      'lbl_Künstler_4
      '
      Me.lbl_Künstler_4.AutoSize = True
      Me.lbl_Künstler_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Künstler_4.Location = New System.Drawing.Point(8, 200)
      Me.lbl_Künstler_4.Name = "lbl_Künstler_4"
      Me.lbl_Künstler_4.Size = New System.Drawing.Size(85, 13)
      Me.lbl_Künstler_4.TabIndex = 0
      Me.lbl_Künstler_4.Text = "Künstler Nr. 4"
      '
      'lbl_Künstler_5
      '
      Me.lbl_Künstler_5.AutoSize = True
      Me.lbl_Künstler_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Künstler_5.Location = New System.Drawing.Point(8, 248)
      Me.lbl_Künstler_5.Name = "lbl_Künstler_5"
      Me.lbl_Künstler_5.Size = New System.Drawing.Size(85, 13)
      Me.lbl_Künstler_5.TabIndex = 0
      Me.lbl_Künstler_5.Text = "Künstler Nr. 5"
      '
      'txt_Künstler_1
      '
      Me.txt_Künstler_1.Location = New System.Drawing.Point(104, 48)
      Me.txt_Künstler_1.Name = "txt_Künstler_1"
      Me.txt_Künstler_1.Size = New System.Drawing.Size(144, 20)
      Me.txt_Künstler_1.TabIndex = 1
      '
      'txt_Künstler_2
      '
      Me.txt_Künstler_2.Location = New System.Drawing.Point(104, 96)
      Me.txt_Künstler_2.Name = "txt_Künstler_2"
      Me.txt_Künstler_2.Size = New System.Drawing.Size(144, 20)
      Me.txt_Künstler_2.TabIndex = 3
      '
      'txt_Künstler_3
      '
      Me.txt_Künstler_3.Location = New System.Drawing.Point(104, 144)
      Me.txt_Künstler_3.Name = "txt_Künstler_3"
      Me.txt_Künstler_3.Size = New System.Drawing.Size(144, 20)
      Me.txt_Künstler_3.TabIndex = 5
      '
      'txt_Künstler_4
      '
      Me.txt_Künstler_4.Location = New System.Drawing.Point(104, 192)
      Me.txt_Künstler_4.Name = "txt_Künstler_4"
      Me.txt_Künstler_4.Size = New System.Drawing.Size(144, 20)
      Me.txt_Künstler_4.TabIndex = 7
      '
      'txt_Künstler_5
      '
      Me.txt_Künstler_5.Location = New System.Drawing.Point(104, 240)
      Me.txt_Künstler_5.Name = "txt_Künstler_5"
      Me.txt_Künstler_5.Size = New System.Drawing.Size(144, 20)
      Me.txt_Künstler_5.TabIndex = 9
      '
      'txt_Künstler_Mail_1
      '
      Me.txt_Künstler_Mail_1.Location = New System.Drawing.Point(256, 48)
      Me.txt_Künstler_Mail_1.Name = "txt_Künstler_Mail_1"
      Me.txt_Künstler_Mail_1.Size = New System.Drawing.Size(144, 20)
      Me.txt_Künstler_Mail_1.TabIndex = 2
      '
      'txt_Künstler_Mail_2
      '
      Me.txt_Künstler_Mail_2.Location = New System.Drawing.Point(256, 96)
      Me.txt_Künstler_Mail_2.Name = "txt_Künstler_Mail_2"
      Me.txt_Künstler_Mail_2.Size = New System.Drawing.Size(144, 20)
      Me.txt_Künstler_Mail_2.TabIndex = 4
      '
      'txt_Künstler_Mail_3
      '
      Me.txt_Künstler_Mail_3.Location = New System.Drawing.Point(256, 144)
      Me.txt_Künstler_Mail_3.Name = "txt_Künstler_Mail_3"
      Me.txt_Künstler_Mail_3.Size = New System.Drawing.Size(144, 20)
      Me.txt_Künstler_Mail_3.TabIndex = 6
      '
      'txt_Künstler_Mail_4
      '
      Me.txt_Künstler_Mail_4.Location = New System.Drawing.Point(256, 192)
      Me.txt_Künstler_Mail_4.Name = "txt_Künstler_Mail_4"
      Me.txt_Künstler_Mail_4.Size = New System.Drawing.Size(144, 20)
      Me.txt_Künstler_Mail_4.TabIndex = 8
      '
      'txt_Künstler_Mail_5
      '
      Me.txt_Künstler_Mail_5.Location = New System.Drawing.Point(256, 240)
      Me.txt_Künstler_Mail_5.Name = "txt_Künstler_Mail_5"
      Me.txt_Künstler_Mail_5.Size = New System.Drawing.Size(144, 20)
      Me.txt_Künstler_Mail_5.TabIndex = 10
      '
      'tp_Gesunheit
      '
      Me.tp_Gesunheit.BackColor = System.Drawing.Color.Silver
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_01)
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_02)
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_03)
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_04)
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_05)
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_06)
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_07)
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_08)
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_09)
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_10)
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_11)
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_12)
      Me.tp_Gesunheit.Controls.Add(Me.txt_Frage_13)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_01)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_02)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_03)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_04)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_05)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_06)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_07)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_08)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_09)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_10)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_11)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_12)
      Me.tp_Gesunheit.Controls.Add(Me.lbl_Frage_13)
      Me.tp_Gesunheit.Location = New System.Drawing.Point(4, 22)
      Me.tp_Gesunheit.Name = "tp_Gesunheit"
      Me.tp_Gesunheit.Size = New System.Drawing.Size(466, 326)
      Me.tp_Gesunheit.TabIndex = 2
      Me.tp_Gesunheit.Text = "Gesundheits-Check"
      '
      'txt_Frage_01
      '
      Me.txt_Frage_01.Location = New System.Drawing.Point(112, 8)
      Me.txt_Frage_01.Name = "txt_Frage_01"
      Me.txt_Frage_01.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_01.TabIndex = 1
      '
      'txt_Frage_02
      '
      Me.txt_Frage_02.Location = New System.Drawing.Point(112, 32)
      Me.txt_Frage_02.Name = "txt_Frage_02"
      Me.txt_Frage_02.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_02.TabIndex = 2
      '
      'txt_Frage_03
      '
      Me.txt_Frage_03.Location = New System.Drawing.Point(112, 56)
      Me.txt_Frage_03.Name = "txt_Frage_03"
      Me.txt_Frage_03.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_03.TabIndex = 3
      '
      'txt_Frage_04
      '
      Me.txt_Frage_04.Location = New System.Drawing.Point(112, 80)
      Me.txt_Frage_04.Name = "txt_Frage_04"
      Me.txt_Frage_04.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_04.TabIndex = 4
      '
      'txt_Frage_05
      '
      Me.txt_Frage_05.Location = New System.Drawing.Point(112, 104)
      Me.txt_Frage_05.Name = "txt_Frage_05"
      Me.txt_Frage_05.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_05.TabIndex = 5
      '
      'txt_Frage_06
      '
      Me.txt_Frage_06.Location = New System.Drawing.Point(112, 128)
      Me.txt_Frage_06.Name = "txt_Frage_06"
      Me.txt_Frage_06.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_06.TabIndex = 6
      '
      'txt_Frage_07
      '
      Me.txt_Frage_07.Location = New System.Drawing.Point(112, 152)
      Me.txt_Frage_07.Name = "txt_Frage_07"
      Me.txt_Frage_07.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_07.TabIndex = 7
      '
      'txt_Frage_08
      '
      Me.txt_Frage_08.Location = New System.Drawing.Point(112, 176)
      Me.txt_Frage_08.Name = "txt_Frage_08"
      Me.txt_Frage_08.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_08.TabIndex = 8
      '
      'txt_Frage_09
      '
      Me.txt_Frage_09.Location = New System.Drawing.Point(112, 200)
      Me.txt_Frage_09.Name = "txt_Frage_09"
      Me.txt_Frage_09.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_09.TabIndex = 9
      '
      'txt_Frage_10
      '
      Me.txt_Frage_10.Location = New System.Drawing.Point(112, 224)
      Me.txt_Frage_10.Name = "txt_Frage_10"
      Me.txt_Frage_10.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_10.TabIndex = 10
      '
      'txt_Frage_11
      '
      Me.txt_Frage_11.Location = New System.Drawing.Point(112, 248)
      Me.txt_Frage_11.Name = "txt_Frage_11"
      Me.txt_Frage_11.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_11.TabIndex = 11
      '
      'txt_Frage_12
      '
      Me.txt_Frage_12.Location = New System.Drawing.Point(112, 272)
      Me.txt_Frage_12.Name = "txt_Frage_12"
      Me.txt_Frage_12.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_12.TabIndex = 12
      '
      'txt_Frage_13
      '
      Me.txt_Frage_13.Location = New System.Drawing.Point(112, 296)
      Me.txt_Frage_13.Name = "txt_Frage_13"
      Me.txt_Frage_13.Size = New System.Drawing.Size(336, 20)
      Me.txt_Frage_13.TabIndex = 13
      '
      'lbl_Frage_01
      '
      Me.lbl_Frage_01.AutoSize = True
      Me.lbl_Frage_01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_01.Location = New System.Drawing.Point(16, 16)
      Me.lbl_Frage_01.Name = "lbl_Frage_01"
      Me.lbl_Frage_01.Size = New System.Drawing.Size(71, 13)
      Me.lbl_Frage_01.TabIndex = 14
      Me.lbl_Frage_01.Text = "Frage Nr. 1"
      '
      'lbl_Frage_02
      '
      Me.lbl_Frage_02.AutoSize = True
      Me.lbl_Frage_02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_02.Location = New System.Drawing.Point(16, 40)
      Me.lbl_Frage_02.Name = "lbl_Frage_02"
      Me.lbl_Frage_02.Size = New System.Drawing.Size(71, 13)
      Me.lbl_Frage_02.TabIndex = 15
      Me.lbl_Frage_02.Text = "Frage Nr. 2"
      '
      'lbl_Frage_03
      '
      Me.lbl_Frage_03.AutoSize = True
      Me.lbl_Frage_03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_03.Location = New System.Drawing.Point(16, 64)
      Me.lbl_Frage_03.Name = "lbl_Frage_03"
      Me.lbl_Frage_03.Size = New System.Drawing.Size(71, 13)
      Me.lbl_Frage_03.TabIndex = 10
      Me.lbl_Frage_03.Text = "Frage Nr. 3"
      '
      'lbl_Frage_04
      '
      Me.lbl_Frage_04.AutoSize = True
      Me.lbl_Frage_04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_04.Location = New System.Drawing.Point(16, 88)
      Me.lbl_Frage_04.Name = "lbl_Frage_04"
      Me.lbl_Frage_04.Size = New System.Drawing.Size(71, 13)
      Me.lbl_Frage_04.TabIndex = 11
      Me.lbl_Frage_04.Text = "Frage Nr. 4"
      '
      'lbl_Frage_05
      '
      Me.lbl_Frage_05.AutoSize = True
      Me.lbl_Frage_05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_05.Location = New System.Drawing.Point(16, 112)
      Me.lbl_Frage_05.Name = "lbl_Frage_05"
      Me.lbl_Frage_05.Size = New System.Drawing.Size(71, 13)
      Me.lbl_Frage_05.TabIndex = 12
      Me.lbl_Frage_05.Text = "Frage Nr. 5"
      '
      'lbl_Frage_06
      '
      Me.lbl_Frage_06.AutoSize = True
      Me.lbl_Frage_06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_06.Location = New System.Drawing.Point(16, 136)
      Me.lbl_Frage_06.Name = "lbl_Frage_06"
      Me.lbl_Frage_06.Size = New System.Drawing.Size(71, 13)
      Me.lbl_Frage_06.TabIndex = 24
      Me.lbl_Frage_06.Text = "Frage Nr. 6"
      '
      'lbl_Frage_07
      '
      Me.lbl_Frage_07.AutoSize = True
      Me.lbl_Frage_07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_07.Location = New System.Drawing.Point(16, 160)
      Me.lbl_Frage_07.Name = "lbl_Frage_07"
      Me.lbl_Frage_07.Size = New System.Drawing.Size(71, 13)
      Me.lbl_Frage_07.TabIndex = 25
      Me.lbl_Frage_07.Text = "Frage Nr. 7"
      '
      'lbl_Frage_08
      '
      Me.lbl_Frage_08.AutoSize = True
      Me.lbl_Frage_08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_08.Location = New System.Drawing.Point(16, 184)
      Me.lbl_Frage_08.Name = "lbl_Frage_08"
      Me.lbl_Frage_08.Size = New System.Drawing.Size(71, 13)
      Me.lbl_Frage_08.TabIndex = 21
      Me.lbl_Frage_08.Text = "Frage Nr. 8"
      '
      'lbl_Frage_09
      '
      Me.lbl_Frage_09.AutoSize = True
      Me.lbl_Frage_09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_09.Location = New System.Drawing.Point(16, 208)
      Me.lbl_Frage_09.Name = "lbl_Frage_09"
      Me.lbl_Frage_09.Size = New System.Drawing.Size(71, 13)
      Me.lbl_Frage_09.TabIndex = 22
      Me.lbl_Frage_09.Text = "Frage Nr. 9"
      '
      'lbl_Frage_10
      '
      Me.lbl_Frage_10.AutoSize = True
      Me.lbl_Frage_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_10.Location = New System.Drawing.Point(16, 232)
      Me.lbl_Frage_10.Name = "lbl_Frage_10"
      Me.lbl_Frage_10.Size = New System.Drawing.Size(78, 13)
      Me.lbl_Frage_10.TabIndex = 23
      Me.lbl_Frage_10.Text = "Frage Nr. 10"
      '
      'lbl_Frage_11
      '
      Me.lbl_Frage_11.AutoSize = True
      Me.lbl_Frage_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_11.Location = New System.Drawing.Point(16, 256)
      Me.lbl_Frage_11.Name = "lbl_Frage_11"
      Me.lbl_Frage_11.Size = New System.Drawing.Size(78, 13)
      Me.lbl_Frage_11.TabIndex = 31
      Me.lbl_Frage_11.Text = "Frage Nr. 11"
      '
      'lbl_Frage_12
      '
      Me.lbl_Frage_12.AutoSize = True
      Me.lbl_Frage_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_12.Location = New System.Drawing.Point(16, 280)
      Me.lbl_Frage_12.Name = "lbl_Frage_12"
      Me.lbl_Frage_12.Size = New System.Drawing.Size(78, 13)
      Me.lbl_Frage_12.TabIndex = 32
      Me.lbl_Frage_12.Text = "Frage Nr. 12"
      '
      'lbl_Frage_13
      '
      Me.lbl_Frage_13.AutoSize = True
      Me.lbl_Frage_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Frage_13.Location = New System.Drawing.Point(16, 304)
      Me.lbl_Frage_13.Name = "lbl_Frage_13"
      Me.lbl_Frage_13.Size = New System.Drawing.Size(78, 13)
      Me.lbl_Frage_13.TabIndex = 33
      Me.lbl_Frage_13.Text = "Frage Nr. 13"
      '
      'tp_Mail
      '
      Me.tp_Mail.BackColor = System.Drawing.Color.Silver
      Me.tp_Mail.Controls.Add(Me.txt_User)
      Me.tp_Mail.Controls.Add(Me.lbl_User)
      Me.tp_Mail.Controls.Add(Me.txt_Paßwort)
      Me.tp_Mail.Controls.Add(Me.lbl_Passwort)
      Me.tp_Mail.Controls.Add(Me.txt_Port)
      Me.tp_Mail.Controls.Add(Me.lbl_Port)
      Me.tp_Mail.Controls.Add(Me.txt_SMTP)
      Me.tp_Mail.Controls.Add(Me.lbl_SMTP)
      Me.tp_Mail.Location = New System.Drawing.Point(4, 22)
      Me.tp_Mail.Name = "tp_Mail"
      Me.tp_Mail.Size = New System.Drawing.Size(466, 326)
      Me.tp_Mail.TabIndex = 3
      Me.tp_Mail.Text = "E-Mail"
      '
      'txt_User
      '
      Me.txt_User.Location = New System.Drawing.Point(128, 144)
      Me.txt_User.Name = "txt_User"
      Me.txt_User.Size = New System.Drawing.Size(256, 20)
      Me.txt_User.TabIndex = 33
      Me.txt_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lbl_User
      '
      Me.lbl_User.AutoSize = True
      Me.lbl_User.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_User.Location = New System.Drawing.Point(64, 152)
      Me.lbl_User.Name = "lbl_User"
      Me.lbl_User.Size = New System.Drawing.Size(61, 13)
      Me.lbl_User.TabIndex = 38
      Me.lbl_User.Text = "Benutzer:"
      '
      'txt_Paßwort
      '
      Me.txt_Paßwort.Location = New System.Drawing.Point(128, 176)
      Me.txt_Paßwort.Name = "txt_Paßwort"
      Me.txt_Paßwort.Size = New System.Drawing.Size(256, 20)
      Me.txt_Paßwort.TabIndex = 34
      Me.txt_Paßwort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      Me.txt_Paßwort.UseSystemPasswordChar = True
      '
      'lbl_Passwort
      '
      Me.lbl_Passwort.AutoSize = True
      Me.lbl_Passwort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Passwort.Location = New System.Drawing.Point(64, 184)
      Me.lbl_Passwort.Name = "lbl_Passwort"
      Me.lbl_Passwort.Size = New System.Drawing.Size(62, 13)
      Me.lbl_Passwort.TabIndex = 37
      Me.lbl_Passwort.Text = "Passwort:"
      '
      'txt_Port
      '
      Me.txt_Port.Location = New System.Drawing.Point(128, 112)
      Me.txt_Port.Name = "txt_Port"
      Me.txt_Port.Size = New System.Drawing.Size(256, 20)
      Me.txt_Port.TabIndex = 32
      Me.txt_Port.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lbl_Port
      '
      Me.lbl_Port.AutoSize = True
      Me.lbl_Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_Port.Location = New System.Drawing.Point(64, 120)
      Me.lbl_Port.Name = "lbl_Port"
      Me.lbl_Port.Size = New System.Drawing.Size(34, 13)
      Me.lbl_Port.TabIndex = 36
      Me.lbl_Port.Text = "Port:"
      '
      'txt_SMTP
      '
      Me.txt_SMTP.Location = New System.Drawing.Point(128, 80)
      Me.txt_SMTP.Name = "txt_SMTP"
      Me.txt_SMTP.Size = New System.Drawing.Size(256, 20)
      Me.txt_SMTP.TabIndex = 31
      Me.txt_SMTP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'lbl_SMTP
      '
      Me.lbl_SMTP.AutoSize = True
      Me.lbl_SMTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lbl_SMTP.Location = New System.Drawing.Point(64, 88)
      Me.lbl_SMTP.Name = "lbl_SMTP"
      Me.lbl_SMTP.Size = New System.Drawing.Size(45, 13)
      Me.lbl_SMTP.TabIndex = 35
      Me.lbl_SMTP.Text = "SMTP:"
      '
      'cmd_Laden
      '
      Me.cmd_Laden.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
      Me.cmd_Laden.BackColorFrom = System.Drawing.SystemColors.ControlDark
      Me.cmd_Laden.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
      Me.cmd_Laden.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
      Me.cmd_Laden.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatThin
      Me.cmd_Laden.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Standard
      Me.cmd_Laden.ButtonType = sevSoft.sevButton.ButtonTypeEnum.TextImage
      Me.cmd_Laden.Cursor = System.Windows.Forms.Cursors.Default
      Me.cmd_Laden.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Normal
      Me.cmd_Laden.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.None
      Me.cmd_Laden.FlatStyle = System.Windows.Forms.FlatStyle.Standard
      Me.cmd_Laden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.cmd_Laden.ImageRes = 6117
      Me.cmd_Laden.LoadDefaults = False
      Me.cmd_Laden.Location = New System.Drawing.Point(80, 360)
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
      Me.cmd_Laden.MenuStyle = sevSoft.sevButton.MenuStyleEnum.ImageCheck
      Me.cmd_Laden.Name = "cmd_Laden"
      Me.cmd_Laden.Size = New System.Drawing.Size(120, 23)
      Me.cmd_Laden.TabIndex = 23
      Me.cmd_Laden.Text = "Laden"
      Me.cmd_Laden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.cmd_Laden.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
      '
      'cmd_Speichern
      '
      Me.cmd_Speichern.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
      Me.cmd_Speichern.BackColorFrom = System.Drawing.SystemColors.ControlDark
      Me.cmd_Speichern.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
      Me.cmd_Speichern.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
      Me.cmd_Speichern.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatThin
      Me.cmd_Speichern.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Standard
      Me.cmd_Speichern.ButtonType = sevSoft.sevButton.ButtonTypeEnum.TextImage
      Me.cmd_Speichern.Cursor = System.Windows.Forms.Cursors.Default
      Me.cmd_Speichern.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Normal
      Me.cmd_Speichern.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.None
      Me.cmd_Speichern.FlatStyle = System.Windows.Forms.FlatStyle.Standard
      Me.cmd_Speichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.cmd_Speichern.ImageRes = 6116
      Me.cmd_Speichern.LoadDefaults = False
      Me.cmd_Speichern.Location = New System.Drawing.Point(208, 360)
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
      Me.cmd_Speichern.MenuStyle = sevSoft.sevButton.MenuStyleEnum.ImageCheck
      Me.cmd_Speichern.Name = "cmd_Speichern"
      Me.cmd_Speichern.Size = New System.Drawing.Size(120, 23)
      Me.cmd_Speichern.TabIndex = 24
      Me.cmd_Speichern.Text = "Speichern"
      Me.cmd_Speichern.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.cmd_Speichern.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
      '
      'cmd_Werkseinstellung
      '
      Me.cmd_Werkseinstellung.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
      Me.cmd_Werkseinstellung.BackColorFrom = System.Drawing.SystemColors.ControlDark
      Me.cmd_Werkseinstellung.BackColorGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
      Me.cmd_Werkseinstellung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
      Me.cmd_Werkseinstellung.BorderStyle = sevSoft.sevButton.BorderStyleEnum.FlatThin
      Me.cmd_Werkseinstellung.ButtonStyle = sevSoft.sevButton.ButtonStyleEnum.Standard
      Me.cmd_Werkseinstellung.ButtonType = sevSoft.sevButton.ButtonTypeEnum.TextImage
      Me.cmd_Werkseinstellung.Cursor = System.Windows.Forms.Cursors.Default
      Me.cmd_Werkseinstellung.DropDownButtonSize = sevSoft.sevButton.DropDownButtonSizeEnum.Normal
      Me.cmd_Werkseinstellung.DropDownSeparator = sevSoft.sevButton.DropDownSeparatorEnum.None
      Me.cmd_Werkseinstellung.FlatStyle = System.Windows.Forms.FlatStyle.Standard
      Me.cmd_Werkseinstellung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.cmd_Werkseinstellung.ImageRes = 6132
      Me.cmd_Werkseinstellung.LoadDefaults = False
      Me.cmd_Werkseinstellung.Location = New System.Drawing.Point(336, 360)
      Me.cmd_Werkseinstellung.MenuBackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
      Me.cmd_Werkseinstellung.MenuBackColorChecked = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(63, Byte), Integer))
      Me.cmd_Werkseinstellung.MenuBackColorHover = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer))
      Me.cmd_Werkseinstellung.MenuBorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
      Me.cmd_Werkseinstellung.MenuCheckMarkColorFrom = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
      Me.cmd_Werkseinstellung.MenuCheckMarkColorTo = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer))
      Me.cmd_Werkseinstellung.MenuFont = New System.Drawing.Font("Segoe UI", 9.0!)
      Me.cmd_Werkseinstellung.MenuForeColor = System.Drawing.SystemColors.WindowText
      Me.cmd_Werkseinstellung.MenuForeColorHover = System.Drawing.SystemColors.WindowText
      Me.cmd_Werkseinstellung.MenuSelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(105, Byte), Integer))
      Me.cmd_Werkseinstellung.MenuStyle = sevSoft.sevButton.MenuStyleEnum.ImageCheck
      Me.cmd_Werkseinstellung.Name = "cmd_Werkseinstellung"
      Me.cmd_Werkseinstellung.Size = New System.Drawing.Size(120, 23)
      Me.cmd_Werkseinstellung.TabIndex = 25
      Me.cmd_Werkseinstellung.Text = "Werkseinstellungen"
      Me.cmd_Werkseinstellung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.cmd_Werkseinstellung.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
      '
      'frm_Config
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = System.Drawing.Color.Silver
      Me.ClientSize = New System.Drawing.Size(474, 392)
      Me.Controls.Add(Me.cmd_Laden)
      Me.Controls.Add(Me.cmd_Speichern)
      Me.Controls.Add(Me.cmd_Werkseinstellung)
      Me.Controls.Add(Me.tpc_Config)
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "frm_Config"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "Konfiguration Tattoo Agent"
      Me.tpc_Config.ResumeLayout(False)
      Me.tp_Studio.ResumeLayout(False)
      Me.tp_Studio.PerformLayout()
      Me.tp_Künstler.ResumeLayout(False)
      Me.tp_Künstler.PerformLayout()
      Me.tp_Gesunheit.ResumeLayout(False)
      Me.tp_Gesunheit.PerformLayout()
      Me.tp_Mail.ResumeLayout(False)
      Me.tp_Mail.PerformLayout()
      Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txt_Mail As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Mail As System.Windows.Forms.Label
    Friend WithEvents txt_Fax As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Fax As System.Windows.Forms.Label
    Friend WithEvents txt_Telefon As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Telefon As System.Windows.Forms.Label
    Friend WithEvents txt_Ort As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Ort As System.Windows.Forms.Label
    Friend WithEvents lbl_PLZ As System.Windows.Forms.Label
    Friend WithEvents tpc_Config As System.Windows.Forms.TabControl
    Friend WithEvents tp_Studio As System.Windows.Forms.TabPage
    Friend WithEvents txt_PLZ As System.Windows.Forms.TextBox
    Friend WithEvents txt_Straße As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Straße As System.Windows.Forms.Label
    Friend WithEvents txt_Studio As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Studio As System.Windows.Forms.Label
    Friend WithEvents tp_Künstler As System.Windows.Forms.TabPage
    Friend WithEvents lbl_EMAIL As System.Windows.Forms.Label
    Friend WithEvents lbl_Künstlernamen As System.Windows.Forms.Label
    Friend WithEvents txt_Künstler_Mail_5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Künstler_5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Künstler_5 As System.Windows.Forms.Label
    Friend WithEvents txt_Künstler_Mail_4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Künstler_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Künstler_4 As System.Windows.Forms.Label
    Friend WithEvents txt_Künstler_Mail_3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Künstler_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Künstler_3 As System.Windows.Forms.Label
    Friend WithEvents txt_Künstler_Mail_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Künstler_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Künstler_2 As System.Windows.Forms.Label
    Friend WithEvents txt_Künstler_Mail_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Künstler_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Künstler_1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_Homepage As System.Windows.Forms.TextBox
    Friend WithEvents tp_Gesunheit As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Frage_11 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frage_12 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frage_13 As System.Windows.Forms.Label
    Friend WithEvents txt_Frage_11 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Frage_12 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Frage_13 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Frage_06 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frage_07 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frage_08 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frage_09 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frage_10 As System.Windows.Forms.Label
    Friend WithEvents txt_Frage_06 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Frage_07 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Frage_08 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Frage_09 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Frage_10 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Frage_01 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frage_02 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frage_03 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frage_04 As System.Windows.Forms.Label
    Friend WithEvents lbl_Frage_05 As System.Windows.Forms.Label
    Friend WithEvents txt_Frage_01 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Frage_02 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Frage_03 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Frage_04 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Frage_05 As System.Windows.Forms.TextBox
    Friend WithEvents cmd_Laden As sevSoft.sevButton
    Friend WithEvents cmd_Speichern As sevSoft.sevButton
    Friend WithEvents cmd_Werkseinstellung As sevSoft.sevButton
    Friend WithEvents tp_Mail As System.Windows.Forms.TabPage
    Friend WithEvents txt_User As System.Windows.Forms.TextBox
    Friend WithEvents lbl_User As System.Windows.Forms.Label
    Friend WithEvents txt_Paßwort As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Passwort As System.Windows.Forms.Label
    Friend WithEvents txt_Port As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Port As System.Windows.Forms.Label
    Friend WithEvents txt_SMTP As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SMTP As System.Windows.Forms.Label
End Class
