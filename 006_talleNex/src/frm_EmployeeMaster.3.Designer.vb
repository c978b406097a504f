Partial Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EmployeeMaster))
        '
        'Label35
        '
        Me.Label35.Size = New System.Drawing.Size(55, 14)
        Me.Label35.TabIndex = 41
        Me.Label35.Text = "Pin Code"
        '
        'txt_ResPincode
        '
        Me.txt_ResPincode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_ResPincode.CustomInputTypeString = Nothing
        Me.txt_ResPincode.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ResPincode.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_ResPincode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ResPincode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_UPPERCASE
        Me.txt_ResPincode.IsValidated = False
        Me.txt_ResPincode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ResPincode.Location = New System.Drawing.Point(518, 98)
        Me.txt_ResPincode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ResPincode.MandatoryField = False
        Me.txt_ResPincode.MaxLength = 6
        Me.txt_ResPincode.Name = "txt_ResPincode"
        Me.txt_ResPincode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_INT
        Me.txt_ResPincode.RegularExpression = Nothing
        Me.txt_ResPincode.RegularExpressionErrorMessage = Nothing
        Me.txt_ResPincode.ShowMessage = True
        Me.txt_ResPincode.Size = New System.Drawing.Size(197, 22)
        Me.txt_ResPincode.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(462, 75)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(37, 14)
        Me.Label33.TabIndex = 39
        Me.Label33.Text = "State"
        '
        'ddl_Country_Res
        '
        Me.ddl_Country_Res.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Country_Res.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Country_Res.BindedControl = CType(resources.GetObject("ddl_Country_Res.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Country_Res.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Country_Res.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Country_Res.ColumnNum = 1
        Me.ddl_Country_Res.ColumnWidth = "121"
        Me.ddl_Country_Res.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Country_Res.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Country_Res.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Country_Res.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Country_Res.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Country_Res.DisplayMember = "Text"
        Me.ddl_Country_Res.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Country_Res.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Country_Res.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Country_Res.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Country_Res.DropDownStyle = CustomComboBox.CustomDropDownStyle.BasicDropDownStyle
        Me.ddl_Country_Res.DropDownWidth = 141
        Me.ddl_Country_Res.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Country_Res.GridLineHorizontal = False
        Me.ddl_Country_Res.GridLineVertical = False
        Me.ddl_Country_Res.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Country_Res.HighlightBorderOnMouseEvents = True
        Me.ddl_Country_Res.LoadingType = CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_Country_Res.Location = New System.Drawing.Point(188, 71)
        Me.ddl_Country_Res.ManagingFastMouseMoving = True
        Me.ddl_Country_Res.ManagingFastMouseMovingInterval = 30
        Me.ddl_Country_Res.MaxLength = 100
        Me.ddl_Country_Res.Name = "ddl_Country_Res"
        Me.ddl_Country_Res.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Country_Res.SelectedItem = Nothing
        Me.ddl_Country_Res.SelectedValue = Nothing
        Me.ddl_Country_Res.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Country_Res.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(134, 75)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(50, 14)
        Me.Label32.TabIndex = 38
        Me.Label32.Text = "Country"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(134, 102)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(27, 14)
        Me.Label34.TabIndex = 40
        Me.Label34.Text = "City"
        '
        'ddl_City_Res
        '
        Me.ddl_City_Res.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_City_Res.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_City_Res.BindedControl = CType(resources.GetObject("ddl_City_Res.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_City_Res.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_City_Res.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_City_Res.ColumnNum = 1
        Me.ddl_City_Res.ColumnWidth = "121"
        Me.ddl_City_Res.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_City_Res.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_City_Res.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_City_Res.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_City_Res.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_City_Res.DisplayMember = "Text"
        Me.ddl_City_Res.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_City_Res.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_City_Res.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_City_Res.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_City_Res.DropDownStyle = CustomComboBox.CustomDropDownStyle.BasicDropDownStyle
        Me.ddl_City_Res.DropDownWidth = 141
        Me.ddl_City_Res.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_City_Res.GridLineHorizontal = False
        Me.ddl_City_Res.GridLineVertical = False
        Me.ddl_City_Res.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_City_Res.HighlightBorderOnMouseEvents = True
        Me.ddl_City_Res.LoadingType = CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_City_Res.Location = New System.Drawing.Point(188, 97)
        Me.ddl_City_Res.ManagingFastMouseMoving = True
        Me.ddl_City_Res.ManagingFastMouseMovingInterval = 30
        Me.ddl_City_Res.MaxLength = 100
        Me.ddl_City_Res.Name = "ddl_City_Res"
        Me.ddl_City_Res.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_City_Res.SelectedItem = Nothing
        Me.ddl_City_Res.SelectedValue = Nothing
        Me.ddl_City_Res.Size = New System.Drawing.Size(197, 23)
        Me.ddl_City_Res.TabIndex = 4
        '
        'ddl_State_Res
        '
        Me.ddl_State_Res.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_State_Res.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_State_Res.BindedControl = CType(resources.GetObject("ddl_State_Res.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_State_Res.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_State_Res.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_State_Res.ColumnNum = 1
        Me.ddl_State_Res.ColumnWidth = "121"
        Me.ddl_State_Res.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_State_Res.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_State_Res.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_State_Res.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_State_Res.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_State_Res.DisplayMember = "Text"
        Me.ddl_State_Res.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_State_Res.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_State_Res.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_State_Res.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_State_Res.DropDownStyle = CustomComboBox.CustomDropDownStyle.BasicDropDownStyle
        Me.ddl_State_Res.DropDownWidth = 141
        Me.ddl_State_Res.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_State_Res.GridLineHorizontal = False
        Me.ddl_State_Res.GridLineVertical = False
        Me.ddl_State_Res.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_State_Res.HighlightBorderOnMouseEvents = True
        Me.ddl_State_Res.LoadingType = CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_State_Res.Location = New System.Drawing.Point(518, 71)
        Me.ddl_State_Res.ManagingFastMouseMoving = True
        Me.ddl_State_Res.ManagingFastMouseMovingInterval = 30
        Me.ddl_State_Res.MaxLength = 100
        Me.ddl_State_Res.Name = "ddl_State_Res"
        Me.ddl_State_Res.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_State_Res.SelectedItem = Nothing
        Me.ddl_State_Res.SelectedValue = Nothing
        Me.ddl_State_Res.Size = New System.Drawing.Size(197, 23)
        Me.ddl_State_Res.TabIndex = 3
        '
        'txt_ResAdd2
        '
        Me.txt_ResAdd2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_ResAdd2.CustomInputTypeString = Nothing
        Me.txt_ResAdd2.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ResAdd2.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_ResAdd2.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ResAdd2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_UPPERCASE
        Me.txt_ResAdd2.IsValidated = False
        Me.txt_ResAdd2.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ResAdd2.Location = New System.Drawing.Point(188, 45)
        Me.txt_ResAdd2.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ResAdd2.MandatoryField = False
        Me.txt_ResAdd2.MaxLength = 100
        Me.txt_ResAdd2.Name = "txt_ResAdd2"
        Me.txt_ResAdd2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_INT
        Me.txt_ResAdd2.RegularExpression = Nothing
        Me.txt_ResAdd2.RegularExpressionErrorMessage = Nothing
        Me.txt_ResAdd2.ShowMessage = True
        Me.txt_ResAdd2.Size = New System.Drawing.Size(527, 22)
        Me.txt_ResAdd2.TabIndex = 1
        '
        'txt_ResAdd1
        '
        Me.txt_ResAdd1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_ResAdd1.CustomInputTypeString = Nothing
        Me.txt_ResAdd1.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ResAdd1.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_ResAdd1.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ResAdd1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_UPPERCASE
        Me.txt_ResAdd1.IsValidated = False
        Me.txt_ResAdd1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ResAdd1.Location = New System.Drawing.Point(188, 21)
        Me.txt_ResAdd1.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ResAdd1.MandatoryField = False
        Me.txt_ResAdd1.MaxLength = 100
        Me.txt_ResAdd1.Name = "txt_ResAdd1"
        Me.txt_ResAdd1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_INT
        Me.txt_ResAdd1.RegularExpression = Nothing
        Me.txt_ResAdd1.RegularExpressionErrorMessage = Nothing
        Me.txt_ResAdd1.ShowMessage = True
        Me.txt_ResAdd1.Size = New System.Drawing.Size(527, 22)
        Me.txt_ResAdd1.TabIndex = 0
        '
        'chk_SameAddress
        '
        Me.chk_SameAddress.AutoSize = True
        Me.chk_SameAddress.ForeColor = System.Drawing.Color.Green
        Me.chk_SameAddress.Location = New System.Drawing.Point(8, 159)
        Me.chk_SameAddress.Name = "chk_SameAddress"
        Me.chk_SameAddress.Size = New System.Drawing.Size(179, 18)
        Me.chk_SameAddress.TabIndex = 1
        Me.chk_SameAddress.Text = "Same as Residential Address"
        Me.chk_SameAddress.UseVisualStyleBackColor = True
        '
        'dtp_Retired
        '
        Me.dtp_Retired.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Retired.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Retired.Location = New System.Drawing.Point(96, 185)
        Me.dtp_Retired.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Retired.Name = "dtp_Retired"
        Me.dtp_Retired.Size = New System.Drawing.Size(103, 22)
        Me.dtp_Retired.TabIndex = 7
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(1, 192)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(76, 14)
        Me.Label53.TabIndex = 92
        Me.Label53.Text = "Retired Date"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(1, 168)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(82, 14)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "Marriage Date"
        '
        'dtp_Marriage
        '
        Me.dtp_Marriage.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Marriage.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Marriage.Location = New System.Drawing.Point(96, 160)
        Me.dtp_Marriage.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Marriage.Name = "dtp_Marriage"
        Me.dtp_Marriage.Size = New System.Drawing.Size(103, 22)
        Me.dtp_Marriage.TabIndex = 6
        '
        'tb_QualificationNExperience
        '
        Me.tb_QualificationNExperience.BackColor = System.Drawing.Color.Transparent
        Me.tb_QualificationNExperience.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb_QualificationNExperience.Controls.Add(Me.Grp_Experience)
        Me.tb_QualificationNExperience.Controls.Add(Me.Grp_Qualification)
        Me.tb_QualificationNExperience.Location = New System.Drawing.Point(4, 22)
        Me.tb_QualificationNExperience.Name = "tb_QualificationNExperience"
        Me.tb_QualificationNExperience.Size = New System.Drawing.Size(948, 476)
        Me.tb_QualificationNExperience.TabIndex = 3
        Me.tb_QualificationNExperience.Text = "Qualification & Experience"
        Me.tb_QualificationNExperience.ToolTipText = "Employee Educational Qualification & Work Experience"
        Me.tb_QualificationNExperience.UseVisualStyleBackColor = True
        '
        'Grp_Experience
        '
        Me.Grp_Experience.Controls.Add(Me.btn_RemoveE)
        Me.Grp_Experience.Controls.Add(Me.btn_ModifyE)
        Me.Grp_Experience.Controls.Add(Me.btn_NewE)
        Me.Grp_Experience.Controls.Add(Me.btn_SaveE)
        Me.Grp_Experience.Controls.Add(Me.dgv_Experience)
        Me.Grp_Experience.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_Experience.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_Experience.Location = New System.Drawing.Point(43, 223)
        Me.Grp_Experience.Name = "Grp_Experience"
        Me.Grp_Experience.Size = New System.Drawing.Size(839, 246)
        Me.Grp_Experience.TabIndex = 2
        Me.Grp_Experience.TabStop = False
        Me.Grp_Experience.Text = "Employee's Work Experience"
        '
        'btn_RemoveE
        '
        Me.btn_RemoveE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_RemoveE.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_RemoveE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_RemoveE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RemoveE.ForeColor = System.Drawing.Color.White
        Me.btn_RemoveE.Image = My.Resources.Resources.cross_script
        Me.btn_RemoveE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_RemoveE.Location = New System.Drawing.Point(674, 9)
        Me.btn_RemoveE.Name = "btn_RemoveE"
        Me.btn_RemoveE.Size = New System.Drawing.Size(80, 25)
        Me.btn_RemoveE.TabIndex = 3
        Me.btn_RemoveE.Text = "Remov&e"
        Me.btn_RemoveE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_RemoveE.UseVisualStyleBackColor = False
        '
        'btn_ModifyE
        '
        Me.btn_ModifyE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ModifyE.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ModifyE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ModifyE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ModifyE.ForeColor = System.Drawing.Color.White
        Me.btn_ModifyE.Image = My.Resources.Resources.edit
        Me.btn_ModifyE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ModifyE.Location = New System.Drawing.Point(594, 9)
        Me.btn_ModifyE.Name = "btn_ModifyE"
        Me.btn_ModifyE.Size = New System.Drawing.Size(80, 25)
        Me.btn_ModifyE.TabIndex = 2
        Me.btn_ModifyE.Text = "M&odify"
        Me.btn_ModifyE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ModifyE.UseVisualStyleBackColor = False
        '
        'btn_NewE
        '
        Me.btn_NewE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_NewE.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_NewE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_NewE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_NewE.ForeColor = System.Drawing.Color.White
        Me.btn_NewE.Image = CType(resources.GetObject("btn_NewE.Image"), System.Drawing.Image)
        Me.btn_NewE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_NewE.Location = New System.Drawing.Point(514, 9)
        Me.btn_NewE.Name = "btn_NewE"
        Me.btn_NewE.Size = New System.Drawing.Size(80, 25)
        Me.btn_NewE.TabIndex = 1
        Me.btn_NewE.Text = "Ne&w"
        Me.btn_NewE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_NewE.UseVisualStyleBackColor = False
        '
        'btn_SaveE
        '
        Me.btn_SaveE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SaveE.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SaveE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveE.ForeColor = System.Drawing.Color.White
        Me.btn_SaveE.Image = My.Resources.Resources.Save_icon
        Me.btn_SaveE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SaveE.Location = New System.Drawing.Point(754, 9)
        Me.btn_SaveE.Name = "btn_SaveE"
        Me.btn_SaveE.Size = New System.Drawing.Size(80, 25)
        Me.btn_SaveE.TabIndex = 4
        Me.btn_SaveE.Text = "Sa&ve"
        Me.btn_SaveE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_SaveE.UseVisualStyleBackColor = False
        '
        'dgv_Experience
        '
        Me.dgv_Experience.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Experience.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Experience.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Experience.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Experience.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Experience.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Experience.GridDateFormat = Nothing
        Me.dgv_Experience.Location = New System.Drawing.Point(3, 36)
        Me.dgv_Experience.MultiSelect = False
        Me.dgv_Experience.Name = "dgv_Experience"
        Me.dgv_Experience.RowHeadersVisible = False
        Me.dgv_Experience.Size = New System.Drawing.Size(831, 206)
        Me.dgv_Experience.TabIndex = 0
        '
        'Grp_Qualification
        '
        Me.Grp_Qualification.Controls.Add(Me.btn_RemoveQ)
        Me.Grp_Qualification.Controls.Add(Me.btn_ModifyQ)
        Me.Grp_Qualification.Controls.Add(Me.btn_NewQ)
        Me.Grp_Qualification.Controls.Add(Me.btn_SaveQ)
        Me.Grp_Qualification.Controls.Add(Me.dgv_Qualification)
        Me.Grp_Qualification.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_Qualification.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_Qualification.Location = New System.Drawing.Point(43, 7)
        Me.Grp_Qualification.Name = "Grp_Qualification"
        Me.Grp_Qualification.Size = New System.Drawing.Size(839, 209)
        Me.Grp_Qualification.TabIndex = 1
        Me.Grp_Qualification.TabStop = False
        Me.Grp_Qualification.Text = "Employee's Educational Qualifications"
        '
        'btn_RemoveQ
        '
        Me.btn_RemoveQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_RemoveQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_RemoveQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_RemoveQ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RemoveQ.ForeColor = System.Drawing.Color.White
        Me.btn_RemoveQ.Image = My.Resources.Resources.cross_script
        Me.btn_RemoveQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_RemoveQ.Location = New System.Drawing.Point(674, 10)
        Me.btn_RemoveQ.Name = "btn_RemoveQ"
        Me.btn_RemoveQ.Size = New System.Drawing.Size(80, 25)
        Me.btn_RemoveQ.TabIndex = 3
        Me.btn_RemoveQ.Text = "&Remove"
        Me.btn_RemoveQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_RemoveQ.UseVisualStyleBackColor = False
        '
        'btn_ModifyQ
        '
        Me.btn_ModifyQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ModifyQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ModifyQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ModifyQ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ModifyQ.ForeColor = System.Drawing.Color.White
        Me.btn_ModifyQ.Image = My.Resources.Resources.edit
        Me.btn_ModifyQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ModifyQ.Location = New System.Drawing.Point(594, 10)
        Me.btn_ModifyQ.Name = "btn_ModifyQ"
        Me.btn_ModifyQ.Size = New System.Drawing.Size(80, 25)
        Me.btn_ModifyQ.TabIndex = 2
        Me.btn_ModifyQ.Text = "&Modify"
        Me.btn_ModifyQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ModifyQ.UseVisualStyleBackColor = False
        '
        'btn_NewQ
        '
        Me.btn_NewQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_NewQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_NewQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_NewQ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_NewQ.ForeColor = System.Drawing.Color.White
        Me.btn_NewQ.Image = CType(resources.GetObject("btn_NewQ.Image"), System.Drawing.Image)
        Me.btn_NewQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_NewQ.Location = New System.Drawing.Point(514, 10)
        Me.btn_NewQ.Name = "btn_NewQ"
        Me.btn_NewQ.Size = New System.Drawing.Size(80, 25)
        Me.btn_NewQ.TabIndex = 1
        Me.btn_NewQ.Text = "&New"
        Me.btn_NewQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_NewQ.UseVisualStyleBackColor = False
        '
        'btn_SaveQ
        '
        Me.btn_SaveQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SaveQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SaveQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveQ.ForeColor = System.Drawing.Color.White
        Me.btn_SaveQ.Image = My.Resources.Resources.Save_icon
        Me.btn_SaveQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SaveQ.Location = New System.Drawing.Point(754, 10)
        Me.btn_SaveQ.Name = "btn_SaveQ"
        Me.btn_SaveQ.Size = New System.Drawing.Size(80, 25)
        Me.btn_SaveQ.TabIndex = 4
        Me.btn_SaveQ.Text = "S&ave"
        Me.btn_SaveQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_SaveQ.UseVisualStyleBackColor = False
        '
        'dgv_Qualification
        '
        Me.dgv_Qualification.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Qualification.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Qualification.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Qualification.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Qualification.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Qualification.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Qualification.GridDateFormat = Nothing
        Me.dgv_Qualification.Location = New System.Drawing.Point(3, 37)
        Me.dgv_Qualification.MultiSelect = False
        Me.dgv_Qualification.Name = "dgv_Qualification"
        Me.dgv_Qualification.RowHeadersVisible = False
        Me.dgv_Qualification.Size = New System.Drawing.Size(830, 167)
        Me.dgv_Qualification.TabIndex = 0
        '
        'ddl_EmploymentType
        '
        Me.ddl_EmploymentType.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_EmploymentType.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_EmploymentType.BindedControl = CType(resources.GetObject("ddl_EmploymentType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_EmploymentType.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_EmploymentType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_EmploymentType.ColumnNum = 1
        Me.ddl_EmploymentType.ColumnWidth = "121"
        Me.ddl_EmploymentType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_EmploymentType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_EmploymentType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_EmploymentType.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_EmploymentType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_EmploymentType.DisplayMember = "Text"
        Me.ddl_EmploymentType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_EmploymentType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_EmploymentType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_EmploymentType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_EmploymentType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_EmploymentType.DropDownWidth = 62
        Me.ddl_EmploymentType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_EmploymentType.GridLineHorizontal = False
        Me.ddl_EmploymentType.GridLineVertical = False
        Me.ddl_EmploymentType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_EmploymentType.HighlightBorderOnMouseEvents = True
        Me.ddl_EmploymentType.LoadingType = CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_EmploymentType.Location = New System.Drawing.Point(189, 302)
        Me.ddl_EmploymentType.ManagingFastMouseMoving = True
        Me.ddl_EmploymentType.ManagingFastMouseMovingInterval = 30
        Me.ddl_EmploymentType.Name = "ddl_EmploymentType"
        Me.ddl_EmploymentType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_EmploymentType.SelectedItem = Nothing
        Me.ddl_EmploymentType.SelectedValue = Nothing
        Me.ddl_EmploymentType.Size = New System.Drawing.Size(118, 23)
        Me.ddl_EmploymentType.TabIndex = 12
        '
        'ddl_ShiftRoster
        '
        Me.ddl_ShiftRoster.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ShiftRoster.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_ShiftRoster.BindedControl = CType(resources.GetObject("ddl_ShiftRoster.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ShiftRoster.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_ShiftRoster.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftRoster.ColumnNum = 4
        Me.ddl_ShiftRoster.ColumnWidth = "70;0;70;70"
        Me.ddl_ShiftRoster.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ShiftRoster.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftRoster.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ShiftRoster.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftRoster.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftRoster.DisplayMember = "Text"
        Me.ddl_ShiftRoster.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ShiftRoster.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ShiftRoster.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ShiftRoster.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftRoster.DropDownStyle = CustomComboBox.CustomDropDownStyle.BasicDropDownStyle
        Me.ddl_ShiftRoster.DropDownWidth = 230
        Me.ddl_ShiftRoster.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_ShiftRoster.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftRoster.GridLineHorizontal = False
        Me.ddl_ShiftRoster.GridLineVertical = False
        Me.ddl_ShiftRoster.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ShiftRoster.HighlightBorderOnMouseEvents = True
        Me.ddl_ShiftRoster.LoadingType = CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_ShiftRoster.Location = New System.Drawing.Point(212, 15)
        Me.ddl_ShiftRoster.ManagingFastMouseMoving = True
        Me.ddl_ShiftRoster.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftRoster.MaxLength = 100
        Me.ddl_ShiftRoster.Name = "ddl_ShiftRoster"
        Me.ddl_ShiftRoster.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftRoster.SelectedItem = Nothing
        Me.ddl_ShiftRoster.SelectedValue = Nothing
        Me.ddl_ShiftRoster.Size = New System.Drawing.Size(344, 23)
        Me.ddl_ShiftRoster.TabIndex = 0
        '
        'ddl_ShiftGroup
        '
        Me.ddl_ShiftGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ShiftGroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_ShiftGroup.BindedControl = CType(resources.GetObject("ddl_ShiftGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ShiftGroup.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_ShiftGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftGroup.ColumnNum = 1
        Me.ddl_ShiftGroup.ColumnWidth = "121"
        Me.ddl_ShiftGroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ShiftGroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftGroup.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ShiftGroup.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.DisplayMember = "Text"
        Me.ddl_ShiftGroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ShiftGroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ShiftGroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ShiftGroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.BasicDropDownStyle
        Me.ddl_ShiftGroup.DropDownWidth = 141
        Me.ddl_ShiftGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftGroup.GridLineHorizontal = False
        Me.ddl_ShiftGroup.GridLineVertical = False
        Me.ddl_ShiftGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ShiftGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_ShiftGroup.LoadingType = CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_ShiftGroup.Location = New System.Drawing.Point(97, 58)
        Me.ddl_ShiftGroup.ManagingFastMouseMoving = True
        Me.ddl_ShiftGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftGroup.MaxLength = 100
        Me.ddl_ShiftGroup.Name = "ddl_ShiftGroup"
        Me.ddl_ShiftGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.SelectedItem = Nothing
        Me.ddl_ShiftGroup.SelectedValue = Nothing
        Me.ddl_ShiftGroup.Size = New System.Drawing.Size(180, 23)
        Me.ddl_ShiftGroup.TabIndex = 2
        '
        'ddl_HolidayGroup
        '
        Me.ddl_HolidayGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_HolidayGroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_HolidayGroup.BindedControl = CType(resources.GetObject("ddl_HolidayGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_HolidayGroup.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_HolidayGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_HolidayGroup.ColumnNum = 1
        Me.ddl_HolidayGroup.ColumnWidth = "121"
        Me.ddl_HolidayGroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_HolidayGroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_HolidayGroup.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_HolidayGroup.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_HolidayGroup.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_HolidayGroup.DisplayMember = "Text"
        Me.ddl_HolidayGroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_HolidayGroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_HolidayGroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_HolidayGroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_HolidayGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.BasicDropDownStyle
        Me.ddl_HolidayGroup.DropDownWidth = 141
        Me.ddl_HolidayGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_HolidayGroup.GridLineHorizontal = False
        Me.ddl_HolidayGroup.GridLineVertical = False
        Me.ddl_HolidayGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_HolidayGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_HolidayGroup.LoadingType = CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_HolidayGroup.Location = New System.Drawing.Point(97, 84)
        Me.ddl_HolidayGroup.ManagingFastMouseMoving = True
        Me.ddl_HolidayGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_HolidayGroup.MaxLength = 100
        Me.ddl_HolidayGroup.Name = "ddl_HolidayGroup"
        Me.ddl_HolidayGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_HolidayGroup.SelectedItem = Nothing
        Me.ddl_HolidayGroup.SelectedValue = Nothing
        Me.ddl_HolidayGroup.Size = New System.Drawing.Size(180, 23)
        Me.ddl_HolidayGroup.TabIndex = 3
        '
        'ddl_Grade
        '
        Me.ddl_Grade.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Grade.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Grade.BindedControl = CType(resources.GetObject("ddl_Grade.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Grade.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Grade.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Grade.ColumnNum = 1
        Me.ddl_Grade.ColumnWidth = "121"
        Me.ddl_Grade.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Grade.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Grade.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Grade.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Grade.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Grade.DisplayMember = "Text"
        Me.ddl_Grade.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Grade.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Grade.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Grade.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Grade.DropDownStyle = CustomComboBox.CustomDropDownStyle.BasicDropDownStyle
        Me.ddl_Grade.DropDownWidth = 141
        Me.ddl_Grade.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Grade.GridLineHorizontal = False
        Me.ddl_Grade.GridLineVertical = False
        Me.ddl_Grade.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Grade.HighlightBorderOnMouseEvents = True
        Me.ddl_Grade.LoadingType = CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_Grade.Location = New System.Drawing.Point(189, 219)
        Me.ddl_Grade.ManagingFastMouseMoving = True
        Me.ddl_Grade.ManagingFastMouseMovingInterval = 30
        Me.ddl_Grade.MaxLength = 100
        Me.ddl_Grade.Name = "ddl_Grade"
        Me.ddl_Grade.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Grade.SelectedItem = Nothing
        Me.ddl_Grade.SelectedValue = Nothing
        Me.ddl_Grade.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Grade.TabIndex = 8
        '
        'ddl_Designation
        '
        Me.ddl_Designation.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Designation.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Designation.BindedControl = CType(resources.GetObject("ddl_Designation.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Designation.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Designation.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Designation.ColumnNum = 1
        Me.ddl_Designation.ColumnWidth = "121"
        Me.ddl_Designation.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Designation.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Designation.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Designation.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Designation.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Designation.DisplayMember = "Text"
        Me.ddl_Designation.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Designation.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Designation.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Designation.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Designation.DropDownStyle = CustomComboBox.CustomDropDownStyle.BasicDropDownStyle
        Me.ddl_Designation.DropDownWidth = 141
        Me.ddl_Designation.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Designation.GridLineHorizontal = False
        Me.ddl_Designation.GridLineVertical = False
        Me.ddl_Designation.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Designation.HighlightBorderOnMouseEvents = True
        Me.ddl_Designation.LoadingType = CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_Designation.Location = New System.Drawing.Point(189, 165)
        Me.ddl_Designation.ManagingFastMouseMoving = True
        Me.ddl_Designation.ManagingFastMouseMovingInterval = 30
        Me.ddl_Designation.MaxLength = 100
        Me.ddl_Designation.Name = "ddl_Designation"
        Me.ddl_Designation.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Designation.SelectedItem = Nothing
        Me.ddl_Designation.SelectedValue = Nothing
        Me.ddl_Designation.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Designation.TabIndex = 6
        '
        'ddl_Department
        '
        Me.ddl_Department.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Department.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Department.BindedControl = CType(resources.GetObject("ddl_Department.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Department.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Department.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Department.ColumnNum = 1
        Me.ddl_Department.ColumnWidth = "121"
        Me.ddl_Department.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Department.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Department.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Department.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Department.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Department.DisplayMember = "Text"
        Me.ddl_Department.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Department.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Department.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Department.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Department.DropDownStyle = CustomComboBox.CustomDropDownStyle.BasicDropDownStyle
        Me.ddl_Department.DropDownWidth = 141
        Me.ddl_Department.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Department.GridLineHorizontal = False
        Me.ddl_Department.GridLineVertical = False
        Me.ddl_Department.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Department.HighlightBorderOnMouseEvents = True
        Me.ddl_Department.LoadingType = CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_Department.Location = New System.Drawing.Point(189, 192)
        Me.ddl_Department.ManagingFastMouseMoving = True
        Me.ddl_Department.ManagingFastMouseMovingInterval = 30
        Me.ddl_Department.MaxLength = 100
        Me.ddl_Department.Name = "ddl_Department"
        Me.ddl_Department.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Department.SelectedItem = Nothing
        Me.ddl_Department.SelectedValue = Nothing
        Me.ddl_Department.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Department.TabIndex = 7
        '
        'ddl_Branch
        '
        Me.ddl_Branch.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Branch.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Branch.BindedControl = CType(resources.GetObject("ddl_Branch.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Branch.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Branch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Branch.ColumnNum = 2
        Me.ddl_Branch.ColumnWidth = "121;0"
        Me.ddl_Branch.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Branch.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Branch.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Branch.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Branch.DisplayMember = "Text"
        Me.ddl_Branch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Branch.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Branch.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Branch.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.BasicDropDownStyle
        Me.ddl_Branch.DropDownWidth = 141
        Me.ddl_Branch.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.GridLineHorizontal = False
        Me.ddl_Branch.GridLineVertical = False
        Me.ddl_Branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Branch.HighlightBorderOnMouseEvents = True
        Me.ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_Branch.Location = New System.Drawing.Point(189, 34)
        Me.ddl_Branch.ManagingFastMouseMoving = True
        Me.ddl_Branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_Branch.MaxLength = 100
        Me.ddl_Branch.Name = "ddl_Branch"
        Me.ddl_Branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Branch.SelectedItem = Nothing
        Me.ddl_Branch.SelectedValue = Nothing
        Me.ddl_Branch.Size = New System.Drawing.Size(197, 23)
        Me.ddl_Branch.TabIndex = 1
        '
        'txt_CardNo
        '
        Me.txt_CardNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NONE
        Me.txt_CardNo.CustomInputTypeString = Nothing
        Me.txt_CardNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_CardNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_CardNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_CardNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALPHANUMERIC
        Me.txt_CardNo.IsValidated = False
        Me.txt_CardNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_CardNo.Location = New System.Drawing.Point(189, 87)
        Me.txt_CardNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_CardNo.MandatoryField = False
        Me.txt_CardNo.MaxLength = 8
        Me.txt_CardNo.Name = "txt_CardNo"
        Me.txt_CardNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_INT
        Me.txt_CardNo.RegularExpression = Nothing
        Me.txt_CardNo.RegularExpressionErrorMessage = Nothing
        Me.txt_CardNo.ShowMessage = True
        Me.txt_CardNo.Size = New System.Drawing.Size(197, 22)
        Me.txt_CardNo.TabIndex = 3
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(68, 90)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(107, 14)
        Me.Label54.TabIndex = 43
        Me.Label54.Text = "Employee Card No"
        '
        'dtp_Left
        '
        Me.dtp_Left.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Left.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Left.Location = New System.Drawing.Point(96, 135)
        Me.dtp_Left.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Left.Name = "dtp_Left"
        Me.dtp_Left.Size = New System.Drawing.Size(103, 22)
        Me.dtp_Left.TabIndex = 5
        Me.dtp_Left.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(1, 142)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(59, 14)
        Me.Label52.TabIndex = 39
        Me.Label52.Text = "Left Date"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(142, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 14)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Shift Roster"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(0, 63)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(69, 14)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "Shift Group"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(0, 90)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 14)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "Holiday Group"
        '
        'dtp_ResignDate
        '
        Me.dtp_ResignDate.CustomFormat = "dd/MM/yyyy"
        Me.dtp_ResignDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ResignDate.Location = New System.Drawing.Point(96, 110)
        Me.dtp_ResignDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_ResignDate.Name = "dtp_ResignDate"
    End Sub

End Class
