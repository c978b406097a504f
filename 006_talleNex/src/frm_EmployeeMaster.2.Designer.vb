Partial Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EmployeeMaster))
        '
        'ddl_BankName
        '
        Me.ddl_BankName.Size = New System.Drawing.Size(197, 23)
        Me.ddl_BankName.TabIndex = 1
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(80, 24)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(87, 14)
        Me.Label50.TabIndex = 81
        Me.Label50.Text = "Payment Type"
        '
        'ddl_PayType
        '
        Me.ddl_PayType.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_PayType.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_PayType.BindedControl = CType(resources.GetObject("ddl_PayType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_PayType.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_PayType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_PayType.ColumnNum = 1
        Me.ddl_PayType.ColumnWidth = "121"
        Me.ddl_PayType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PayType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_PayType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_PayType.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_PayType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_PayType.DisplayMember = "Text"
        Me.ddl_PayType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_PayType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_PayType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_PayType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_PayType.DropDownStyle = CustomComboBox.CustomDropDownStyle.OwnerDrawVariable
        Me.ddl_PayType.DropDownWidth = 141
        Me.ddl_PayType.ForeColor = System.Drawing.Color.Black
        Me.ddl_PayType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_PayType.GridLineHorizontal = False
        Me.ddl_PayType.GridLineVertical = False
        Me.ddl_PayType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_PayType.HighlightBorderOnMouseEvents = True
        Me.ddl_PayType.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_PayType.Location = New System.Drawing.Point(197, 21)
        Me.ddl_PayType.ManagingFastMouseMoving = True
        Me.ddl_PayType.ManagingFastMouseMovingInterval = 30
        Me.ddl_PayType.Name = "ddl_PayType"
        Me.ddl_PayType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_PayType.SelectedItem = Nothing
        Me.ddl_PayType.SelectedValue = Nothing
        Me.ddl_PayType.Size = New System.Drawing.Size(197, 23)
        Me.ddl_PayType.TabIndex = 0
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(80, 77)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(74, 14)
        Me.Label74.TabIndex = 82
        Me.Label74.Text = "Bank Branch"
        '
        'txt_BankBranch
        '
        Me.txt_BankBranch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_BankBranch.CustomInputTypeString = Nothing
        Me.txt_BankBranch.DisabledBackColor = System.Drawing.Color.White
        Me.txt_BankBranch.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_BankBranch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BankBranch.ForeColor = System.Drawing.Color.Black
        Me.txt_BankBranch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_BankBranch.IsValidated = False
        Me.txt_BankBranch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BankBranch.Location = New System.Drawing.Point(197, 73)
        Me.txt_BankBranch.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BankBranch.MandatoryField = False
        Me.txt_BankBranch.MaxLength = 100
        Me.txt_BankBranch.Name = "txt_BankBranch"
        Me.txt_BankBranch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_BankBranch.RegularExpression = Nothing
        Me.txt_BankBranch.RegularExpressionErrorMessage = Nothing
        Me.txt_BankBranch.ShowMessage = True
        Me.txt_BankBranch.Size = New System.Drawing.Size(199, 22)
        Me.txt_BankBranch.TabIndex = 4
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(80, 51)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(106, 14)
        Me.Label47.TabIndex = 72
        Me.Label47.Text = "Bank Account No."
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(441, 21)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(68, 14)
        Me.Label49.TabIndex = 74
        Me.Label49.Text = "Bank Name"
        '
        'txt_IfscCode
        '
        Me.txt_IfscCode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_IfscCode.CustomInputTypeString = Nothing
        Me.txt_IfscCode.DisabledBackColor = System.Drawing.Color.White
        Me.txt_IfscCode.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_IfscCode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_IfscCode.ForeColor = System.Drawing.Color.Black
        Me.txt_IfscCode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_IfscCode.IsValidated = False
        Me.txt_IfscCode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_IfscCode.Location = New System.Drawing.Point(532, 47)
        Me.txt_IfscCode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_IfscCode.MandatoryField = False
        Me.txt_IfscCode.MaxLength = 30
        Me.txt_IfscCode.Name = "txt_IfscCode"
        Me.txt_IfscCode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_IfscCode.RegularExpression = Nothing
        Me.txt_IfscCode.RegularExpressionErrorMessage = Nothing
        Me.txt_IfscCode.ShowMessage = True
        Me.txt_IfscCode.Size = New System.Drawing.Size(197, 22)
        Me.txt_IfscCode.TabIndex = 3
        '
        'txt_BankAC
        '
        Me.txt_BankAC.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_BankAC.CustomInputTypeString = Nothing
        Me.txt_BankAC.DisabledBackColor = System.Drawing.Color.White
        Me.txt_BankAC.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_BankAC.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_BankAC.ForeColor = System.Drawing.Color.Black
        Me.txt_BankAC.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_BankAC.IsValidated = False
        Me.txt_BankAC.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_BankAC.Location = New System.Drawing.Point(197, 47)
        Me.txt_BankAC.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_BankAC.MandatoryField = False
        Me.txt_BankAC.MaxLength = 50
        Me.txt_BankAC.Name = "txt_BankAC"
        Me.txt_BankAC.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_BankAC.RegularExpression = Nothing
        Me.txt_BankAC.RegularExpressionErrorMessage = Nothing
        Me.txt_BankAC.ShowMessage = True
        Me.txt_BankAC.Size = New System.Drawing.Size(197, 22)
        Me.txt_BankAC.TabIndex = 2
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(441, 51)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(63, 14)
        Me.Label48.TabIndex = 73
        Me.Label48.Text = "IFSC Code"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_Nomination)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txt_SpouLName)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txt_SpouFName)
        Me.GroupBox1.Controls.Add(Me.txt_FathFName)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txt_FathLName)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.ddl_MaritalStatus)
        Me.GroupBox1.Controls.Add(Me.txt_MothLName)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txt_MothFName)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(7, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(934, 139)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Family Details"
        '
        'btn_Nomination
        '
        Me.btn_Nomination.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Nomination.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Nomination.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Nomination.ForeColor = System.Drawing.SystemColors.Control
        Me.btn_Nomination.Image = My.Resources.Resources.Nominee
        Me.btn_Nomination.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Nomination.Location = New System.Drawing.Point(733, 29)
        Me.btn_Nomination.Name = "btn_Nomination"
        Me.btn_Nomination.Size = New System.Drawing.Size(113, 27)
        Me.btn_Nomination.TabIndex = 36
        Me.btn_Nomination.Text = "&Nomination"
        Me.btn_Nomination.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Nomination.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(80, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(111, 14)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Father's First Name"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(441, 109)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 14)
        Me.Label25.TabIndex = 34
        Me.Label25.Text = "Last Name"
        '
        'txt_SpouLName
        '
        Me.txt_SpouLName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_SpouLName.CustomInputTypeString = Nothing
        Me.txt_SpouLName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_SpouLName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_SpouLName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SpouLName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_SpouLName.IsValidated = False
        Me.txt_SpouLName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SpouLName.Location = New System.Drawing.Point(530, 105)
        Me.txt_SpouLName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SpouLName.MandatoryField = False
        Me.txt_SpouLName.MaxLength = 50
        Me.txt_SpouLName.Name = "txt_SpouLName"
        Me.txt_SpouLName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SpouLName.RegularExpression = Nothing
        Me.txt_SpouLName.RegularExpressionErrorMessage = Nothing
        Me.txt_SpouLName.ShowMessage = True
        Me.txt_SpouLName.Size = New System.Drawing.Size(197, 22)
        Me.txt_SpouLName.TabIndex = 6
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(80, 109)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(116, 14)
        Me.Label26.TabIndex = 35
        Me.Label26.Text = "Spouse's First Name"
        '
        'txt_SpouFName
        '
        Me.txt_SpouFName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_SpouFName.CustomInputTypeString = Nothing
        Me.txt_SpouFName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_SpouFName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_SpouFName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SpouFName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_SpouFName.IsValidated = False
        Me.txt_SpouFName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SpouFName.Location = New System.Drawing.Point(197, 105)
        Me.txt_SpouFName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SpouFName.MandatoryField = False
        Me.txt_SpouFName.MaxLength = 50
        Me.txt_SpouFName.Name = "txt_SpouFName"
        Me.txt_SpouFName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SpouFName.RegularExpression = Nothing
        Me.txt_SpouFName.RegularExpressionErrorMessage = Nothing
        Me.txt_SpouFName.ShowMessage = True
        Me.txt_SpouFName.Size = New System.Drawing.Size(197, 22)
        Me.txt_SpouFName.TabIndex = 5
        '
        'txt_FathFName
        '
        Me.txt_FathFName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_FathFName.CustomInputTypeString = Nothing
        Me.txt_FathFName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_FathFName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_FathFName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_FathFName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_FathFName.IsValidated = False
        Me.txt_FathFName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_FathFName.Location = New System.Drawing.Point(197, 29)
        Me.txt_FathFName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_FathFName.MandatoryField = False
        Me.txt_FathFName.MaxLength = 50
        Me.txt_FathFName.Name = "txt_FathFName"
        Me.txt_FathFName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_FathFName.RegularExpression = Nothing
        Me.txt_FathFName.RegularExpressionErrorMessage = Nothing
        Me.txt_FathFName.ShowMessage = True
        Me.txt_FathFName.Size = New System.Drawing.Size(197, 22)
        Me.txt_FathFName.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(441, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 14)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Last Name"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(80, 84)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 14)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "Marital Status"
        '
        'txt_FathLName
        '
        Me.txt_FathLName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_FathLName.CustomInputTypeString = Nothing
        Me.txt_FathLName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_FathLName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_FathLName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_FathLName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_FathLName.IsValidated = False
        Me.txt_FathLName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_FathLName.Location = New System.Drawing.Point(530, 29)
        Me.txt_FathLName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_FathLName.MandatoryField = False
        Me.txt_FathLName.MaxLength = 50
        Me.txt_FathLName.Name = "txt_FathLName"
        Me.txt_FathLName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_FathLName.RegularExpression = Nothing
        Me.txt_FathLName.RegularExpressionErrorMessage = Nothing
        Me.txt_FathLName.ShowMessage = True
        Me.txt_FathLName.Size = New System.Drawing.Size(197, 22)
        Me.txt_FathLName.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(441, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 14)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "Last Name"
        '
        'ddl_MaritalStatus
        '
        Me.ddl_MaritalStatus.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_MaritalStatus.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_MaritalStatus.BindedControl = CType(resources.GetObject("ddl_MaritalStatus.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_MaritalStatus.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_MaritalStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_MaritalStatus.ColumnNum = 1
        Me.ddl_MaritalStatus.ColumnWidth = "121"
        Me.ddl_MaritalStatus.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_MaritalStatus.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_MaritalStatus.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_MaritalStatus.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_MaritalStatus.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_MaritalStatus.DisplayMember = "Text"
        Me.ddl_MaritalStatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_MaritalStatus.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_MaritalStatus.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_MaritalStatus.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_MaritalStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.ddl_MaritalStatus.DropDownWidth = 141
        Me.ddl_MaritalStatus.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_MaritalStatus.GridLineHorizontal = False
        Me.ddl_MaritalStatus.GridLineVertical = False
        Me.ddl_MaritalStatus.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_MaritalStatus.HighlightBorderOnMouseEvents = True
        Me.ddl_MaritalStatus.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_MaritalStatus.Location = New System.Drawing.Point(197, 79)
        Me.ddl_MaritalStatus.ManagingFastMouseMoving = True
        Me.ddl_MaritalStatus.ManagingFastMouseMovingInterval = 30
        Me.ddl_MaritalStatus.Name = "ddl_MaritalStatus"
        Me.ddl_MaritalStatus.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_MaritalStatus.SelectedItem = Nothing
        Me.ddl_MaritalStatus.SelectedValue = Nothing
        Me.ddl_MaritalStatus.Size = New System.Drawing.Size(197, 23)
        Me.ddl_MaritalStatus.TabIndex = 4
        '
        'txt_MothLName
        '
        Me.txt_MothLName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_MothLName.CustomInputTypeString = Nothing
        Me.txt_MothLName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_MothLName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_MothLName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MothLName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_MothLName.IsValidated = False
        Me.txt_MothLName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MothLName.Location = New System.Drawing.Point(530, 54)
        Me.txt_MothLName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MothLName.MandatoryField = False
        Me.txt_MothLName.MaxLength = 50
        Me.txt_MothLName.Name = "txt_MothLName"
        Me.txt_MothLName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_MothLName.RegularExpression = Nothing
        Me.txt_MothLName.RegularExpressionErrorMessage = Nothing
        Me.txt_MothLName.ShowMessage = True
        Me.txt_MothLName.Size = New System.Drawing.Size(197, 22)
        Me.txt_MothLName.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(80, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 14)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Mother's First Name"
        '
        'txt_MothFName
        '
        Me.txt_MothFName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_MothFName.CustomInputTypeString = Nothing
        Me.txt_MothFName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_MothFName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_MothFName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MothFName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_MothFName.IsValidated = False
        Me.txt_MothFName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MothFName.Location = New System.Drawing.Point(197, 54)
        Me.txt_MothFName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MothFName.MandatoryField = False
        Me.txt_MothFName.MaxLength = 50
        Me.txt_MothFName.Name = "txt_MothFName"
        Me.txt_MothFName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_MothFName.RegularExpression = Nothing
        Me.txt_MothFName.RegularExpressionErrorMessage = Nothing
        Me.txt_MothFName.ShowMessage = True
        Me.txt_MothFName.Size = New System.Drawing.Size(197, 22)
        Me.txt_MothFName.TabIndex = 2
        '
        'Pnl_AddressInfo
        '
        Me.Pnl_AddressInfo.Controls.Add(Me.GroupBox6)
        Me.Pnl_AddressInfo.Controls.Add(Me.GroupBox5)
        Me.Pnl_AddressInfo.Controls.Add(Me.GroupBox4)
        Me.Pnl_AddressInfo.Controls.Add(Me.chk_SameAddress)
        Me.Pnl_AddressInfo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pnl_AddressInfo.Location = New System.Drawing.Point(4, 6)
        Me.Pnl_AddressInfo.Name = "Pnl_AddressInfo"
        Me.Pnl_AddressInfo.Size = New System.Drawing.Size(940, 465)
        Me.Pnl_AddressInfo.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label43)
        Me.GroupBox6.Controls.Add(Me.txt_Phone)
        Me.GroupBox6.Controls.Add(Me.txt_MobileNo)
        Me.GroupBox6.Controls.Add(Me.Label55)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.txt_ExtensionNo)
        Me.GroupBox6.Controls.Add(Me.txt_EmergencyNo)
        Me.GroupBox6.Controls.Add(Me.Label45)
        Me.GroupBox6.Controls.Add(Me.Label46)
        Me.GroupBox6.Controls.Add(Me.txt_Email)
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox6.Location = New System.Drawing.Point(4, 332)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(933, 126)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Contact Details"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(126, 32)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(61, 14)
        Me.Label43.TabIndex = 51
        Me.Label43.Text = "Phone No"
        '
        'txt_Phone
        '
        Me.txt_Phone.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_Phone.CustomInputTypeString = Nothing
        Me.txt_Phone.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Phone.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Phone.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Phone.ForeColor = System.Drawing.Color.Black
        Me.txt_Phone.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ONLYPOSITIVE_NUMBERS
        Me.txt_Phone.IsValidated = False
        Me.txt_Phone.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Phone.Location = New System.Drawing.Point(187, 29)
        Me.txt_Phone.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Phone.MandatoryField = False
        Me.txt_Phone.MaxLength = 50
        Me.txt_Phone.Name = "txt_Phone"
        Me.txt_Phone.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_Phone.RegularExpression = Nothing
        Me.txt_Phone.RegularExpressionErrorMessage = Nothing
        Me.txt_Phone.ShowMessage = True
        Me.txt_Phone.Size = New System.Drawing.Size(197, 22)
        Me.txt_Phone.TabIndex = 0
        '
        'txt_MobileNo
        '
        Me.txt_MobileNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_MobileNo.CustomInputTypeString = Nothing
        Me.txt_MobileNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_MobileNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_MobileNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MobileNo.ForeColor = System.Drawing.Color.Black
        Me.txt_MobileNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ONLYPOSITIVE_NUMBERS
        Me.txt_MobileNo.IsValidated = False
        Me.txt_MobileNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MobileNo.Location = New System.Drawing.Point(517, 28)
        Me.txt_MobileNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MobileNo.MandatoryField = False
        Me.txt_MobileNo.MaxLength = 50
        Me.txt_MobileNo.Name = "txt_MobileNo"
        Me.txt_MobileNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_MobileNo.RegularExpression = Nothing
        Me.txt_MobileNo.RegularExpressionErrorMessage = Nothing
        Me.txt_MobileNo.ShowMessage = True
        Me.txt_MobileNo.Size = New System.Drawing.Size(197, 22)
        Me.txt_MobileNo.TabIndex = 1
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(126, 59)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(55, 14)
        Me.Label55.TabIndex = 71
        Me.Label55.Text = "Extn. No"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(430, 33)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(60, 14)
        Me.Label44.TabIndex = 18
        Me.Label44.Text = "Mobile No"
        '
        'txt_ExtensionNo
        '
        Me.txt_ExtensionNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_ExtensionNo.CustomInputTypeString = Nothing
        Me.txt_ExtensionNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ExtensionNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_ExtensionNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ExtensionNo.ForeColor = System.Drawing.Color.Black
        Me.txt_ExtensionNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ONLYPOSITIVE_NUMBERS
        Me.txt_ExtensionNo.IsValidated = False
        Me.txt_ExtensionNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ExtensionNo.Location = New System.Drawing.Point(187, 55)
        Me.txt_ExtensionNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ExtensionNo.MandatoryField = False
        Me.txt_ExtensionNo.MaxLength = 20
        Me.txt_ExtensionNo.Name = "txt_ExtensionNo"
        Me.txt_ExtensionNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_ExtensionNo.RegularExpression = Nothing
        Me.txt_ExtensionNo.RegularExpressionErrorMessage = Nothing
        Me.txt_ExtensionNo.ShowMessage = True
        Me.txt_ExtensionNo.Size = New System.Drawing.Size(197, 22)
        Me.txt_ExtensionNo.TabIndex = 2
        '
        'txt_EmergencyNo
        '
        Me.txt_EmergencyNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_EmergencyNo.CustomInputTypeString = Nothing
        Me.txt_EmergencyNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EmergencyNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EmergencyNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EmergencyNo.ForeColor = System.Drawing.Color.Black
        Me.txt_EmergencyNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ONLYPOSITIVE_NUMBERS
        Me.txt_EmergencyNo.IsValidated = False
        Me.txt_EmergencyNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EmergencyNo.Location = New System.Drawing.Point(517, 54)
        Me.txt_EmergencyNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EmergencyNo.MandatoryField = False
        Me.txt_EmergencyNo.MaxLength = 50
        Me.txt_EmergencyNo.Name = "txt_EmergencyNo"
        Me.txt_EmergencyNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_EmergencyNo.RegularExpression = Nothing
        Me.txt_EmergencyNo.RegularExpressionErrorMessage = Nothing
        Me.txt_EmergencyNo.ShowMessage = True
        Me.txt_EmergencyNo.Size = New System.Drawing.Size(197, 22)
        Me.txt_EmergencyNo.TabIndex = 3
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(430, 59)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(87, 14)
        Me.Label45.TabIndex = 55
        Me.Label45.Text = "Emergency No"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(126, 85)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(34, 14)
        Me.Label46.TabIndex = 57
        Me.Label46.Text = "Email"
        '
        'txt_Email
        '
        Me.txt_Email.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_Email.CustomInputTypeString = Nothing
        Me.txt_Email.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Email.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Email.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Email.ForeColor = System.Drawing.Color.Black
        Me.txt_Email.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_Email.IsValidated = False
        Me.txt_Email.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Email.Location = New System.Drawing.Point(187, 81)
        Me.txt_Email.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Email.MandatoryField = False
        Me.txt_Email.MaxLength = 100
        Me.txt_Email.Name = "txt_Email"
        Me.txt_Email.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_Email.RegularExpression = Nothing
        Me.txt_Email.RegularExpressionErrorMessage = Nothing
        Me.txt_Email.ShowMessage = True
        Me.txt_Email.Size = New System.Drawing.Size(197, 22)
        Me.txt_Email.TabIndex = 4
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.txt_PerPincode)
        Me.GroupBox5.Controls.Add(Me.txt_PerAdd2)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.txt_PerAdd1)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.ddl_City_Per)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.ddl_Country_Per)
        Me.GroupBox5.Controls.Add(Me.ddl_State_Per)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox5.Location = New System.Drawing.Point(2, 186)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(935, 139)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Permanent Address"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(132, 29)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(50, 14)
        Me.Label36.TabIndex = 42
        Me.Label36.Text = "Address"
        '
        'txt_PerPincode
        '
        Me.txt_PerPincode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_PerPincode.CustomInputTypeString = Nothing
        Me.txt_PerPincode.DisabledBackColor = System.Drawing.Color.White
        Me.txt_PerPincode.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_PerPincode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PerPincode.ForeColor = System.Drawing.Color.Black
        Me.txt_PerPincode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_PerPincode.IsValidated = False
        Me.txt_PerPincode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PerPincode.Location = New System.Drawing.Point(519, 102)
        Me.txt_PerPincode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PerPincode.MandatoryField = False
        Me.txt_PerPincode.MaxLength = 6
        Me.txt_PerPincode.Name = "txt_PerPincode"
        Me.txt_PerPincode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_PerPincode.RegularExpression = Nothing
        Me.txt_PerPincode.RegularExpressionErrorMessage = Nothing
        Me.txt_PerPincode.ShowMessage = True
        Me.txt_PerPincode.Size = New System.Drawing.Size(197, 22)
        Me.txt_PerPincode.TabIndex = 5
        '
        'txt_PerAdd2
        '
        Me.txt_PerAdd2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_PerAdd2.CustomInputTypeString = Nothing
        Me.txt_PerAdd2.DisabledBackColor = System.Drawing.Color.White
        Me.txt_PerAdd2.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_PerAdd2.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PerAdd2.ForeColor = System.Drawing.Color.Black
        Me.txt_PerAdd2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_PerAdd2.IsValidated = False
        Me.txt_PerAdd2.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PerAdd2.Location = New System.Drawing.Point(189, 48)
        Me.txt_PerAdd2.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PerAdd2.MandatoryField = False
        Me.txt_PerAdd2.MaxLength = 100
        Me.txt_PerAdd2.Name = "txt_PerAdd2"
        Me.txt_PerAdd2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_PerAdd2.RegularExpression = Nothing
        Me.txt_PerAdd2.RegularExpressionErrorMessage = Nothing
        Me.txt_PerAdd2.ShowMessage = True
        Me.txt_PerAdd2.Size = New System.Drawing.Size(527, 22)
        Me.txt_PerAdd2.TabIndex = 1
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(132, 76)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(50, 14)
        Me.Label40.TabIndex = 47
        Me.Label40.Text = "Country"
        '
        'txt_PerAdd1
        '
        Me.txt_PerAdd1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_PerAdd1.CustomInputTypeString = Nothing
        Me.txt_PerAdd1.DisabledBackColor = System.Drawing.Color.White
        Me.txt_PerAdd1.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_PerAdd1.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PerAdd1.ForeColor = System.Drawing.Color.Black
        Me.txt_PerAdd1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALFANUMERIC
        Me.txt_PerAdd1.IsValidated = False
        Me.txt_PerAdd1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PerAdd1.Location = New System.Drawing.Point(189, 24)
        Me.txt_PerAdd1.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PerAdd1.MandatoryField = False
        Me.txt_PerAdd1.MaxLength = 100
        Me.txt_PerAdd1.Name = "txt_PerAdd1"
        Me.txt_PerAdd1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_PerAdd1.RegularExpression = Nothing
        Me.txt_PerAdd1.RegularExpressionErrorMessage = Nothing
        Me.txt_PerAdd1.ShowMessage = True
        Me.txt_PerAdd1.Size = New System.Drawing.Size(527, 22)
        Me.txt_PerAdd1.TabIndex = 0
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(458, 76)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(37, 14)
        Me.Label39.TabIndex = 48
        Me.Label39.Text = "State"
        '
        'ddl_City_Per
        '
        Me.ddl_City_Per.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_City_Per.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_City_Per.BindedControl = CType(resources.GetObject("ddl_City_Per.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_City_Per.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_City_Per.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_City_Per.ColumnNum = 1
        Me.ddl_City_Per.ColumnWidth = "121"
        Me.ddl_City_Per.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_City_Per.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_City_Per.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_City_Per.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_City_Per.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_City_Per.DisplayMember = "Text"
        Me.ddl_City_Per.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_City_Per.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_City_Per.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_City_Per.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_City_Per.DropDownStyle = CustomComboBox.CustomDropDownStyle.OwnerDrawVariable
        Me.ddl_City_Per.DropDownWidth = 141
        Me.ddl_City_Per.ForeColor = System.Drawing.Color.Black
        Me.ddl_City_Per.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_City_Per.GridLineHorizontal = False
        Me.ddl_City_Per.GridLineVertical = False
        Me.ddl_City_Per.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_City_Per.HighlightBorderOnMouseEvents = True
        Me.ddl_City_Per.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_City_Per.Location = New System.Drawing.Point(189, 102)
        Me.ddl_City_Per.ManagingFastMouseMoving = True
        Me.ddl_City_Per.ManagingFastMouseMovingInterval = 30
        Me.ddl_City_Per.MaxLength = 100
        Me.ddl_City_Per.Name = "ddl_City_Per"
        Me.ddl_City_Per.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_City_Per.SelectedItem = Nothing
        Me.ddl_City_Per.SelectedValue = Nothing
        Me.ddl_City_Per.Size = New System.Drawing.Size(197, 23)
        Me.ddl_City_Per.TabIndex = 4
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(132, 104)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(27, 14)
        Me.Label38.TabIndex = 49
        Me.Label38.Text = "City"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(458, 104)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(55, 14)
        Me.Label37.TabIndex = 50
        Me.Label37.Text = "Pin Code"
        '
        'ddl_Country_Per
        '
        Me.ddl_Country_Per.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Country_Per.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Country_Per.BindedControl = CType(resources.GetObject("ddl_Country_Per.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Country_Per.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Country_Per.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Country_Per.ColumnNum = 1
        Me.ddl_Country_Per.ColumnWidth = "121"
        Me.ddl_Country_Per.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Country_Per.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Country_Per.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Country_Per.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Country_Per.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Country_Per.DisplayMember = "Text"
        Me.ddl_Country_Per.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Country_Per.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Country_Per.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Country_Per.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Country_Per.DropDownStyle = CustomComboBox.CustomDropDownStyle.OwnerDrawVariable
        Me.ddl_Country_Per.DropDownWidth = 141
        Me.ddl_Country_Per.ForeColor = System.Drawing.Color.Black
        Me.ddl_Country_Per.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Country_Per.GridLineHorizontal = False
        Me.ddl_Country_Per.GridLineVertical = False
        Me.ddl_Country_Per.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Country_Per.HighlightBorderOnMouseEvents = True
        Me.ddl_Country_Per.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Country_Per.Location = New System.Drawing.Point(189, 76)
        Me.ddl_Country_Per.ManagingFastMouseMoving = True
        Me.ddl_Country_Per.ManagingFastMouseMovingInterval = 30
        Me.ddl_Country_Per.MaxLength = 100
        Me.ddl_Country_Per.Name = "ddl_Country_Per"
        Me.ddl_Country_Per.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Country_Per.SelectedItem = Nothing
        Me.ddl_Country_Per.SelectedValue = Nothing
        Me.ddl_Country_Per.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Country_Per.TabIndex = 2
        '
        'ddl_State_Per
        '
        Me.ddl_State_Per.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_State_Per.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_State_Per.BindedControl = CType(resources.GetObject("ddl_State_Per.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_State_Per.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_State_Per.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_State_Per.ColumnNum = 1
        Me.ddl_State_Per.ColumnWidth = "121"
        Me.ddl_State_Per.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_State_Per.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_State_Per.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_State_Per.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_State_Per.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_State_Per.DisplayMember = "Text"
        Me.ddl_State_Per.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_State_Per.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_State_Per.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_State_Per.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_State_Per.DropDownStyle = CustomComboBox.CustomDropDownStyle.OwnerDrawVariable
        Me.ddl_State_Per.DropDownWidth = 141
        Me.ddl_State_Per.ForeColor = System.Drawing.Color.Black
        Me.ddl_State_Per.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_State_Per.GridLineHorizontal = False
        Me.ddl_State_Per.GridLineVertical = False
        Me.ddl_State_Per.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_State_Per.HighlightBorderOnMouseEvents = True
        Me.ddl_State_Per.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_State_Per.Location = New System.Drawing.Point(519, 76)
        Me.ddl_State_Per.ManagingFastMouseMoving = True
        Me.ddl_State_Per.ManagingFastMouseMovingInterval = 30
        Me.ddl_State_Per.MaxLength = 100
        Me.ddl_State_Per.Name = "ddl_State_Per"
        Me.ddl_State_Per.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_State_Per.SelectedItem = Nothing
        Me.ddl_State_Per.SelectedValue = Nothing
        Me.ddl_State_Per.Size = New System.Drawing.Size(197, 23)
        Me.ddl_State_Per.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.txt_ResPincode)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.ddl_Country_Res)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.ddl_City_Res)
        Me.GroupBox4.Controls.Add(Me.ddl_State_Res)
        Me.GroupBox4.Controls.Add(Me.txt_ResAdd2)
        Me.GroupBox4.Controls.Add(Me.txt_ResAdd1)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox4.Location = New System.Drawing.Point(3, 11)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(934, 139)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Residential Address"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(134, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(50, 28)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = vbCrLf & "Address"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(462, 101)
        Me.Label35.Name = "Label35"

    End Sub

End Class
