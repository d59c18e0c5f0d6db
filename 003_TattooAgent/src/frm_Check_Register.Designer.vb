<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Check_Register
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Check_Register))
        Me.lblStatus_6 = New System.Windows.Forms.Label()
        Me.Label3_6 = New System.Windows.Forms.Label()
        Me.lblStatus_5 = New System.Windows.Forms.Label()
        Me.Label3_5 = New System.Windows.Forms.Label()
        Me.lblStatus_4 = New System.Windows.Forms.Label()
        Me.Label3_4 = New System.Windows.Forms.Label()
        Me.lblStatus_3 = New System.Windows.Forms.Label()
        Me.Label3_3 = New System.Windows.Forms.Label()
        Me.lblStatus_2 = New System.Windows.Forms.Label()
        Me.Label3_2 = New System.Windows.Forms.Label()
        Me.lblStatus_1 = New System.Windows.Forms.Label()
        Me.Label3_1 = New System.Windows.Forms.Label()
        Me.lbl_AppID_2 = New System.Windows.Forms.Label()
        Me.lbl_AppID_1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmd_Expired = New System.Windows.Forms.Button()
        Me.cmd_Read_KeyFile = New System.Windows.Forms.Button()
        Me.cmd_Register = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.cmd_Ende = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblStatus_6
        '
        resources.ApplyResources(Me.lblStatus_6, "lblStatus_6")
        Me.lblStatus_6.Name = "lblStatus_6"
        '
        'Label3_6
        '
        resources.ApplyResources(Me.Label3_6, "Label3_6")
        Me.Label3_6.Name = "Label3_6"
        '
        'lblStatus_5
        '
        resources.ApplyResources(Me.lblStatus_5, "lblStatus_5")
        Me.lblStatus_5.Name = "lblStatus_5"
        '
        'Label3_5
        '
        resources.ApplyResources(Me.Label3_5, "Label3_5")
        Me.Label3_5.Name = "Label3_5"
        '
        'lblStatus_4
        '
        resources.ApplyResources(Me.lblStatus_4, "lblStatus_4")
        Me.lblStatus_4.Name = "lblStatus_4"
        '
        'Label3_4
        '
        resources.ApplyResources(Me.Label3_4, "Label3_4")
        Me.Label3_4.Name = "Label3_4"
        '
        'lblStatus_3
        '
        resources.ApplyResources(Me.lblStatus_3, "lblStatus_3")
        Me.lblStatus_3.Name = "lblStatus_3"
        '
        'Label3_3
        '
        resources.ApplyResources(Me.Label3_3, "Label3_3")
        Me.Label3_3.Name = "Label3_3"
        '
        'lblStatus_2
        '
        resources.ApplyResources(Me.lblStatus_2, "lblStatus_2")
        Me.lblStatus_2.Name = "lblStatus_2"
        '
        'Label3_2
        '
        resources.ApplyResources(Me.Label3_2, "Label3_2")
        Me.Label3_2.Name = "Label3_2"
        '
        'lblStatus_1
        '
        resources.ApplyResources(Me.lblStatus_1, "lblStatus_1")
        Me.lblStatus_1.Name = "lblStatus_1"
        '
        'Label3_1
        '
        resources.ApplyResources(Me.Label3_1, "Label3_1")
        Me.Label3_1.Name = "Label3_1"
        '
        'lbl_AppID_2
        '
        resources.ApplyResources(Me.lbl_AppID_2, "lbl_AppID_2")
        Me.lbl_AppID_2.Name = "lbl_AppID_2"
        '
        'lbl_AppID_1
        '
        resources.ApplyResources(Me.lbl_AppID_1, "lbl_AppID_1")
        Me.lbl_AppID_1.Name = "lbl_AppID_1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmd_Expired
        '
        Me.cmd_Expired.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.cmd_Expired, "cmd_Expired")
        Me.cmd_Expired.Name = "cmd_Expired"
        Me.cmd_Expired.UseVisualStyleBackColor = False
        '
        'cmd_Read_KeyFile
        '
        Me.cmd_Read_KeyFile.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.cmd_Read_KeyFile, "cmd_Read_KeyFile")
        Me.cmd_Read_KeyFile.Name = "cmd_Read_KeyFile"
        Me.cmd_Read_KeyFile.UseVisualStyleBackColor = False
        '
        'cmd_Register
        '
        Me.cmd_Register.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.cmd_Register, "cmd_Register")
        Me.cmd_Register.Name = "cmd_Register"
        Me.cmd_Register.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'OpenFileDialog
        '
        '
        'cmd_Ende
        '
        Me.cmd_Ende.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.cmd_Ende, "cmd_Ende")
        Me.cmd_Ende.Name = "cmd_Ende"
        Me.cmd_Ende.UseVisualStyleBackColor = False
        '
        'frm_Check_Register
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.cmd_Ende)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmd_Expired)
        Me.Controls.Add(Me.cmd_Read_KeyFile)
        Me.Controls.Add(Me.cmd_Register)
        Me.Controls.Add(Me.lblStatus_6)
        Me.Controls.Add(Me.Label3_6)
        Me.Controls.Add(Me.lblStatus_5)
        Me.Controls.Add(Me.Label3_5)
        Me.Controls.Add(Me.lblStatus_4)
        Me.Controls.Add(Me.Label3_4)
        Me.Controls.Add(Me.lblStatus_3)
        Me.Controls.Add(Me.Label3_3)
        Me.Controls.Add(Me.lblStatus_2)
        Me.Controls.Add(Me.Label3_2)
        Me.Controls.Add(Me.lblStatus_1)
        Me.Controls.Add(Me.Label3_1)
        Me.Controls.Add(Me.lbl_AppID_2)
        Me.Controls.Add(Me.lbl_AppID_1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Check_Register"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblStatus_6 As System.Windows.Forms.Label
    Friend WithEvents Label3_6 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_5 As System.Windows.Forms.Label
    Friend WithEvents Label3_5 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_4 As System.Windows.Forms.Label
    Friend WithEvents Label3_4 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_3 As System.Windows.Forms.Label
    Friend WithEvents Label3_3 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_2 As System.Windows.Forms.Label
    Friend WithEvents Label3_2 As System.Windows.Forms.Label
    Friend WithEvents lblStatus_1 As System.Windows.Forms.Label
    Friend WithEvents Label3_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_AppID_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_AppID_1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmd_Expired As System.Windows.Forms.Button
    Friend WithEvents cmd_Read_KeyFile As System.Windows.Forms.Button
    Friend WithEvents cmd_Register As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmd_Ende As System.Windows.Forms.Button
End Class
