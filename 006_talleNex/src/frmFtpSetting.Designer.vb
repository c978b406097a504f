<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFtpSetting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.Lbl_IP = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtServerIP = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtUsername = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtPassword = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtEmail_ID = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(475, 34)
        Me.pnl_Header.TabIndex = 4
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(2, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(152, 16)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "FTP Server Configuration"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(392, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Save
        '
        Me.btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Save.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(310, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Lbl_IP
        '
        Me.Lbl_IP.AutoSize = True
        Me.Lbl_IP.Location = New System.Drawing.Point(48, 54)
        Me.Lbl_IP.Name = "Lbl_IP"
        Me.Lbl_IP.Size = New System.Drawing.Size(82, 14)
        Me.Lbl_IP.TabIndex = 11
        Me.Lbl_IP.Text = "FTP Server IP"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(48, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 14)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "User Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 14)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Password"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(48, 165)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 14)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Email ID"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'txtServerIP
        '
        Me.txtServerIP.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txtServerIP.CustomInputTypeString = Nothing
        Me.txtServerIP.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtServerIP.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtServerIP.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtServerIP.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_CUSTOM
        Me.txtServerIP.IsValidated = False
        Me.txtServerIP.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtServerIP.Location = New System.Drawing.Point(146, 54)
        Me.txtServerIP.MandatoryColor = System.Drawing.Color.Empty
        Me.txtServerIP.MandatoryField = False
        Me.txtServerIP.MaxLength = 50
        Me.txtServerIP.Name = "txtServerIP"
        Me.txtServerIP.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_PRECISION_0
        Me.txtServerIP.RegularExpression = Nothing
        Me.txtServerIP.RegularExpressionErrorMessage = Nothing
        Me.txtServerIP.ShowMessage = True
        Me.txtServerIP.Size = New System.Drawing.Size(287, 22)
        Me.txtServerIP.TabIndex = 0
        '
        'txtUsername
        '
        Me.txtUsername.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txtUsername.CustomInputTypeString = Nothing
        Me.txtUsername.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtUsername.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtUsername.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtUsername.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_CUSTOM
        Me.txtUsername.IsValidated = False
        Me.txtUsername.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtUsername.Location = New System.Drawing.Point(146, 91)
        Me.txtUsername.MandatoryColor = System.Drawing.Color.Empty
        Me.txtUsername.MandatoryField = False
        Me.txtUsername.MaxLength = 30
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_PRECISION_0
        Me.txtUsername.RegularExpression = Nothing
        Me.txtUsername.RegularExpressionErrorMessage = Nothing
        Me.txtUsername.ShowMessage = True
        Me.txtUsername.Size = New System.Drawing.Size(287, 22)
        Me.txtUsername.TabIndex = 1
        '
        'txtPassword
        '
        Me.txtPassword.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txtPassword.CustomInputTypeString = Nothing
        Me.txtPassword.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtPassword.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtPassword.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtPassword.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_CUSTOM
        Me.txtPassword.IsValidated = False
        Me.txtPassword.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtPassword.Location = New System.Drawing.Point(146, 128)
        Me.txtPassword.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPassword.MandatoryField = False
        Me.txtPassword.MaxLength = 30
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_PRECISION_0
        Me.txtPassword.RegularExpression = Nothing
        Me.txtPassword.RegularExpressionErrorMessage = Nothing
        Me.txtPassword.ShowMessage = True
        Me.txtPassword.Size = New System.Drawing.Size(287, 22)
        Me.txtPassword.TabIndex = 2
        '
        'txtEmail_ID
        '
        Me.txtEmail_ID.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txtEmail_ID.CustomInputTypeString = Nothing
        Me.txtEmail_ID.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtEmail_ID.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtEmail_ID.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtEmail_ID.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_CUSTOM
        Me.txtEmail_ID.IsValidated = False
        Me.txtEmail_ID.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtEmail_ID.Location = New System.Drawing.Point(146, 165)
        Me.txtEmail_ID.MandatoryColor = System.Drawing.Color.Empty
        Me.txtEmail_ID.MandatoryField = False
        Me.txtEmail_ID.MaxLength = 100
        Me.txtEmail_ID.Name = "txtEmail_ID"
        Me.txtEmail_ID.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_PRECISION_0
        Me.txtEmail_ID.RegularExpression = Nothing
        Me.txtEmail_ID.RegularExpressionErrorMessage = Nothing
        Me.txtEmail_ID.ShowMessage = True
        Me.txtEmail_ID.Size = New System.Drawing.Size(287, 22)
        Me.txtEmail_ID.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(132, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(132, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 14)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(132, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 14)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(132, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 14)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "*"
        '
        'frmFtpSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(475, 239)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtEmail_ID)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.txtServerIP)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lbl_IP)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmFtpSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FTP Setting"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Lbl_IP As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtServerIP As CustomTextBox.CustomTextBox
    Friend WithEvents txtUsername As CustomTextBox.CustomTextBox
    Friend WithEvents txtPassword As CustomTextBox.CustomTextBox
    Friend WithEvents txtEmail_ID As CustomTextBox.CustomTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
