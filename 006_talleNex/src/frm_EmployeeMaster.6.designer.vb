Partial Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(578, 23)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(42, 14)
        Me.Label76.TabIndex = 41
        Me.Label76.Text = "Month"
        '
        'dgv_ShiftCalender
        '
        Me.dgv_ShiftCalender.AllowUserToAddRows = False
        Me.dgv_ShiftCalender.AllowUserToDeleteRows = False
        Me.dgv_ShiftCalender.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ShiftCalender.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ShiftCalender.CellEditColorAfter = System.Drawing.Color.LightGray
        Me.dgv_ShiftCalender.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_ShiftCalender.CellForeColor = System.Drawing.Color.Black
        Me.dgv_ShiftCalender.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_ShiftCalender.ContextMenuStrip = Me.ContextMenuStripShift
        Me.dgv_ShiftCalender.GridDateFormat = Nothing
        Me.dgv_ShiftCalender.Location = New System.Drawing.Point(3, 46)
        Me.dgv_ShiftCalender.MultiSelect = False
        Me.dgv_ShiftCalender.Name = "dgv_ShiftCalender"
        Me.dgv_ShiftCalender.RowHeadersVisible = False
        Me.dgv_ShiftCalender.RowHeadersWidth = 56
        Me.dgv_ShiftCalender.RowTemplate.Height = 58
        Me.dgv_ShiftCalender.Size = New System.Drawing.Size(771, 382)
        Me.dgv_ShiftCalender.TabIndex = 39
        '
        'ContextMenuStripShift
        '
        Me.ContextMenuStripShift.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStripShift.Name = "ContextMenuStrip1"
        Me.ContextMenuStripShift.Size = New System.Drawing.Size(145, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.shift
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItem1.Text = "Change Shift"
        '
        'tb_Communication
        '
        Me.tb_Communication.Controls.Add(Me.Pnl_AddressInfo)
        Me.tb_Communication.Location = New System.Drawing.Point(4, 22)
        Me.tb_Communication.Name = "tb_Communication"
        Me.tb_Communication.Padding = New System.Windows.Forms.Padding(3)
        Me.tb_Communication.Size = New System.Drawing.Size(948, 476)
        Me.tb_Communication.TabIndex = 8
        Me.tb_Communication.Text = "Communication Details"
        Me.tb_Communication.UseVisualStyleBackColor = True
        '
        'tb_Pf_Esic
        '
        Me.tb_Pf_Esic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb_Pf_Esic.Controls.Add(Me.Grp_PTConfig)
        Me.tb_Pf_Esic.Controls.Add(Me.Grp_OtConfig)
        Me.tb_Pf_Esic.Controls.Add(Me.Grp_Bonus)
        Me.tb_Pf_Esic.Controls.Add(Me.Grp_Esic)
        Me.tb_Pf_Esic.Controls.Add(Me.Grp_pfconfig)
        Me.tb_Pf_Esic.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Pf_Esic.Location = New System.Drawing.Point(4, 22)
        Me.tb_Pf_Esic.Name = "tb_Pf_Esic"
        Me.tb_Pf_Esic.Padding = New System.Windows.Forms.Padding(3)
        Me.tb_Pf_Esic.Size = New System.Drawing.Size(948, 476)
        Me.tb_Pf_Esic.TabIndex = 9
        Me.tb_Pf_Esic.Text = "PF/ESIC/Bonus/OT"
        Me.tb_Pf_Esic.ToolTipText = "PF & ESIC Config"
        Me.tb_Pf_Esic.UseVisualStyleBackColor = True
        '
        'Grp_PTConfig
        '
        Me.Grp_PTConfig.Controls.Add(Me.ddl_PtSetUpName)
        Me.Grp_PTConfig.Controls.Add(Me.Label98)
        Me.Grp_PTConfig.Controls.Add(Me.ddl_PTApplicable)
        Me.Grp_PTConfig.Controls.Add(Me.Label97)
        Me.Grp_PTConfig.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_PTConfig.Location = New System.Drawing.Point(694, 309)
        Me.Grp_PTConfig.Name = "Grp_PTConfig"
        Me.Grp_PTConfig.Size = New System.Drawing.Size(240, 95)
        Me.Grp_PTConfig.TabIndex = 5
        Me.Grp_PTConfig.TabStop = False
        Me.Grp_PTConfig.Text = "PT Configuration"
        '
        'ddl_PtSetUpName
        '
        Me.ddl_PtSetUpName.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PtSetUpName.ArrowColor = System.Drawing.Color.Black
        Me.ddl_PtSetUpName.BindedControl = CType(Nothing, CustomComboBox.ControlloAssociato)
        Me.ddl_PtSetUpName.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_PtSetUpName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_PtSetUpName.ColumnNum = 1
        Me.ddl_PtSetUpName.ColumnWidth = "121"
        Me.ddl_PtSetUpName.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PtSetUpName.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_PtSetUpName.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_PtSetUpName.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_PtSetUpName.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_PtSetUpName.DisplayMember = "Text"
        Me.ddl_PtSetUpName.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_PtSetUpName.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_PtSetUpName.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_PtSetUpName.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_PtSetUpName.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_PtSetUpName.DropDownWidth = 30
        Me.ddl_PtSetUpName.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_PtSetUpName.GridLineHorizontal = False
        Me.ddl_PtSetUpName.GridLineVertical = False
        Me.ddl_PtSetUpName.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_PtSetUpName.HighlightBorderOnMouseEvents = True
        Me.ddl_PtSetUpName.LoadingType = CustomComboBox.CaricamentoCombo.MaskedType
        Me.ddl_PtSetUpName.Location = New System.Drawing.Point(120, 46)
        Me.ddl_PtSetUpName.ManagingFastMouseMoving = True
        Me.ddl_PtSetUpName.ManagingFastMouseMovingInterval = 30
        Me.ddl_PtSetUpName.Name = "ddl_PtSetUpName"
        Me.ddl_PtSetUpName.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_PtSetUpName.SelectedItem = Nothing
        Me.ddl_PtSetUpName.SelectedValue = Nothing
        Me.ddl_PtSetUpName.Size = New System.Drawing.Size(112, 23)
        Me.ddl_PtSetUpName.TabIndex = 1
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.Black
        Me.Label98.Location = New System.Drawing.Point(22, 49)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(74, 14)
        Me.Label98.TabIndex = 227
        Me.Label98.Text = "Setup name"
        '
        'ddl_PTApplicable
        '
        Me.ddl_PTApplicable.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PTApplicable.ArrowColor = System.Drawing.Color.Black
        Me.ddl_PTApplicable.BindedControl = CType(Nothing, CustomComboBox.ControlloAssociato)
        Me.ddl_PTApplicable.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_PTApplicable.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_PTApplicable.ColumnNum = 1
        Me.ddl_PTApplicable.ColumnWidth = "121"
        Me.ddl_PTApplicable.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PTApplicable.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_PTApplicable.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_PTApplicable.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_PTApplicable.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_PTApplicable.DisplayMember = "Text"
        Me.ddl_PTApplicable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_PTApplicable.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_PTApplicable.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_PTApplicable.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_PTApplicable.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_PTApplicable.DropDownWidth = 20
        Me.ddl_PTApplicable.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_PTApplicable.GridLineHorizontal = False
        Me.ddl_PTApplicable.GridLineVertical = False
        Me.ddl_PTApplicable.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_PTApplicable.HighlightBorderOnMouseEvents = True
        Me.ddl_PTApplicable.LoadingType = CustomComboBox.CaricamentoCombo.MaskedType
        Me.ddl_PTApplicable.Location = New System.Drawing.Point(120, 20)
        Me.ddl_PTApplicable.ManagingFastMouseMoving = True
        Me.ddl_PTApplicable.ManagingFastMouseMovingInterval = 30
        Me.ddl_PTApplicable.Name = "ddl_PTApplicable"
        Me.ddl_PTApplicable.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_PTApplicable.SelectedItem = Nothing
        Me.ddl_PTApplicable.SelectedValue = Nothing
        Me.ddl_PTApplicable.Size = New System.Drawing.Size(77, 23)
        Me.ddl_PTApplicable.TabIndex = 0
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.Black
        Me.Label97.Location = New System.Drawing.Point(22, 24)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(80, 14)
        Me.Label97.TabIndex = 222
        Me.Label97.Text = "PT Applicable"
        '
        'Grp_OtConfig
        '
        Me.Grp_OtConfig.Controls.Add(Me.txt_otwages)
        Me.Grp_OtConfig.Controls.Add(Me.lbloteWages)
        Me.Grp_OtConfig.Controls.Add(Me.ddl_Calc_Mode)
        Me.Grp_OtConfig.Controls.Add(Me.lbl_Calc_Mode)
        Me.Grp_OtConfig.Controls.Add(Me.lbl_ApplDate)
        Me.Grp_OtConfig.Controls.Add(Me.dpl_ApplDate)
        Me.Grp_OtConfig.Controls.Add(Me.Label81)
        Me.Grp_OtConfig.Controls.Add(Me.ddl_otname)
        Me.Grp_OtConfig.Controls.Add(Me.Grp_daysForOt)
        Me.Grp_OtConfig.Controls.Add(Me.chk_calcOnEsic)
        Me.Grp_OtConfig.Controls.Add(Me.chk_OtinPslip)
        Me.Grp_OtConfig.Controls.Add(Me.txt_roundoff)
        Me.Grp_OtConfig.Controls.Add(Me.lbl_roundoff)
        Me.Grp_OtConfig.Controls.Add(Me.Label80)
        Me.Grp_OtConfig.Controls.Add(Me.txt_maxot)
        Me.Grp_OtConfig.Controls.Add(Me.lbl_maxot)
        Me.Grp_OtConfig.Controls.Add(Me.txt_Payrate)
        Me.Grp_OtConfig.Controls.Add(Me.lbl_Payrate)
        Me.Grp_OtConfig.Controls.Add(Me.btn_modifyOt)
        Me.Grp_OtConfig.Controls.Add(Me.btn_saveOt)
        Me.Grp_OtConfig.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_OtConfig.Location = New System.Drawing.Point(16, 331)
        Me.Grp_OtConfig.Name = "Grp_OtConfig"
        Me.Grp_OtConfig.Size = New System.Drawing.Size(672, 139)
        Me.Grp_OtConfig.TabIndex = 3
        Me.Grp_OtConfig.TabStop = False
        Me.Grp_OtConfig.Text = "OT Configuration"
        '
        'txt_otwages
        '
        Me.txt_otwages.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_otwages.CustomInputTypeString = Nothing
        Me.txt_otwages.DisabledBackColor = System.Drawing.Color.White
        Me.txt_otwages.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_otwages.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_otwages.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Numeric
        Me.txt_otwages.IsValidated = False
        Me.txt_otwages.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_otwages.Location = New System.Drawing.Point(117, 91)
        Me.txt_otwages.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_otwages.MandatoryField = False
        Me.txt_otwages.MaxLength = 3
        Me.txt_otwages.Name = "txt_otwages"
        Me.txt_otwages.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_otwages.RegularExpression = Nothing
        Me.txt_otwages.RegularExpressionErrorMessage = Nothing
        Me.txt_otwages.ShowMessage = True
        Me.txt_otwages.Size = New System.Drawing.Size(102, 22)
        Me.txt_otwages.TabIndex = 7
        '
        'lbloteWages
        '
        Me.lbloteWages.AutoSize = True
        Me.lbloteWages.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbloteWages.ForeColor = System.Drawing.Color.Black
        Me.lbloteWages.Location = New System.Drawing.Point(6, 95)
        Me.lbloteWages.Name = "lbloteWages"
        Me.lbloteWages.Size = New System.Drawing.Size(69, 14)
        Me.lbloteWages.TabIndex = 234
        Me.lbloteWages.Text = "OT Wages."
        '
        'ddl_Calc_Mode
        '
        Me.ddl_Calc_Mode.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Calc_Mode.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Calc_Mode.BindedControl = CType(Nothing, CustomComboBox.ControlloAssociato)
        Me.ddl_Calc_Mode.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Calc_Mode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Calc_Mode.ColumnNum = 1
        Me.ddl_Calc_Mode.ColumnWidth = "121"
        Me.ddl_Calc_Mode.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Calc_Mode.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Calc_Mode.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Calc_Mode.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Calc_Mode.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Calc_Mode.DisplayMember = "Text"
        Me.ddl_Calc_Mode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Calc_Mode.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Calc_Mode.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Calc_Mode.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Calc_Mode.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Calc_Mode.DropDownWidth = 113
        Me.ddl_Calc_Mode.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Calc_Mode.GridLineHorizontal = False
        Me.ddl_Calc_Mode.GridLineVertical = False
        Me.ddl_Calc_Mode.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Calc_Mode.HighlightBorderOnMouseEvents = True
        Me.ddl_Calc_Mode.LoadingType = CustomComboBox.CaricamentoCombo.MaskedType
        Me.ddl_Calc_Mode.Location = New System.Drawing.Point(388, 16)
        Me.ddl_Calc_Mode.ManagingFastMouseMoving = True
        Me.ddl_Calc_Mode.ManagingFastMouseMovingInterval = 30
        Me.ddl_Calc_Mode.Name = "ddl_Calc_Mode"
        Me.ddl_Calc_Mode.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Calc_Mode.SelectedItem = Nothing
        Me.ddl_Calc_Mode.SelectedValue = Nothing
        Me.ddl_Calc_Mode.Size = New System.Drawing.Size(97, 23)
        Me.ddl_Calc_Mode.TabIndex = 2
        '
        'lbl_Calc_Mode
        '
        Me.lbl_Calc_Mode.AutoSize = True
        Me.lbl_Calc_Mode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Calc_Mode.ForeColor = System.Drawing.Color.Black
        Me.lbl_Calc_Mode.Location = New System.Drawing.Point(278, 19)
        Me.lbl_Calc_Mode.Name = "lbl_Calc_Mode"
        Me.lbl_Calc_Mode.Size = New System.Drawing.Size(98, 14)
        Me.lbl_Calc_Mode.TabIndex = 232
        Me.lbl_Calc_Mode.Text = "Calculation Mode"
        '
        'lbl_ApplDate
        '
        Me.lbl_ApplDate.AutoSize = True
        Me.lbl_ApplDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ApplDate.ForeColor = System.Drawing.Color.Black
        Me.lbl_ApplDate.Location = New System.Drawing.Point(276, 45)
        Me.lbl_ApplDate.Name = "lbl_ApplDate"
        Me.lbl_ApplDate.Size = New System.Drawing.Size(100, 14)
        Me.lbl_ApplDate.TabIndex = 230
        Me.lbl_ApplDate.Text = "Applicable Month"
        '
        'dpl_ApplDate
        '
        Me.dpl_ApplDate.CustomFormat = "MMM/yyyy"
        Me.dpl_ApplDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpl_ApplDate.Location = New System.Drawing.Point(388, 42)
        Me.dpl_ApplDate.Name = "dpl_ApplDate"
        Me.dpl_ApplDate.Size = New System.Drawing.Size(97, 22)
        Me.dpl_ApplDate.TabIndex = 4
        Me.dpl_ApplDate.Value = New Date(2015, 2, 1, 0, 0, 0, 0)
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.Location = New System.Drawing.Point(6, 19)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(74, 14)
        Me.Label81.TabIndex = 228
        Me.Label81.Text = "Setup name"
        '
        'ddl_otname
        '
        Me.ddl_otname.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_otname.ArrowColor = System.Drawing.Color.Black
        Me.ddl_otname.BindedControl = CType(Nothing, CustomComboBox.ControlloAssociato)
        Me.ddl_otname.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_otname.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_otname.ColumnNum = 1
        Me.ddl_otname.ColumnWidth = "121"
        Me.ddl_otname.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_otname.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_otname.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_otname.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_otname.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_otname.DisplayMember = "Text"
        Me.ddl_otname.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_otname.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_otname.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_otname.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_otname.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_otname.DropDownWidth = 62
        Me.ddl_otname.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_otname.GridLineHorizontal = False
        Me.ddl_otname.GridLineVertical = False
        Me.ddl_otname.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_otname.HighlightBorderOnMouseEvents = True
        Me.ddl_otname.LoadingType = CustomComboBox.CaricamentoCombo.MaskedType
        Me.ddl_otname.Location = New System.Drawing.Point(117, 16)
        Me.ddl_otname.ManagingFastMouseMoving = True
        Me.ddl_otname.ManagingFastMouseMovingInterval = 30
        Me.ddl_otname.Name = "ddl_otname"
        Me.ddl_otname.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_otname.SelectedItem = Nothing
        Me.ddl_otname.SelectedValue = Nothing
        Me.ddl_otname.Size = New System.Drawing.Size(149, 23)
        Me.ddl_otname.TabIndex = 1
        '
        'Grp_daysForOt
        '
        Me.Grp_daysForOt.Controls.Add(Me.lbl_days)
        Me.Grp_daysForOt.Controls.Add(Me.txt_fixedays)
        Me.Grp_daysForOt.Controls.Add(Me.rbn_fxddays)
        Me.Grp_daysForOt.Controls.Add(Me.rbn_calender)
        Me.Grp_daysForOt.Location = New System.Drawing.Point(503, 42)
        Me.Grp_daysForOt.Name = "Grp_daysForOt"
        Me.Grp_daysForOt.Size = New System.Drawing.Size(164, 90)
        Me.Grp_daysForOt.TabIndex = 4
        Me.Grp_daysForOt.TabStop = False
        Me.Grp_daysForOt.Text = "OT Calculation Days"
        '
        'lbl_days
        '
        Me.lbl_days.AutoSize = True
        Me.lbl_days.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_days.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_days.Location = New System.Drawing.Point(83, 64)
        Me.lbl_days.Name = "lbl_days"
        Me.lbl_days.Size = New System.Drawing.Size(32, 14)
        Me.lbl_days.TabIndex = 218
        Me.lbl_days.Text = "Days"
        '
        'txt_fixedays
        '
        Me.txt_fixedays.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_fixedays.CustomInputTypeString = Nothing
        Me.txt_fixedays.DisabledBackColor = System.Drawing.Color.White
        Me.txt_fixedays.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_fixedays.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_fixedays.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Days
        Me.txt_fixedays.IsValidated = False
        Me.txt_fixedays.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_fixedays.Location = New System.Drawing.Point(37, 61)
        Me.txt_fixedays.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_fixedays.MandatoryField = False
        Me.txt_fixedays.MaxLength = 2
        Me.txt_fixedays.Name = "txt_fixedays"
        Me.txt_fixedays.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_fixedays.RegularExpression = Nothing
        Me.txt_fixedays.RegularExpressionErrorMessage = Nothing
        Me.txt_fixedays.ShowMessage = True
        Me.txt_fixedays.Size = New System.Drawing.Size(43, 22)
        Me.txt_fixedays.TabIndex = 2
        '
        'rbn_fxddays
        '
        Me.rbn_fxddays.AutoSize = True
        Me.rbn_fxddays.ForeColor = System.Drawing.Color.Black
        Me.rbn_fxddays.Location = New System.Drawing.Point(18, 42)
        Me.rbn_fxddays.Name = "rbn_fxddays"
        Me.rbn_fxddays.Size = New System.Drawing.Size(82, 18)
        Me.rbn_fxddays.TabIndex = 1
        Me.rbn_fxddays.TabStop = True
        Me.rbn_fxddays.Text = "Fixed Days"
        Me.rbn_fxddays.UseVisualStyleBackColor = True
        '
        'rbn_calender
        '
        Me.rbn_calender.AutoSize = True
        Me.rbn_calender.Checked = True
        Me.rbn_calender.ForeColor = System.Drawing.Color.Black
        Me.rbn_calender.Location = New System.Drawing.Point(18, 22)
        Me.rbn_calender.Name = "rbn_calender"
        Me.rbn_calender.Size = New System.Drawing.Size(140, 18)
        Me.rbn_calender.TabIndex = 0
        Me.rbn_calender.TabStop = True
        Me.rbn_calender.Text = "Calender Month Days"
        Me.rbn_calender.UseVisualStyleBackColor = True
        '
        'chk_calcOnEsic
        '
        Me.chk_calcOnEsic.AutoSize = True
        Me.chk_calcOnEsic.ForeColor = System.Drawing.Color.Black
        Me.chk_calcOnEsic.Location = New System.Drawing.Point(193, 116)
        Me.chk_calcOnEsic.Name = "chk_calcOnEsic"
        Me.chk_calcOnEsic.Size = New System.Drawing.Size(190, 18)
        Me.chk_calcOnEsic.TabIndex = 9
        Me.chk_calcOnEsic.Text = "Calculate ESIC on OT Amount"
        Me.chk_calcOnEsic.UseVisualStyleBackColor = True
        '
        'chk_OtinPslip
        '
        Me.chk_OtinPslip.AutoSize = True
        Me.chk_OtinPslip.ForeColor = System.Drawing.Color.Black
        Me.chk_OtinPslip.Location = New System.Drawing.Point(9, 116)
        Me.chk_OtinPslip.Name = "chk_OtinPslip"
        Me.chk_OtinPslip.Size = New System.Drawing.Size(135, 18)
        Me.chk_OtinPslip.TabIndex = 8
        Me.chk_OtinPslip.Text = "Shows OT in Payslip"
        Me.chk_OtinPslip.UseVisualStyleBackColor = True
        '
        'txt_roundoff
        '
        Me.txt_roundoff.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_roundoff.CustomInputTypeString = Nothing
        Me.txt_roundoff.DisabledBackColor = System.Drawing.Color.White
        Me.txt_roundoff.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_roundoff.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_roundoff.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Days
        Me.txt_roundoff.IsValidated = False
        Me.txt_roundoff.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_roundoff.Location = New System.Drawing.Point(116, 66)
        Me.txt_roundoff.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_roundoff.MandatoryField = False
        Me.txt_roundoff.MaxLength = 3
        Me.txt_roundoff.Name = "txt_roundoff"
        Me.txt_roundoff.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_roundoff.RegularExpression = Nothing
        Me.txt_roundoff.RegularExpressionErrorMessage = Nothing
        Me.txt_roundoff.ShowMessage = True
        Me.txt_roundoff.Size = New System.Drawing.Size(103, 22)
        Me.txt_roundoff.TabIndex = 5
        '
        'lbl_roundoff
        '
        Me.lbl_roundoff.AutoSize = True
        Me.lbl_roundoff.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_roundoff.ForeColor = System.Drawing.Color.Black
        Me.lbl_roundoff.Location = New System.Drawing.Point(6, 70)
        Me.lbl_roundoff.Name = "lbl_roundoff"
        Me.lbl_roundoff.Size = New System.Drawing.Size(110, 14)
        Me.lbl_roundoff.TabIndex = 215
        Me.lbl_roundoff.Text = "Round Off OT Min."
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(222, 48)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(33, 11)
        Me.Label80.TabIndex = 214
        Me.Label80.Text = "(times)"
        '
        'txt_maxot
        '
        Me.txt_maxot.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_maxot.CustomInputTypeString = Nothing
        Me.txt_maxot.DisabledBackColor = System.Drawing.Color.White
        Me.txt_maxot.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_maxot.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_maxot.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Numeric
        Me.txt_maxot.IsValidated = False
        Me.txt_maxot.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_maxot.Location = New System.Drawing.Point(388, 67)
        Me.txt_maxot.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_maxot.MandatoryField = False
        Me.txt_maxot.MaxLength = 2
        Me.txt_maxot.Name = "txt_maxot"
        Me.txt_maxot.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_maxot.RegularExpression = Nothing
        Me.txt_maxot.RegularExpressionErrorMessage = Nothing
        Me.txt_maxot.ShowMessage = True
        Me.txt_maxot.Size = New System.Drawing.Size(97, 22)
        Me.txt_maxot.TabIndex = 6
        '
        'lbl_maxot
        '
        Me.lbl_maxot.AutoSize = True
        Me.lbl_maxot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_maxot.ForeColor = System.Drawing.Color.Black
        Me.lbl_maxot.Location = New System.Drawing.Point(276, 70)
        Me.lbl_maxot.Name = "lbl_maxot"
        Me.lbl_maxot.Size = New System.Drawing.Size(109, 14)
        Me.lbl_maxot.TabIndex = 213
        Me.lbl_maxot.Text = "Max OT Hours/Day"
        '
        'txt_Payrate
        '
        Me.txt_Payrate.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Payrate.CustomInputTypeString = Nothing
        Me.txt_Payrate.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Payrate.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Payrate.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Payrate.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Numeric
        Me.txt_Payrate.IsValidated = False
        Me.txt_Payrate.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Payrate.Location = New System.Drawing.Point(117, 41)
        Me.txt_Payrate.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Payrate.MandatoryField = False
        Me.txt_Payrate.MaxLength = 5
        Me.txt_Payrate.Name = "txt_Payrate"
        Me.txt_Payrate.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Payrate.RegularExpression = ""
        Me.txt_Payrate.RegularExpressionErrorMessage = Nothing
        Me.txt_Payrate.ShowMessage = True
        Me.txt_Payrate.Size = New System.Drawing.Size(102, 22)
        Me.txt_Payrate.TabIndex = 3
        '
        'lbl_Payrate
        '
        Me.lbl_Payrate.AutoSize = True
        Me.lbl_Payrate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Payrate.ForeColor = System.Drawing.Color.Black
        Me.lbl_Payrate.Location = New System.Drawing.Point(6, 44)
        Me.lbl_Payrate.Name = "lbl_Payrate"
        Me.lbl_Payrate.Size = New System.Drawing.Size(77, 14)
        Me.lbl_Payrate.TabIndex = 212
        Me.lbl_Payrate.Text = "Payable Rate"
        '
        'btn_modifyOt
        '
        Me.btn_modifyOt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_modifyOt.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_modifyOt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_modifyOt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_modifyOt.ForeColor = System.Drawing.Color.White
        Me.btn_modifyOt.Image = My.Resources.Resources.edit
        Me.btn_modifyOt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_modifyOt.Location = New System.Drawing.Point(503, 15)
        Me.btn_modifyOt.Name = "btn_modifyOt"
        Me.btn_modifyOt.Size = New System.Drawing.Size(80, 25)
        Me.btn_modifyOt.TabIndex = 0
        Me.btn_modifyOt.Text = "&Modify"
        Me.btn_modifyOt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_modifyOt.UseVisualStyleBackColor = False
        '
        'btn_saveOt
        '
        Me.btn_saveOt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_saveOt.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_saveOt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_saveOt.ForeColor = System.Drawing.Color.White
        Me.btn_saveOt.Image = My.Resources.Resources.Save_icon
        Me.btn_saveOt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_saveOt.Location = New System.Drawing.Point(586, 15)
        Me.btn_saveOt.Name = "btn_saveOt"
        Me.btn_saveOt.Size = New System.Drawing.Size(80, 25)
        Me.btn_saveOt.TabIndex = 10
        Me.btn_saveOt.Text = "S&ave"
        Me.btn_saveOt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_saveOt.UseVisualStyleBackColor = False
        '
        'Grp_Bonus
        '
        Me.Grp_Bonus.Controls.Add(Me.lbl_bonussetup)
        Me.Grp_Bonus.Controls.Add(Me.ddl_bonusname)
        Me.Grp_Bonus.Controls.Add(Me.chk_crsarrear)
        Me.Grp_Bonus.Controls.Add(Me.chk_arrear)
        Me.Grp_Bonus.Controls.Add(Me.ddl_bonusApplicable)
        Me.Grp_Bonus.Controls.Add(Me.lbi_bonusStatus)
        Me.Grp_Bonus.Controls.Add(Me.dpl_BonusDate)
        Me.Grp_Bonus.Controls.Add(Me.lbl_appdatebon)
        Me.Grp_Bonus.Controls.Add(Me.lbl_percentage)
        Me.Grp_Bonus.Controls.Add(Me.Label82)
        Me.Grp_Bonus.Controls.Add(Me.Label83)
        Me.Grp_Bonus.Controls.Add(Me.Label84)
        Me.Grp_Bonus.Controls.Add(Me.txt_bonamnt)
        Me.Grp_Bonus.Controls.Add(Me.txt_wages)
        Me.Grp_Bonus.Controls.Add(Me.lbl_bonamnt)
        Me.Grp_Bonus.Controls.Add(Me.txt_enterval)
        Me.Grp_Bonus.Controls.Add(Me.lbl_wages)
        Me.Grp_Bonus.Controls.Add(Me.lbl_entrval)
        Me.Grp_Bonus.Controls.Add(Me.ddl_boncalc)
        Me.Grp_Bonus.Controls.Add(Me.lbl_boncalc)
        Me.Grp_Bonus.Controls.Add(Me.lbl_pfoffcname)
        Me.Grp_Bonus.Controls.Add(Me.txt_min)
        Me.Grp_Bonus.Controls.Add(Me.btn_modifyBonus)
        Me.Grp_Bonus.Controls.Add(Me.btn_saveBonus)
        Me.Grp_Bonus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_Bonus.Location = New System.Drawing.Point(625, 6)
        Me.Grp_Bonus.Name = "Grp_Bonus"
        Me.Grp_Bonus.Size = New System.Drawing.Size(309, 297)
        Me.Grp_Bonus.TabIndex = 2
        Me.Grp_Bonus.TabStop = False
        Me.Grp_Bonus.Text = "Bonus Configuration"
        '
        'lbl_bonussetup
        '
        Me.lbl_bonussetup.AutoSize = True
        Me.lbl_bonussetup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_bonussetup.ForeColor = System.Drawing.Color.Black
        Me.lbl_bonussetup.Location = New System.Drawing.Point(5, 80)
        Me.lbl_bonussetup.Name = "lbl_bonussetup"
        Me.lbl_bonussetup.Size = New System.Drawing.Size(74, 14)
        Me.lbl_bonussetup.TabIndex = 226
        Me.lbl_bonussetup.Text = "Setup name"
        '
        'ddl_bonusname
        '
        Me.ddl_bonusname.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_bonusname.ArrowColor = System.Drawing.Color.Black
        Me.ddl_bonusname.BindedControl = CType(Nothing, CustomComboBox.ControlloAssociato)
        Me.ddl_bonusname.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_bonusname.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_bonusname.ColumnNum = 1
        Me.ddl_bonusname.ColumnWidth = "121"
        Me.ddl_bonusname.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_bonusname.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_bonusname.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_bonusname.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_bonusname.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_bonusname.DisplayMember = "Text"
        Me.ddl_bonusname.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_bonusname.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_bonusname.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_bonusname.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_bonusname.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_bonusname.DropDownWidth = 30
        Me.ddl_bonusname.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_bonusname.GridLineHorizontal = False
        Me.ddl_bonusname.GridLineVertical = False
        Me.ddl_bonusname.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_bonusname.HighlightBorderOnMouseEvents = True
        Me.ddl_bonusname.LoadingType = CustomComboBox.CaricamentoCombo.MaskedType
        Me.ddl_bonusname.Location = New System.Drawing.Point(189, 74)
        Me.ddl_bonusname.ManagingFastMouseMoving = True
        Me.ddl_bonusname.ManagingFastMouseMovingInterval = 30
        Me.ddl_bonusname.Name = "ddl_bonusname"
        Me.ddl_bonusname.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_bonusname.SelectedItem = Nothing
        Me.ddl_bonusname.SelectedValue = Nothing
        Me.ddl_bonusname.Size = New System.Drawing.Size(90, 23)
        Me.ddl_bonusname.TabIndex = 2
        '
        'chk_crsarrear
        '
        Me.chk_crsarrear.AutoSize = True
        Me.chk_crsarrear.ForeColor = System.Drawing.Color.Black
        Me.chk_crsarrear.Location = New System.Drawing.Point(8, 273)
        Me.chk_crsarrear.Name = "chk_crsarrear"
        Me.chk_crsarrear.Size = New System.Drawing.Size(227, 18)
        Me.chk_crsarrear.TabIndex = 10
        Me.chk_crsarrear.Text = "Cross Bonus Limit  in Case of Arrears "
        Me.chk_crsarrear.UseVisualStyleBackColor = True
        '
        'chk_arrear
        '
        Me.chk_arrear.AutoSize = True
        Me.chk_arrear.ForeColor = System.Drawing.Color.Black
        Me.chk_arrear.Location = New System.Drawing.Point(8, 249)
        Me.chk_arrear.Name = "chk_arrear"
        Me.chk_arrear.Size = New System.Drawing.Size(129, 18)
        Me.chk_arrear.TabIndex = 9
        Me.chk_arrear.Text = "Bonus on Arrears ?"
        Me.chk_arrear.UseVisualStyleBackColor = True
        '
        'ddl_bonusApplicable
        '
        Me.ddl_bonusApplicable.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_bonusApplicable.ArrowColor = System.Drawing.Color.Black
        Me.ddl_bonusApplicable.BindedControl = CType(Nothing, CustomComboBox.ControlloAssociato)
        Me.ddl_bonusApplicable.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_bonusApplicable.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_bonusApplicable.ColumnNum = 1
        Me.ddl_bonusApplicable.ColumnWidth = "121"
        Me.ddl_bonusApplicable.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_bonusApplicable.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_bonusApplicable.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_bonusApplicable.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_bonusApplicable.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_bonusApplicable.DisplayMember = "Text"
        Me.ddl_bonusApplicable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_bonusApplicable.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_bonusApplicable.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_bonusApplicable.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_bonusApplicable.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_bonusApplicable.DropDownWidth = 62
        Me.ddl_bonusApplicable.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_bonusApplicable.GridLineHorizontal = False
        Me.ddl_bonusApplicable.GridLineVertical = False
        Me.ddl_bonusApplicable.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_bonusApplicable.HighlightBorderOnMouseEvents = True
        Me.ddl_bonusApplicable.LoadingType = CustomComboBox.CaricamentoCombo.MaskedType
        Me.ddl_bonusApplicable.Location = New System.Drawing.Point(189, 50)
        Me.ddl_bonusApplicable.ManagingFastMouseMoving = True
        Me.ddl_bonusApplicable.ManagingFastMouseMovingInterval = 30
        Me.ddl_bonusApplicable.Name = "ddl_bonusApplicable"
        Me.ddl_bonusApplicable.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_bonusApplicable.SelectedItem = Nothing
        Me.ddl_bonusApplicable.SelectedValue = Nothing
        Me.ddl_bonusApplicable.Size = New System.Drawing.Size(77, 23)
        Me.ddl_bonusApplicable.TabIndex = 1
        '
        'lbi_bonusStatus
        '
        Me.lbi_bonusStatus.AutoSize = True
        Me.lbi_bonusStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbi_bonusStatus.ForeColor = System.Drawing.Color.Black
        Me.lbi_bonusStatus.Location = New System.Drawing.Point(5, 55)
        Me.lbi_bonusStatus.Name = "lbi_bonusStatus"
        Me.lbi_bonusStatus.Size = New System.Drawing.Size(98, 14)
        Me.lbi_bonusStatus.TabIndex = 222
        Me.lbi_bonusStatus.Text = "Bonus Applicable"
        '
        'dpl_BonusDate
        '
        Me.dpl_BonusDate.CustomFormat = "MMM/yyyy"
        Me.dpl_BonusDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpl_BonusDate.Location = New System.Drawing.Point(188, 99)
        Me.dpl_BonusDate.Name = "dpl_BonusDate"
        Me.dpl_BonusDate.Size = New System.Drawing.Size(93, 22)
        Me.dpl_BonusDate.TabIndex = 3
        '
        'lbl_appdatebon
        '
        Me.lbl_appdatebon.AutoSize = True
        Me.lbl_appdatebon.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_appdatebon.ForeColor = System.Drawing.Color.Black
        Me.lbl_appdatebon.Location = New System.Drawing.Point(5, 102)
        Me.lbl_appdatebon.Name = "lbl_appdatebon"
        Me.lbl_appdatebon.Size = New System.Drawing.Size(100, 14)
        Me.lbl_appdatebon.TabIndex = 172
        Me.lbl_appdatebon.Text = "Applicable Month"
        '
        'lbl_percentage
        '
        Me.lbl_percentage.AutoSize = True
        Me.lbl_percentage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_percentage.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_percentage.Location = New System.Drawing.Point(254, 180)
        Me.lbl_percentage.Name = "lbl_percentage"
        Me.lbl_percentage.Size = New System.Drawing.Size(18, 13)
        Me.lbl_percentage.TabIndex = 171
        Me.lbl_percentage.Text = "%"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(251, 229)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(48, 13)
        Me.Label82.TabIndex = 170
        Me.Label82.Text = "per year"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(251, 204)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(56, 13)
        Me.Label83.TabIndex = 169
        Me.Label83.Text = "per month"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(232, 108)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(48, 13)
        Me.Label84.TabIndex = 168
        Me.Label84.Text = "per year"
        '
        'txt_bonamnt
        '
        Me.txt_bonamnt.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_bonamnt.CustomInputTypeString = Nothing
        Me.txt_bonamnt.DisabledBackColor = System.Drawing.Color.White
        Me.txt_bonamnt.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_bonamnt.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_bonamnt.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Days
        Me.txt_bonamnt.IsValidated = False
        Me.txt_bonamnt.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_bonamnt.Location = New System.Drawing.Point(188, 225)
        Me.txt_bonamnt.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_bonamnt.MandatoryField = False
        Me.txt_bonamnt.MaxLength = 7
        Me.txt_bonamnt.Name = "txt_bonamnt"
        Me.txt_bonamnt.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_bonamnt.RegularExpression = Nothing
        Me.txt_bonamnt.RegularExpressionErrorMessage = Nothing
        Me.txt_bonamnt.ShowMessage = True
        Me.txt_bonamnt.Size = New System.Drawing.Size(61, 22)
        Me.txt_bonamnt.TabIndex = 8
        Me.txt_bonamnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_wages
        '
        Me.txt_wages.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_wages.CustomInputTypeString = Nothing
        Me.txt_wages.DisabledBackColor = System.Drawing.Color.White
        Me.txt_wages.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_wages.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_wages.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Days
        Me.txt_wages.IsValidated = False
        Me.txt_wages.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_wages.Location = New System.Drawing.Point(188, 200)
        Me.txt_wages.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_wages.MandatoryField = False
        Me.txt_wages.MaxLength = 6
        Me.txt_wages.Name = "txt_wages"
        Me.txt_wages.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_wages.RegularExpression = Nothing
        Me.txt_wages.RegularExpressionErrorMessage = Nothing
        Me.txt_wages.ShowMessage = True
        Me.txt_wages.Size = New System.Drawing.Size(61, 22)
        Me.txt_wages.TabIndex = 7
        Me.txt_wages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_bonamnt
        '
        Me.lbl_bonamnt.AutoSize = True
        Me.lbl_bonamnt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_bonamnt.ForeColor = System.Drawing.Color.Black
        Me.lbl_bonamnt.Location = New System.Drawing.Point(5, 229)
        Me.lbl_bonamnt.Name = "lbl_bonamnt"
        Me.lbl_bonamnt.Size = New System.Drawing.Size(117, 14)
        Me.lbl_bonamnt.TabIndex = 167
        Me.lbl_bonamnt.Text = "Max. Bonus Amount"
        '
        'txt_enterval
        '
        Me.txt_enterval.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_enterval.CustomInputTypeString = Nothing
        Me.txt_enterval.DisabledBackColor = System.Drawing.Color.White
        Me.txt_enterval.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_enterval.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_enterval.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Percentage
        Me.txt_enterval.IsValidated = False
        Me.txt_enterval.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_enterval.Location = New System.Drawing.Point(188, 175)
        Me.txt_enterval.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_enterval.MandatoryField = False
        Me.txt_enterval.MaxLength = 5
        Me.txt_enterval.Name = "txt_enterval"
        Me.txt_enterval.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Two
        Me.txt_enterval.RegularExpression = Nothing
        Me.txt_enterval.RegularExpressionErrorMessage = Nothing
        Me.txt_enterval.ShowMessage = True
        Me.txt_enterval.Size = New System.Drawing.Size(61, 22)
        Me.txt_enterval.TabIndex = 6
        Me.txt_enterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_wages
        '
        Me.lbl_wages.AutoSize = True
        Me.lbl_wages.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_wages.ForeColor = System.Drawing.Color.Black
        Me.lbl_wages.Location = New System.Drawing.Point(4, 205)
        Me.lbl_wages.Name = "lbl_wages"
        Me.lbl_wages.Size = New System.Drawing.Size(100, 14)
        Me.lbl_wages.TabIndex = 166
        Me.lbl_wages.Text = "Wages for Bonus"
        '
        'lbl_entrval
        '
        Me.lbl_entrval.AutoSize = True
        Me.lbl_entrval.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_entrval.ForeColor = System.Drawing.Color.Black
        Me.lbl_entrval.Location = New System.Drawing.Point(4, 181)
        Me.lbl_entrval.Name = "lbl_entrval"
        Me.lbl_entrval.Size = New System.Drawing.Size(71, 14)
        Me.lbl_entrval.TabIndex = 165
        Me.lbl_entrval.Text = "Enter Value"
        '
        'ddl_boncalc
        '
        Me.ddl_boncalc.ArrowBoxColor = System.Drawing.SystemColors.Control
    End Sub

End Class
