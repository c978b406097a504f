<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_EmailSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EmailSetup))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.txt_HostNm = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_portno = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_UserNm = New CustomTextBox.CustomTextBox(Me.components)
        Me.lblPortNo = New System.Windows.Forms.Label()
        Me.txt_Pwd = New CustomTextBox.CustomTextBox(Me.components)
        Me.lblpass = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblformate = New System.Windows.Forms.Label()
        Me.txtCpwd = New CustomTextBox.CustomTextBox(Me.components)
        Me.lblCPass = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cbo_Format = New talleNex.CustomComboBox()
        Me.chkMakeThisDefault = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdOutlook2010 = New System.Windows.Forms.RadioButton()
        Me.rdOutlook2007 = New System.Windows.Forms.RadioButton()
        Me.rdSmtp = New System.Windows.Forms.RadioButton()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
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
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(446, 33)
        Me.pnl_Header.TabIndex = 20
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(5, 9)
        Me.lbl_Header.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(125, 14)
        Me.lbl_Header.TabIndex = 7
        Me.lbl_Header.Text = "Email Setup Master"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(364, 1)
        Me.btn_Exit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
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
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(282, 1)
        Me.btn_Save.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'txt_HostNm
        '
        Me.txt_HostNm.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_FORMAT
        Me.txt_HostNm.CustomInputTypeString = Nothing
        Me.txt_HostNm.DisabledBackColor = System.Drawing.Color.White
        Me.txt_HostNm.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_HostNm.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_HostNm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_HostNm.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHA
        Me.txt_HostNm.IsValidated = False
        Me.txt_HostNm.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_HostNm.Location = New System.Drawing.Point(122, 128)
        Me.txt_HostNm.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_HostNm.MandatoryField = False
        Me.txt_HostNm.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_HostNm.MaxLength = 40
        Me.txt_HostNm.Name = "txt_HostNm"
        Me.txt_HostNm.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Standard
        Me.txt_HostNm.RegularExpression = Nothing
        Me.txt_HostNm.RegularExpressionErrorMessage = Nothing
        Me.txt_HostNm.ShowMessage = True
        Me.txt_HostNm.Size = New System.Drawing.Size(307, 22)
        Me.txt_HostNm.TabIndex = 1
        '
        'txt_portno
        '
        Me.txt_portno.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_FORMAT
        Me.txt_portno.CustomInputTypeString = Nothing
        Me.txt_portno.DisabledBackColor = System.Drawing.Color.White
        Me.txt_portno.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_portno.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_portno.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_portno.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.WHOLE_NUMBER
        Me.txt_portno.IsValidated = False
        Me.txt_portno.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_portno.Location = New System.Drawing.Point(122, 234)
        Me.txt_portno.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_portno.MandatoryField = False
        Me.txt_portno.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_portno.MaxLength = 8
        Me.txt_portno.Name = "txt_portno"
        Me.txt_portno.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Standard
        Me.txt_portno.RegularExpression = Nothing
        Me.txt_portno.RegularExpressionErrorMessage = Nothing
        Me.txt_portno.ShowMessage = True
        Me.txt_portno.Size = New System.Drawing.Size(122, 22)
        Me.txt_portno.TabIndex = 7
        '
        'txt_UserNm
        '
        Me.txt_UserNm.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_FORMAT
        Me.txt_UserNm.CustomInputTypeString = Nothing
        Me.txt_UserNm.DisabledBackColor = System.Drawing.Color.White
        Me.txt_UserNm.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_UserNm.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_UserNm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_UserNm.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHA
        Me.txt_UserNm.IsValidated = False
        Me.txt_UserNm.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_UserNm.Location = New System.Drawing.Point(122, 154)
        Me.txt_UserNm.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_UserNm.MandatoryField = False
        Me.txt_UserNm.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_UserNm.MaxLength = 100
        Me.txt_UserNm.Name = "txt_UserNm"
        Me.txt_UserNm.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Standard
        Me.txt_UserNm.RegularExpression = Nothing
        Me.txt_UserNm.RegularExpressionErrorMessage = Nothing
        Me.txt_UserNm.ShowMessage = True
        Me.txt_UserNm.Size = New System.Drawing.Size(307, 22)
        Me.txt_UserNm.TabIndex = 2
        '
        'lblPortNo
        '
        Me.lblPortNo.AutoSize = True
        Me.lblPortNo.Location = New System.Drawing.Point(11, 238)
        Me.lblPortNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPortNo.Name = "lblPortNo"
        Me.lblPortNo.Size = New System.Drawing.Size(53, 14)
        Me.lblPortNo.TabIndex = 32
        Me.lblPortNo.Text = "Port No."
        '
        'txt_Pwd
        '
        Me.txt_Pwd.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_FORMAT
        Me.txt_Pwd.CustomInputTypeString = Nothing
        Me.txt_Pwd.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Pwd.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Pwd.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_Pwd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Pwd.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHA
        Me.txt_Pwd.IsValidated = False
        Me.txt_Pwd.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Pwd.Location = New System.Drawing.Point(122, 180)
        Me.txt_Pwd.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Pwd.MandatoryField = False
        Me.txt_Pwd.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_Pwd.MaxLength = 20
        Me.txt_Pwd.Name = "txt_Pwd"
        Me.txt_Pwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_Pwd.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Standard
        Me.txt_Pwd.RegularExpression = Nothing
        Me.txt_Pwd.RegularExpressionErrorMessage = Nothing
        Me.txt_Pwd.ShowMessage = True
        Me.txt_Pwd.Size = New System.Drawing.Size(306, 22)
        Me.txt_Pwd.TabIndex = 3
        '
        'lblpass
        '
        Me.lblpass.AutoSize = True
        Me.lblpass.Location = New System.Drawing.Point(11, 183)
        Me.lblpass.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblpass.Name = "lblpass"
        Me.lblpass.Size = New System.Drawing.Size(58, 14)
        Me.lblpass.TabIndex = 30
        Me.lblpass.Text = "Password"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 157)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 14)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "User Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 131)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 14)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "SMTP Server"
        '
        'lblformate
        '
        Me.lblformate.AutoSize = True
        Me.lblformate.Location = New System.Drawing.Point(11, 263)
        Me.lblformate.Name = "lblformate"
        Me.lblformate.Size = New System.Drawing.Size(45, 14)
        Me.lblformate.TabIndex = 38
        Me.lblformate.Text = "Format"
        '
        'txtCpwd
        '
        Me.txtCpwd.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_FORMAT
        Me.txtCpwd.CustomInputTypeString = Nothing
        Me.txtCpwd.DisabledBackColor = System.Drawing.Color.White
        Me.txtCpwd.DisabledForeColor = System.Drawing.Color.Black
        Me.txtCpwd.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCpwd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCpwd.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHA
        Me.txtCpwd.IsValidated = False
        Me.txtCpwd.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtCpwd.Location = New System.Drawing.Point(122, 206)
        Me.txtCpwd.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCpwd.MandatoryField = False
        Me.txtCpwd.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCpwd.MaxLength = 20
        Me.txtCpwd.Name = "txtCpwd"
        Me.txtCpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCpwd.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Standard
        Me.txtCpwd.RegularExpression = Nothing
        Me.txtCpwd.RegularExpressionErrorMessage = Nothing
        Me.txtCpwd.ShowMessage = True
        Me.txtCpwd.Size = New System.Drawing.Size(306, 22)
        Me.txtCpwd.TabIndex = 4
        '
        'lblCPass
        '
        Me.lblCPass.AutoSize = True
        Me.lblCPass.Location = New System.Drawing.Point(11, 209)
        Me.lblCPass.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCPass.Name = "lblCPass"
        Me.lblCPass.Size = New System.Drawing.Size(103, 14)
        Me.lblCPass.TabIndex = 41
        Me.lblCPass.Text = "Confirm Password"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'cbo_Format
        '
        Me.cbo_Format.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbo_Format.ArrowColor = System.Drawing.Color.Black
        Me.cbo_Format.BindedControl = CType(resources.GetObject("cbo_Format.BindedControl"), talleNex.CustomComboBox.ControlloAssociato)
        Me.cbo_Format.BorderStyle = talleNex.CustomComboBox.TipiBordi.Solid
        Me.cbo_Format.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbo_Format.ColumnNum = 1
        Me.cbo_Format.ColumnWidth = "121"
        Me.cbo_Format.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbo_Format.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbo_Format.DisabledBackColor = System.Drawing.Color.White
        Me.cbo_Format.DisabledBorderColor = System.Drawing.Color.Black
        Me.cbo_Format.DisabledForeColor = System.Drawing.Color.Black
        Me.cbo_Format.DisplayMember = "Text"
        Me.cbo_Format.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbo_Format.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cbo_Format.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbo_Format.DropDownForeColor = System.Drawing.Color.Black
        Me.cbo_Format.DropDownStyle = talleNex.CustomComboBox.CustomDropDownStyle.DropDown
        Me.cbo_Format.DropDownWidth = 141
        Me.cbo_Format.GridLineColor = System.Drawing.Color.LightGray
        Me.cbo_Format.GridLineHorizontal = False
        Me.cbo_Format.GridLineVertical = False
        Me.cbo_Format.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cbo_Format.HighlightBorderOnMouseEvents = True
        Me.cbo_Format.LoadingType = talleNex.CustomComboBox.CaricamentoCombo.None
        Me.cbo_Format.Location = New System.Drawing.Point(122, 263)
        Me.cbo_Format.ManagingFastMouseMoving = True
        Me.cbo_Format.ManagingFastMouseMovingInterval = 30
        Me.cbo_Format.Name = "cbo_Format"
        Me.cbo_Format.NormalBorderColor = System.Drawing.Color.Black
        Me.cbo_Format.SelectedItem = Nothing
        Me.cbo_Format.SelectedValue = Nothing
        Me.cbo_Format.Size = New System.Drawing.Size(122, 23)
        Me.cbo_Format.TabIndex = 42
        '
        'chkMakeThisDefault
        '
        Me.chkMakeThisDefault.AutoSize = True
        Me.chkMakeThisDefault.Location = New System.Drawing.Point(13, 3)
        Me.chkMakeThisDefault.Name = "chkMakeThisDefault"
        Me.chkMakeThisDefault.Size = New System.Drawing.Size(119, 18)
        Me.chkMakeThisDefault.TabIndex = 43
        Me.chkMakeThisDefault.Text = "Make this default"
        Me.chkMakeThisDefault.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rdOutlook2010)
        Me.Panel1.Controls.Add(Me.chkMakeThisDefault)
        Me.Panel1.Controls.Add(Me.rdOutlook2007)
        Me.Panel1.Controls.Add(Me.rdSmtp)
        Me.Panel1.Location = New System.Drawing.Point(0, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(445, 87)
        Me.Panel1.TabIndex = 44
        '
        'rdOutlook2010
        '
        Me.rdOutlook2010.AutoSize = True
        Me.rdOutlook2010.Location = New System.Drawing.Point(14, 65)
        Me.rdOutlook2010.Name = "rdOutlook2010"
        Me.rdOutlook2010.Size = New System.Drawing.Size(157, 18)
        Me.rdOutlook2010.TabIndex = 47
        Me.rdOutlook2010.TabStop = True
        Me.rdOutlook2010.Text = "Microsoft OutLook 2010"
        Me.rdOutlook2010.UseVisualStyleBackColor = True
        '
        'rdOutlook2007
        '
        Me.rdOutlook2007.AutoSize = True
        Me.rdOutlook2007.Location = New System.Drawing.Point(14, 44)
        Me.rdOutlook2007.Name = "rdOutlook2007"
        Me.rdOutlook2007.Size = New System.Drawing.Size(157, 18)
        Me.rdOutlook2007.TabIndex = 46
        Me.rdOutlook2007.TabStop = True
        Me.rdOutlook2007.Text = "Microsoft OutLook 2007"
        Me.rdOutlook2007.UseVisualStyleBackColor = True
        '
        'rdSmtp
        '
        Me.rdSmtp.AutoSize = True
        Me.rdSmtp.Location = New System.Drawing.Point(13, 24)
        Me.rdSmtp.Name = "rdSmtp"
        Me.rdSmtp.Size = New System.Drawing.Size(56, 18)
        Me.rdSmtp.TabIndex = 45
        Me.rdSmtp.TabStop = True
        Me.rdSmtp.Text = "SMTP"
        Me.rdSmtp.UseVisualStyleBackColor = True
        '
        'frm_EmailSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 293)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cbo_Format)
        Me.Controls.Add(Me.lblCPass)
        Me.Controls.Add(Me.txtCpwd)
        Me.Controls.Add(Me.lblformate)
        Me.Controls.Add(Me.txt_HostNm)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.txt_portno)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_UserNm)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblPortNo)
        Me.Controls.Add(Me.lblpass)
        Me.Controls.Add(Me.txt_Pwd)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frm_EmailSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_EmailSetup"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lblPortNo As System.Windows.Forms.Label
    Friend WithEvents lblpass As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_portno As CustomTextBox.CustomTextBox
    Friend WithEvents txt_HostNm As CustomTextBox.CustomTextBox
    Friend WithEvents txt_UserNm As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Pwd As CustomTextBox.CustomTextBox
    Friend WithEvents lblformate As System.Windows.Forms.Label
    Friend WithEvents txtCpwd As CustomTextBox.CustomTextBox
    Friend WithEvents lblCPass As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents cbo_Format As talleNex.CustomComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdOutlook2010 As System.Windows.Forms.RadioButton
    Friend WithEvents rdOutlook2007 As System.Windows.Forms.RadioButton
    Friend WithEvents rdSmtp As System.Windows.Forms.RadioButton
    Friend WithEvents chkMakeThisDefault As System.Windows.Forms.CheckBox
End Class
