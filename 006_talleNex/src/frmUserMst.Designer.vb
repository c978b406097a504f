<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserMst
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
        Me.components = New System.ComponentModel.Container()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLogNm = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtPwd = New CustomTextBox.CustomTextBox(Me.components)
        Me.lblpass = New System.Windows.Forms.Label()
        Me.lblCPass = New System.Windows.Forms.Label()
        Me.txtCpwd = New CustomTextBox.CustomTextBox(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cboUserType = New System.Windows.Forms.ComboBox()
        Me.cbChange = New System.Windows.Forms.CheckBox()
        Me.lblRed1 = New System.Windows.Forms.Label()
        Me.lblRed2 = New System.Windows.Forms.Label()
        Me.lblRed3 = New System.Windows.Forms.Label()
        Me.lblRed4 = New System.Windows.Forms.Label()
        Me.chkisexisting = New System.Windows.Forms.CheckBox()
        Me.txtMobno = New CustomTextBox.CustomTextBox(Me.components)
        Me.LBLMOB = New System.Windows.Forms.Label()
        Me.txtemail = New CustomTextBox.CustomTextBox(Me.components)
        Me.lblemail = New System.Windows.Forms.Label()
        Me.lblRPsw = New System.Windows.Forms.Label()
        Me.txtRenter = New CustomTextBox.CustomTextBox(Me.components)
        Me.LinkLbl_EMPImage = New System.Windows.Forms.LinkLabel()
        Me.pic_EmpImage = New System.Windows.Forms.PictureBox()
        Me.chkisactive = New System.Windows.Forms.CheckBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_EmpImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btnExit)
        Me.pnl_Header.Controls.Add(Me.btnSave)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(519, 33)
        Me.pnl_Header.TabIndex = 11
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(5, 9)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(117, 14)
        Me.lbl_Header.TabIndex = 250
        Me.lbl_Header.Text = "User Management"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(437, 1)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Image = My.Resources.Resources.Save_icon
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(353, 1)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(51, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 14)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "User Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(51, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 14)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "Login Name"
        '
        'txtLogNm
        '
        Me.txtLogNm.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.DEFAULT
        Me.txtLogNm.CustomInputTypeString = Nothing
        Me.txtLogNm.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtLogNm.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtLogNm.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtLogNm.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOMINPUT
        Me.txtLogNm.IsValidated = False
        Me.txtLogNm.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtLogNm.Location = New System.Drawing.Point(160, 97)
        Me.txtLogNm.MandatoryColor = System.Drawing.Color.Empty
        Me.txtLogNm.MandatoryField = False
        Me.txtLogNm.MaxLength = 50
        Me.txtLogNm.Name = "txtLogNm"
        Me.txtLogNm.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT
        Me.txtLogNm.RegularExpression = Nothing
        Me.txtLogNm.RegularExpressionErrorMessage = Nothing
        Me.txtLogNm.ShowMessage = True
        Me.txtLogNm.Size = New System.Drawing.Size(180, 22)
        Me.txtLogNm.TabIndex = 3
        '
        'txtPwd
        '
        Me.txtPwd.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.DEFAULT
        Me.txtPwd.CustomInputTypeString = Nothing
        Me.txtPwd.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtPwd.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtPwd.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtPwd.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOMINPUT
        Me.txtPwd.IsValidated = False
        Me.txtPwd.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtPwd.Location = New System.Drawing.Point(160, 122)
        Me.txtPwd.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPwd.MandatoryField = False
        Me.txtPwd.MaxLength = 20
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT
        Me.txtPwd.RegularExpression = Nothing
        Me.txtPwd.RegularExpressionErrorMessage = Nothing
        Me.txtPwd.ShowMessage = True
        Me.txtPwd.Size = New System.Drawing.Size(180, 22)
        Me.txtPwd.TabIndex = 4
        '
        'lblpass
        '
        Me.lblpass.AutoSize = True
        Me.lblpass.Location = New System.Drawing.Point(51, 126)
        Me.lblpass.Name = "lblpass"
        Me.lblpass.Size = New System.Drawing.Size(58, 14)
        Me.lblpass.TabIndex = 64
        Me.lblpass.Text = "Password"
        '
        'lblCPass
        '
        Me.lblCPass.AutoSize = True
        Me.lblCPass.Location = New System.Drawing.Point(51, 151)
        Me.lblCPass.Name = "lblCPass"
        Me.lblCPass.Size = New System.Drawing.Size(103, 14)
        Me.lblCPass.TabIndex = 65
        Me.lblCPass.Text = "Confirm Password"
        '
        'txtCpwd
        '
        Me.txtCpwd.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.DEFAULT
        Me.txtCpwd.CustomInputTypeString = Nothing
        Me.txtCpwd.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtCpwd.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtCpwd.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtCpwd.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOMINPUT
        Me.txtCpwd.IsValidated = False
        Me.txtCpwd.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtCpwd.Location = New System.Drawing.Point(160, 147)
        Me.txtCpwd.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCpwd.MandatoryField = False
        Me.txtCpwd.MaxLength = 20
        Me.txtCpwd.Name = "txtCpwd"
        Me.txtCpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCpwd.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT
        Me.txtCpwd.RegularExpression = Nothing
        Me.txtCpwd.RegularExpressionErrorMessage = Nothing
        Me.txtCpwd.ShowMessage = True
        Me.txtCpwd.Size = New System.Drawing.Size(180, 22)
        Me.txtCpwd.TabIndex = 5
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'cboUserType
        '
        Me.cboUserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUserType.FormattingEnabled = True
        Me.cboUserType.Items.AddRange(New Object() {"USER", "ADMIN"})
        Me.cboUserType.Location = New System.Drawing.Point(160, 72)
        Me.cboUserType.Name = "cboUserType"
        Me.cboUserType.Size = New System.Drawing.Size(180, 22)
        Me.cboUserType.TabIndex = 2
        '
        'cbChange
        '
        Me.cbChange.AutoSize = True
        Me.cbChange.ForeColor = System.Drawing.Color.Red
        Me.cbChange.Location = New System.Drawing.Point(163, 49)
        Me.cbChange.Name = "cbChange"
        Me.cbChange.Size = New System.Drawing.Size(122, 18)
        Me.cbChange.TabIndex = 1
        Me.cbChange.Text = "Change Password"
        Me.cbChange.UseVisualStyleBackColor = True
        '
        'lblRed1
        '
        Me.lblRed1.AutoSize = True
        Me.lblRed1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRed1.ForeColor = System.Drawing.Color.Red
        Me.lblRed1.Location = New System.Drawing.Point(346, 98)
        Me.lblRed1.Name = "lblRed1"
        Me.lblRed1.Size = New System.Drawing.Size(15, 14)
        Me.lblRed1.TabIndex = 88
        Me.lblRed1.Text = "*"
        '
        'lblRed2
        '
        Me.lblRed2.AutoSize = True
        Me.lblRed2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRed2.ForeColor = System.Drawing.Color.Red
        Me.lblRed2.Location = New System.Drawing.Point(346, 122)
        Me.lblRed2.Name = "lblRed2"
        Me.lblRed2.Size = New System.Drawing.Size(15, 14)
        Me.lblRed2.TabIndex = 89
        Me.lblRed2.Text = "*"
        '
        'lblRed3
        '
        Me.lblRed3.AutoSize = True
        Me.lblRed3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRed3.ForeColor = System.Drawing.Color.Red
        Me.lblRed3.Location = New System.Drawing.Point(346, 151)
        Me.lblRed3.Name = "lblRed3"
        Me.lblRed3.Size = New System.Drawing.Size(15, 14)
        Me.lblRed3.TabIndex = 90
        Me.lblRed3.Text = "*"
        '
        'lblRed4
        '
        Me.lblRed4.AutoSize = True
        Me.lblRed4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRed4.ForeColor = System.Drawing.Color.Red
        Me.lblRed4.Location = New System.Drawing.Point(346, 173)
        Me.lblRed4.Name = "lblRed4"
        Me.lblRed4.Size = New System.Drawing.Size(15, 14)
        Me.lblRed4.TabIndex = 91
        Me.lblRed4.Text = "*"
        '
        'chkisexisting
        '
        Me.chkisexisting.AutoSize = True
        Me.chkisexisting.ForeColor = System.Drawing.Color.Green
        Me.chkisexisting.Location = New System.Drawing.Point(9, 40)
        Me.chkisexisting.Name = "chkisexisting"
        Me.chkisexisting.Size = New System.Drawing.Size(137, 18)
        Me.chkisexisting.TabIndex = 0
        Me.chkisexisting.Text = "Is Existing Employee"
        Me.chkisexisting.UseVisualStyleBackColor = True
        '
        'txtMobno
        '
        Me.txtMobno.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.DEFAULT
        Me.txtMobno.CustomInputTypeString = Nothing
        Me.txtMobno.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtMobno.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtMobno.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtMobno.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOMINPUT
        Me.txtMobno.IsValidated = False
        Me.txtMobno.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtMobno.Location = New System.Drawing.Point(160, 197)
        Me.txtMobno.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMobno.MandatoryField = False
        Me.txtMobno.MaxLength = 100
        Me.txtMobno.Name = "txtMobno"
        Me.txtMobno.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT
        Me.txtMobno.RegularExpression = Nothing
        Me.txtMobno.RegularExpressionErrorMessage = Nothing
        Me.txtMobno.ShowMessage = True
        Me.txtMobno.Size = New System.Drawing.Size(351, 22)
        Me.txtMobno.TabIndex = 7
        '
        'LBLMOB
        '
        Me.LBLMOB.AutoSize = True
        Me.LBLMOB.Location = New System.Drawing.Point(51, 201)
        Me.LBLMOB.Name = "LBLMOB"
        Me.LBLMOB.Size = New System.Drawing.Size(60, 14)
        Me.LBLMOB.TabIndex = 94
        Me.LBLMOB.Text = "Mobile No"
        '
        'txtemail
        '
        Me.txtemail.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.DEFAULT
        Me.txtemail.CustomInputTypeString = Nothing
        Me.txtemail.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtemail.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtemail.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtemail.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOMINPUT
        Me.txtemail.IsValidated = False
        Me.txtemail.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtemail.Location = New System.Drawing.Point(160, 222)
        Me.txtemail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtemail.MandatoryField = False
        Me.txtemail.MaxLength = 150
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT
        Me.txtemail.RegularExpression = Nothing
        Me.txtemail.RegularExpressionErrorMessage = Nothing
        Me.txtemail.ShowMessage = True
        Me.txtemail.Size = New System.Drawing.Size(351, 22)
        Me.txtemail.TabIndex = 8
        '
        'lblemail
        '
        Me.lblemail.AutoSize = True
        Me.lblemail.Location = New System.Drawing.Point(51, 226)
        Me.lblemail.Name = "lblemail"
        Me.lblemail.Size = New System.Drawing.Size(49, 14)
        Me.lblemail.TabIndex = 96
        Me.lblemail.Text = "Email Id"
        '
        'lblRPsw
        '
        Me.lblRPsw.AutoSize = True
        Me.lblRPsw.Location = New System.Drawing.Point(51, 176)
        Me.lblRPsw.Name = "lblRPsw"
        Me.lblRPsw.Size = New System.Drawing.Size(103, 14)
        Me.lblRPsw.TabIndex = 69
        Me.lblRPsw.Text = "Confirm Password"
        '
        'txtRenter
        '
        Me.txtRenter.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.DEFAULT
        Me.txtRenter.CustomInputTypeString = Nothing
        Me.txtRenter.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtRenter.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtRenter.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtRenter.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOMINPUT
        Me.txtRenter.IsValidated = False
        Me.txtRenter.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtRenter.Location = New System.Drawing.Point(160, 172)
        Me.txtRenter.MandatoryColor = System.Drawing.Color.Empty
        Me.txtRenter.MandatoryField = False
        Me.txtRenter.MaxLength = 20
        Me.txtRenter.Name = "txtRenter"
        Me.txtRenter.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRenter.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT
        Me.txtRenter.RegularExpression = Nothing
        Me.txtRenter.RegularExpressionErrorMessage = Nothing
        Me.txtRenter.ShowMessage = True
        Me.txtRenter.Size = New System.Drawing.Size(180, 22)
        Me.txtRenter.TabIndex = 6
        '
        'LinkLbl_EMPImage
        '
        Me.LinkLbl_EMPImage.AutoSize = True
        Me.LinkLbl_EMPImage.Location = New System.Drawing.Point(414, 138)
        Me.LinkLbl_EMPImage.Name = "LinkLbl_EMPImage"
        Me.LinkLbl_EMPImage.Size = New System.Drawing.Size(85, 14)
        Me.LinkLbl_EMPImage.TabIndex = 10
        Me.LinkLbl_EMPImage.TabStop = True
        Me.LinkLbl_EMPImage.Text = "&Change Photo"
        '
        'pic_EmpImage
        '
        Me.pic_EmpImage.BackColor = System.Drawing.Color.White
        Me.pic_EmpImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_EmpImage.Location = New System.Drawing.Point(402, 38)
        Me.pic_EmpImage.Name = "pic_EmpImage"
        Me.pic_EmpImage.Size = New System.Drawing.Size(109, 96)
        Me.pic_EmpImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_EmpImage.TabIndex = 98
        Me.pic_EmpImage.TabStop = False
        '
        'chkisactive
        '
        Me.chkisactive.AutoSize = True
        Me.chkisactive.Checked = True
        Me.chkisactive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkisactive.Location = New System.Drawing.Point(160, 252)
        Me.chkisactive.Name = "chkisactive"
        Me.chkisactive.Size = New System.Drawing.Size(73, 18)
        Me.chkisactive.TabIndex = 9
        Me.chkisactive.Text = "Is Active"
        Me.chkisactive.UseVisualStyleBackColor = True
        '
        'frmUserMst
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 307)
        Me.Controls.Add(Me.chkisactive)
        Me.Controls.Add(Me.LinkLbl_EMPImage)
        Me.Controls.Add(Me.pic_EmpImage)
        Me.Controls.Add(Me.txtemail)
        Me.Controls.Add(Me.lblemail)
        Me.Controls.Add(Me.txtMobno)
        Me.Controls.Add(Me.LBLMOB)
        Me.Controls.Add(Me.chkisexisting)
        Me.Controls.Add(Me.lblRed4)
        Me.Controls.Add(Me.lblRed3)
        Me.Controls.Add(Me.lblRed2)
        Me.Controls.Add(Me.lblRed1)
        Me.Controls.Add(Me.txtRenter)
        Me.Controls.Add(Me.lblRPsw)
        Me.Controls.Add(Me.cbChange)
        Me.Controls.Add(Me.cboUserType)
        Me.Controls.Add(Me.txtCpwd)
        Me.Controls.Add(Me.lblCPass)
        Me.Controls.Add(Me.lblpass)
        Me.Controls.Add(Me.txtPwd)
        Me.Controls.Add(Me.txtLogNm)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimizeBox = False
        Me.Name = "frmUserMst"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Management"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_EmpImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLogNm As CustomTextBox.CustomTextBox
    Friend WithEvents txtPwd As CustomTextBox.CustomTextBox
    Friend WithEvents lblpass As System.Windows.Forms.Label
    Friend WithEvents lblCPass As System.Windows.Forms.Label
    Friend WithEvents txtCpwd As CustomTextBox.CustomTextBox
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents cboUserType As System.Windows.Forms.ComboBox
    Friend WithEvents cbChange As System.Windows.Forms.CheckBox
    Friend WithEvents lblRed4 As System.Windows.Forms.Label
    Friend WithEvents lblRed3 As System.Windows.Forms.Label
    Friend WithEvents lblRed2 As System.Windows.Forms.Label
    Friend WithEvents lblRed1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents txtemail As CustomTextBox.CustomTextBox
    Friend WithEvents lblemail As System.Windows.Forms.Label
    Friend WithEvents txtMobno As CustomTextBox.CustomTextBox
    Friend WithEvents LBLMOB As System.Windows.Forms.Label
    Friend WithEvents chkisexisting As System.Windows.Forms.CheckBox
    Friend WithEvents txtRenter As CustomTextBox.CustomTextBox
    Friend WithEvents lblRPsw As System.Windows.Forms.Label
    Friend WithEvents LinkLbl_EMPImage As System.Windows.Forms.LinkLabel
    Friend WithEvents pic_EmpImage As System.Windows.Forms.PictureBox
    Friend WithEvents chkisactive As System.Windows.Forms.CheckBox
End Class
