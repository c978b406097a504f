<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BankMaster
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
        Me.components = New System.ComponentModel.Container()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.grp_BankInfo = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_AccoutNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LabelRemarks = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_IfscCode = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_BankAdd = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_DisplayName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt_Website = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_Pincode = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_BankEmail = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_BankName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ddl_Country = New CustomComboBox()
        Me.ddl_City = New CustomComboBox()
        Me.txt_BankPhone = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_State = New CustomComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.grp_ContactPerson = New System.Windows.Forms.GroupBox()
        Me.chk_IsActive = New System.Windows.Forms.CheckBox()
        Me.txt_ContactEmail = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_ContactPhone = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_ContactAddr = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_ContactPerson = New CustomTextBox.CustomTextBox(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.grp_BankInfo.SuspendLayout()
        Me.grp_ContactPerson.SuspendLayout()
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
        Me.pnl_Header.Size = New System.Drawing.Size(653, 34)
        Me.pnl_Header.TabIndex = 2
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(94, 19)
        Me.lbl_Header.TabIndex = 53
        Me.lbl_Header.Text = "Bank Master"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = Global.talleNex.My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(570, 1)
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
        Me.btn_Save.Image = Global.talleNex.My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(488, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'grp_BankInfo
        '
        Me.grp_BankInfo.Controls.Add(Me.Label18)
        Me.grp_BankInfo.Controls.Add(Me.Label17)
        Me.grp_BankInfo.Controls.Add(Me.Label16)
        Me.grp_BankInfo.Controls.Add(Me.Label15)
        Me.grp_BankInfo.Controls.Add(Me.txt_AccoutNo)
        Me.grp_BankInfo.Controls.Add(Me.txt_Remarks)
        Me.grp_BankInfo.Controls.Add(Me.Label14)
        Me.grp_BankInfo.Controls.Add(Me.LabelRemarks)
        Me.grp_BankInfo.Controls.Add(Me.Label13)
        Me.grp_BankInfo.Controls.Add(Me.Label12)
        Me.grp_BankInfo.Controls.Add(Me.txt_IfscCode)
        Me.grp_BankInfo.Controls.Add(Me.Label7)
        Me.grp_BankInfo.Controls.Add(Me.Label1)
        Me.grp_BankInfo.Controls.Add(Me.Label33)
        Me.grp_BankInfo.Controls.Add(Me.Label32)
        Me.grp_BankInfo.Controls.Add(Me.Label34)
        Me.grp_BankInfo.Controls.Add(Me.Label11)
        Me.grp_BankInfo.Controls.Add(Me.txt_BankAdd)
        Me.grp_BankInfo.Controls.Add(Me.txt_DisplayName)
        Me.grp_BankInfo.Controls.Add(Me.Label31)
        Me.grp_BankInfo.Controls.Add(Me.txt_Website)
        Me.grp_BankInfo.Controls.Add(Me.Label35)
        Me.grp_BankInfo.Controls.Add(Me.Label8)
        Me.grp_BankInfo.Controls.Add(Me.txt_Pincode)
        Me.grp_BankInfo.Controls.Add(Me.txt_BankEmail)
        Me.grp_BankInfo.Controls.Add(Me.txt_BankName)
        Me.grp_BankInfo.Controls.Add(Me.Label10)
        Me.grp_BankInfo.Controls.Add(Me.ddl_Country)
        Me.grp_BankInfo.Controls.Add(Me.ddl_City)
        Me.grp_BankInfo.Controls.Add(Me.txt_BankPhone)
        Me.grp_BankInfo.Controls.Add(Me.ddl_State)
        Me.grp_BankInfo.Controls.Add(Me.Label9)
        Me.grp_BankInfo.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.grp_BankInfo.Location = New System.Drawing.Point(10, 39)
        Me.grp_BankInfo.Name = "grp_BankInfo"
        Me.grp_BankInfo.Size = New System.Drawing.Size(636, 230)
        Me.grp_BankInfo.TabIndex = 0
        Me.grp_BankInfo.TabStop = False
        Me.grp_BankInfo.Text = "General Information"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(88, 139)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 14)
        Me.Label18.TabIndex = 118
        Me.Label18.Text = "*"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(395, 110)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(15, 14)
        Me.Label17.TabIndex = 117
        Me.Label17.Text = "*"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(88, 110)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 14)
        Me.Label16.TabIndex = 116
        Me.Label16.Text = "*"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(324, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 14)
        Me.Label15.TabIndex = 112
        Me.Label15.Text = "Account No"
        '
        'txt_AccoutNo
        '
        Me.txt_AccoutNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_AccoutNo.CustomInputTypeString = Nothing
        Me.txt_AccoutNo.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_AccoutNo.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_AccoutNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_AccoutNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_DIGITS_ONLY
        Me.txt_AccoutNo.IsValidated = False
        Me.txt_AccoutNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_AccoutNo.Location = New System.Drawing.Point(411, 52)
        Me.txt_AccoutNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_AccoutNo.MandatoryField = False
        Me.txt_AccoutNo.MaxLength = 20
        Me.txt_AccoutNo.Name = "txt_AccoutNo"
        Me.txt_AccoutNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_AccoutNo.RegularExpression = Nothing
        Me.txt_AccoutNo.RegularExpressionErrorMessage = Nothing
        Me.txt_AccoutNo.ShowMessage = True
        Me.txt_AccoutNo.Size = New System.Drawing.Size(200, 22)
        Me.txt_AccoutNo.TabIndex = 3
        '
        'txt_Remarks
        '
        Me.txt_Remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_Remarks.CustomInputTypeString = Nothing
        Me.txt_Remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ANY_CHARACTER
        Me.txt_Remarks.IsValidated = False
        Me.txt_Remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.Location = New System.Drawing.Point(411, 192)
        Me.txt_Remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Remarks.MandatoryField = False
        Me.txt_Remarks.MaxLength = 200
        Me.txt_Remarks.Name = "txt_Remarks"
        Me.txt_Remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_Remarks.RegularExpression = Nothing
        Me.txt_Remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_Remarks.ShowMessage = True
        Me.txt_Remarks.Size = New System.Drawing.Size(200, 22)
        Me.txt_Remarks.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(88, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 14)
        Me.Label14.TabIndex = 113
        Me.Label14.Text = "*"
        Me.Label14.Visible = False
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.Location = New System.Drawing.Point(324, 195)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(52, 14)
        Me.LabelRemarks.TabIndex = 115
        Me.LabelRemarks.Text = "Remarks"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(395, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 14)
        Me.Label13.TabIndex = 112
        Me.Label13.Text = "*"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(23, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 14)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "IFSC Code"
        '
        'txt_IfscCode
        '
        Me.txt_IfscCode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_IfscCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_IfscCode.CustomInputTypeString = Nothing
        Me.txt_IfscCode.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_IfscCode.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_IfscCode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_IfscCode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ANY_CHARACTER
        Me.txt_IfscCode.IsValidated = False
        Me.txt_IfscCode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_IfscCode.Location = New System.Drawing.Point(103, 51)
        Me.txt_IfscCode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_IfscCode.MandatoryField = False
        Me.txt_IfscCode.MaxLength = 20
        Me.txt_IfscCode.Name = "txt_IfscCode"
        Me.txt_IfscCode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_IfscCode.RegularExpression = Nothing
        Me.txt_IfscCode.RegularExpressionErrorMessage = Nothing
        Me.txt_IfscCode.ShowMessage = True
        Me.txt_IfscCode.Size = New System.Drawing.Size(200, 22)
        Me.txt_IfscCode.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(324, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 14)
        Me.Label7.TabIndex = 109
        Me.Label7.Text = "Short Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 14)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Bank Name"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(324, 108)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(37, 14)
        Me.Label33.TabIndex = 102
        Me.Label33.Text = "State"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(23, 107)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(50, 14)
        Me.Label32.TabIndex = 101
        Me.Label32.Text = "Country"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(23, 136)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(27, 14)
        Me.Label34.TabIndex = 103
        Me.Label34.Text = "City"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(88, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 14)
        Me.Label11.TabIndex = 108
        Me.Label11.Text = "*"
        '
        'txt_BankAdd
        '
        Me.txt_BankAdd.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_BankAdd.CustomInputTypeString = Nothing
        Me.txt_BankAdd.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_BankAdd.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_BankAdd.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BankAdd.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ANY_CHARACTER
        Me.txt_BankAdd.IsValidated = False
        Me.txt_BankAdd.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BankAdd.Location = New System.Drawing.Point(103, 79)
        Me.txt_BankAdd.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BankAdd.MandatoryField = False
        Me.txt_BankAdd.MaxLength = 200
        Me.txt_BankAdd.Name = "txt_BankAdd"
        Me.txt_BankAdd.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_BankAdd.RegularExpression = Nothing
        Me.txt_BankAdd.RegularExpressionErrorMessage = Nothing
        Me.txt_BankAdd.ShowMessage = True
        Me.txt_BankAdd.Size = New System.Drawing.Size(508, 22)
        Me.txt_BankAdd.TabIndex = 4
        '
        'txt_DisplayName
        '
        Me.txt_DisplayName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_DisplayName.CustomInputTypeString = Nothing
        Me.txt_DisplayName.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_DisplayName.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_DisplayName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_DisplayName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ANY_CHARACTER
        Me.txt_DisplayName.IsValidated = False
        Me.txt_DisplayName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_DisplayName.Location = New System.Drawing.Point(411, 20)
        Me.txt_DisplayName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_DisplayName.MandatoryField = False
        Me.txt_DisplayName.MaxLength = 50
        Me.txt_DisplayName.Name = "txt_DisplayName"
        Me.txt_DisplayName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_DisplayName.RegularExpression = Nothing
        Me.txt_DisplayName.RegularExpressionErrorMessage = Nothing
        Me.txt_DisplayName.ShowMessage = True
        Me.txt_DisplayName.Size = New System.Drawing.Size(200, 22)
        Me.txt_DisplayName.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(23, 79)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(50, 14)
        Me.Label31.TabIndex = 100
        Me.Label31.Text = "Address"
        '
        'txt_Website
        '
        Me.txt_Website.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_Website.CustomInputTypeString = Nothing
        Me.txt_Website.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Website.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Website.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Website.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ANY_CHARACTER
        Me.txt_Website.IsValidated = False
        Me.txt_Website.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Website.Location = New System.Drawing.Point(103, 192)
        Me.txt_Website.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Website.MandatoryField = False
        Me.txt_Website.MaxLength = 100
        Me.txt_Website.Name = "txt_Website"
        Me.txt_Website.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_Website.RegularExpression = Nothing
        Me.txt_Website.RegularExpressionErrorMessage = Nothing
        Me.txt_Website.ShowMessage = True
        Me.txt_Website.Size = New System.Drawing.Size(202, 22)
        Me.txt_Website.TabIndex = 11
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(324, 136)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(50, 14)
        Me.Label35.TabIndex = 104
        Me.Label35.Text = "Pincode"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 195)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 14)
        Me.Label8.TabIndex = 106
        Me.Label8.Text = "Website"
        '
        'txt_Pincode
        '
        Me.txt_Pincode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_Pincode.CustomInputTypeString = Nothing
        Me.txt_Pincode.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Pincode.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Pincode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Pincode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_DIGITS_ONLY
        Me.txt_Pincode.IsValidated = False
        Me.txt_Pincode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Pincode.Location = New System.Drawing.Point(411, 136)
        Me.txt_Pincode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Pincode.MandatoryField = False
        Me.txt_Pincode.MaxLength = 6
        Me.txt_Pincode.Name = "txt_Pincode"
        Me.txt_Pincode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_Pincode.RegularExpression = Nothing
        Me.txt_Pincode.RegularExpressionErrorMessage = Nothing
        Me.txt_Pincode.ShowMessage = True
        Me.txt_Pincode.Size = New System.Drawing.Size(200, 22)
        Me.txt_Pincode.TabIndex = 8
        '
        'txt_BankEmail
        '
        Me.txt_BankEmail.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_BankEmail.CustomInputTypeString = Nothing
        Me.txt_BankEmail.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_BankEmail.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_BankEmail.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BankEmail.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ANY_CHARACTER
        Me.txt_BankEmail.IsValidated = False
        Me.txt_BankEmail.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BankEmail.Location = New System.Drawing.Point(411, 164)
        Me.txt_BankEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BankEmail.MandatoryField = False
        Me.txt_BankEmail.MaxLength = 50
        Me.txt_BankEmail.Name = "txt_BankEmail"
        Me.txt_BankEmail.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_BankEmail.RegularExpression = Nothing
        Me.txt_BankEmail.RegularExpressionErrorMessage = Nothing
        Me.txt_BankEmail.ShowMessage = True
        Me.txt_BankEmail.Size = New System.Drawing.Size(200, 22)
        Me.txt_BankEmail.TabIndex = 10
        '
        'txt_BankName
        '
        Me.txt_BankName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_BankName.CustomInputTypeString = Nothing
        Me.txt_BankName.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_BankName.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_BankName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BankName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ANY_CHARACTER
        Me.txt_BankName.IsValidated = False
        Me.txt_BankName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BankName.Location = New System.Drawing.Point(103, 23)
        Me.txt_BankName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BankName.MandatoryField = False
        Me.txt_BankName.MaxLength = 100
        Me.txt_BankName.Name = "txt_BankName"
        Me.txt_BankName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_BankName.RegularExpression = Nothing
        Me.txt_BankName.RegularExpressionErrorMessage = Nothing
        Me.txt_BankName.ShowMessage = True
        Me.txt_BankName.Size = New System.Drawing.Size(200, 22)
        Me.txt_BankName.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(324, 165)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 14)
        Me.Label10.TabIndex = 107
        Me.Label10.Text = "Email"
        '
        'ddl_Country
        '
        Me.ddl_Country.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Country.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Country.BindedControl = Nothing
        Me.ddl_Country.BorderStyle = CustomComboBox.TipiBordi.Fixed3D
        Me.ddl_Country.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Country.ColumnNum = 1
        Me.ddl_Country.ColumnWidth = "121"
        Me.ddl_Country.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Country.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Country.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Country.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Country.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Country.DisplayMember = "Text"
        Me.ddl_Country.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Country.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Country.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Country.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Country.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Country.DropDownWidth = 141
        Me.ddl_Country.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Country.GridLineHorizontal = False
        Me.ddl_Country.GridLineVertical = False
        Me.ddl_Country.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Country.HighlightBorderOnMouseEvents = True
        Me.ddl_Country.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Country.Location = New System.Drawing.Point(103, 107)
        Me.ddl_Country.ManagingFastMouseMoving = True
        Me.ddl_Country.ManagingFastMouseMovingInterval = 30
        Me.ddl_Country.Name = "ddl_Country"
        Me.ddl_Country.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Country.SelectedItem = Nothing
        Me.ddl_Country.SelectedValue = Nothing
        Me.ddl_Country.Size = New System.Drawing.Size(202, 23)
        Me.ddl_Country.TabIndex = 5
        '
        'ddl_City
        '
        Me.ddl_City.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_City.ArrowColor = System.Drawing.Color.Black
        Me.ddl_City.BindedControl = Nothing
        Me.ddl_City.BorderStyle = CustomComboBox.TipiBordi.Fixed3D
        Me.ddl_City.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_City.ColumnNum = 1
        Me.ddl_City.ColumnWidth = "121"
        Me.ddl_City.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_City.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_City.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_City.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_City.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_City.DisplayMember = "Text"
        Me.ddl_City.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_City.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_City.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_City.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_City.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_City.DropDownWidth = 141
        Me.ddl_City.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_City.GridLineHorizontal = False
        Me.ddl_City.GridLineVertical = False
        Me.ddl_City.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_City.HighlightBorderOnMouseEvents = True
        Me.ddl_City.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_City.Location = New System.Drawing.Point(103, 136)
        Me.ddl_City.ManagingFastMouseMoving = True
        Me.ddl_City.ManagingFastMouseMovingInterval = 30
        Me.ddl_City.Name = "ddl_City"
        Me.ddl_City.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_City.SelectedItem = Nothing
        Me.ddl_City.SelectedValue = Nothing
        Me.ddl_City.Size = New System.Drawing.Size(202, 23)
        Me.ddl_City.TabIndex = 7
        '
        'txt_BankPhone
        '
        Me.txt_BankPhone.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_BankPhone.CustomInputTypeString = Nothing
        Me.txt_BankPhone.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_BankPhone.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_BankPhone.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BankPhone.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_PHONE_CHARS_ALLOWED
        Me.txt_BankPhone.IsValidated = False
        Me.txt_BankPhone.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BankPhone.Location = New System.Drawing.Point(103, 164)
        Me.txt_BankPhone.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BankPhone.MandatoryField = False
        Me.txt_BankPhone.MaxLength = 50
        Me.txt_BankPhone.Name = "txt_BankPhone"
        Me.txt_BankPhone.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_BankPhone.RegularExpression = Nothing
        Me.txt_BankPhone.RegularExpressionErrorMessage = Nothing
        Me.txt_BankPhone.ShowMessage = True
        Me.txt_BankPhone.Size = New System.Drawing.Size(202, 22)
        Me.txt_BankPhone.TabIndex = 9
        '
        'ddl_State
        '
        Me.ddl_State.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_State.ArrowColor = System.Drawing.Color.Black
        Me.ddl_State.BindedControl = Nothing
        Me.ddl_State.BorderStyle = CustomComboBox.TipiBordi.Fixed3D
        Me.ddl_State.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_State.ColumnNum = 1
        Me.ddl_State.ColumnWidth = "121"
        Me.ddl_State.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_State.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_State.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_State.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_State.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_State.DisplayMember = "Text"
        Me.ddl_State.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_State.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_State.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_State.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_State.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_State.DropDownWidth = 141
        Me.ddl_State.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_State.GridLineHorizontal = False
        Me.ddl_State.GridLineVertical = False
        Me.ddl_State.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_State.HighlightBorderOnMouseEvents = True
        Me.ddl_State.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_State.Location = New System.Drawing.Point(411, 107)
        Me.ddl_State.ManagingFastMouseMoving = True
        Me.ddl_State.ManagingFastMouseMovingInterval = 30
        Me.ddl_State.Name = "ddl_State"
        Me.ddl_State.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_State.SelectedItem = Nothing
        Me.ddl_State.SelectedValue = Nothing
        Me.ddl_State.Size = New System.Drawing.Size(200, 23)
        Me.ddl_State.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 167)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 14)
        Me.Label9.TabIndex = 105
        Me.Label9.Text = "Phone"
        '
        'grp_ContactPerson
        '
        Me.grp_ContactPerson.Controls.Add(Me.chk_IsActive)
        Me.grp_ContactPerson.Controls.Add(Me.txt_ContactEmail)
        Me.grp_ContactPerson.Controls.Add(Me.Label6)
        Me.grp_ContactPerson.Controls.Add(Me.Label5)
        Me.grp_ContactPerson.Controls.Add(Me.Label2)
        Me.grp_ContactPerson.Controls.Add(Me.Label3)
        Me.grp_ContactPerson.Controls.Add(Me.txt_ContactPhone)
        Me.grp_ContactPerson.Controls.Add(Me.txt_ContactAddr)
        Me.grp_ContactPerson.Controls.Add(Me.Label4)
        Me.grp_ContactPerson.Controls.Add(Me.txt_ContactPerson)
        Me.grp_ContactPerson.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.grp_ContactPerson.Location = New System.Drawing.Point(10, 274)
        Me.grp_ContactPerson.Name = "grp_ContactPerson"
        Me.grp_ContactPerson.Size = New System.Drawing.Size(636, 107)
        Me.grp_ContactPerson.TabIndex = 1
        Me.grp_ContactPerson.TabStop = False
        Me.grp_ContactPerson.Text = "Contact Details"
        '
        'chk_IsActive
        '
        Me.chk_IsActive.AutoSize = True
        Me.chk_IsActive.Checked = True
        Me.chk_IsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_IsActive.ForeColor = System.Drawing.Color.Green
        Me.chk_IsActive.Location = New System.Drawing.Point(324, 77)
        Me.chk_IsActive.Name = "chk_IsActive"
        Me.chk_IsActive.Size = New System.Drawing.Size(73, 18)
        Me.chk_IsActive.TabIndex = 155
        Me.chk_IsActive.Text = "Is Active"
        Me.chk_IsActive.UseVisualStyleBackColor = True
        '
        'txt_ContactEmail
        '
        Me.txt_ContactEmail.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_ContactEmail.CustomInputTypeString = Nothing
        Me.txt_ContactEmail.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_ContactEmail.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_ContactEmail.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ContactEmail.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ANY_CHARACTER
        Me.txt_ContactEmail.IsValidated = False
        Me.txt_ContactEmail.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ContactEmail.Location = New System.Drawing.Point(120, 75)
        Me.txt_ContactEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ContactEmail.MandatoryField = False
        Me.txt_ContactEmail.MaxLength = 50
        Me.txt_ContactEmail.Name = "txt_ContactEmail"
        Me.txt_ContactEmail.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_ContactEmail.RegularExpression = Nothing
        Me.txt_ContactEmail.RegularExpressionErrorMessage = Nothing
        Me.txt_ContactEmail.ShowMessage = True
        Me.txt_ContactEmail.Size = New System.Drawing.Size(185, 22)
        Me.txt_ContactEmail.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(23, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 14)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "Email"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(324, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 14)
        Me.Label5.TabIndex = 95
        Me.Label5.Text = "Mobile No"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 14)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "Contact Person"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(86, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 14)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "*"
        '
        'txt_ContactPhone
        '
        Me.txt_ContactPhone.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_ContactPhone.CustomInputTypeString = Nothing
        Me.txt_ContactPhone.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_ContactPhone.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_ContactPhone.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ContactPhone.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_PHONE_CHARS_ALLOWED
        Me.txt_ContactPhone.IsValidated = False
        Me.txt_ContactPhone.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ContactPhone.Location = New System.Drawing.Point(411, 21)
        Me.txt_ContactPhone.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ContactPhone.MandatoryField = False
        Me.txt_ContactPhone.MaxLength = 50
        Me.txt_ContactPhone.Name = "txt_ContactPhone"
        Me.txt_ContactPhone.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_ContactPhone.RegularExpression = Nothing
        Me.txt_ContactPhone.RegularExpressionErrorMessage = Nothing
        Me.txt_ContactPhone.ShowMessage = True
        Me.txt_ContactPhone.Size = New System.Drawing.Size(200, 22)
        Me.txt_ContactPhone.TabIndex = 1
        '
        'txt_ContactAddr
        '
        Me.txt_ContactAddr.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_ContactAddr.CustomInputTypeString = Nothing
        Me.txt_ContactAddr.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_ContactAddr.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_ContactAddr.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ContactAddr.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ANY_CHARACTER
        Me.txt_ContactAddr.IsValidated = False
        Me.txt_ContactAddr.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ContactAddr.Location = New System.Drawing.Point(120, 47)
        Me.txt_ContactAddr.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ContactAddr.MandatoryField = False
        Me.txt_ContactAddr.MaxLength = 200
        Me.txt_ContactAddr.Name = "txt_ContactAddr"
        Me.txt_ContactAddr.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_ContactAddr.RegularExpression = Nothing
        Me.txt_ContactAddr.RegularExpressionErrorMessage = Nothing
        Me.txt_ContactAddr.ShowMessage = True
        Me.txt_ContactAddr.Size = New System.Drawing.Size(491, 22)
        Me.txt_ContactAddr.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 14)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "Address"
        '
        'txt_ContactPerson
        '
        Me.txt_ContactPerson.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_ContactPerson.CustomInputTypeString = Nothing
        Me.txt_ContactPerson.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_ContactPerson.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_ContactPerson.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ContactPerson.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ANY_CHARACTER
        Me.txt_ContactPerson.IsValidated = False
        Me.txt_ContactPerson.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ContactPerson.Location = New System.Drawing.Point(120, 20)
        Me.txt_ContactPerson.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ContactPerson.MandatoryField = False
        Me.txt_ContactPerson.MaxLength = 100
        Me.txt_ContactPerson.Name = "txt_ContactPerson"
        Me.txt_ContactPerson.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NO_DECIMAL
        Me.txt_ContactPerson.RegularExpression = Nothing
        Me.txt_ContactPerson.RegularExpressionErrorMessage = Nothing
        Me.txt_ContactPerson.ShowMessage = True
        Me.txt_ContactPerson.Size = New System.Drawing.Size(185, 22)
        Me.txt_ContactPerson.TabIndex = 0
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'frm_BankMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 386)
        Me.Controls.Add(Me.grp_ContactPerson)
        Me.Controls.Add(Me.grp_BankInfo)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_BankMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_BankMaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.grp_BankInfo.ResumeLayout(False)
        Me.grp_BankInfo.PerformLayout()
        Me.grp_ContactPerson.ResumeLayout(False)
        Me.grp_ContactPerson.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents grp_BankInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grp_ContactPerson As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_ContactPhone As CustomTextBox.CustomTextBox
    Friend WithEvents txt_ContactAddr As CustomTextBox.CustomTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_ContactPerson As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_BankAdd As CustomTextBox.CustomTextBox
    Friend WithEvents txt_DisplayName As CustomTextBox.CustomTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txt_Website As CustomTextBox.CustomTextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_Pincode As CustomTextBox.CustomTextBox
    Friend WithEvents txt_BankEmail As CustomTextBox.CustomTextBox
    Friend WithEvents txt_BankName As CustomTextBox.CustomTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ddl_Country As CustomComboBox
    Friend WithEvents ddl_City As CustomComboBox
    Friend WithEvents txt_BankPhone As CustomTextBox.CustomTextBox
    Friend WithEvents ddl_State As CustomComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_ContactEmail As CustomTextBox.CustomTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_IfscCode As CustomTextBox.CustomTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_Remarks As CustomTextBox.CustomTextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt_AccoutNo As CustomTextBox.CustomTextBox
    Friend WithEvents chk_IsActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
