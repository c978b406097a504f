Partial Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EmployeeMaster))
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'ddl_Company
        '
        Me.ddl_Company.Size = New System.Drawing.Size(485, 23)
        Me.ddl_Company.TabIndex = 0
        '
        'ddl_ShiftEmp
        '
        Me.ddl_ShiftEmp.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ShiftEmp.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_ShiftEmp.BindedControl = CType(resources.GetObject("ddl_ShiftEmp.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ShiftEmp.BorderStyle = CustomComboBox.TipiBordi.RIMOVI_BORDO_ESTERNO
        Me.ddl_ShiftEmp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftEmp.ColumnNum = 4
        Me.ddl_ShiftEmp.ColumnWidth = "100;0;70;70"
        Me.ddl_ShiftEmp.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ShiftEmp.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftEmp.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ShiftEmp.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftEmp.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftEmp.DisplayMember = "Text"
        Me.ddl_ShiftEmp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ShiftEmp.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ShiftEmp.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ShiftEmp.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftEmp.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_ShiftEmp.DropDownWidth = 280
        Me.ddl_ShiftEmp.GridLineColor = System.Drawing.Color.Black
        Me.ddl_ShiftEmp.GridLineHorizontal = True
        Me.ddl_ShiftEmp.GridLineVertical = True
        Me.ddl_ShiftEmp.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ShiftEmp.HighlightBorderOnMouseEvents = True
        Me.ddl_ShiftEmp.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddl_ShiftEmp.Location = New System.Drawing.Point(189, 245)
        Me.ddl_ShiftEmp.ManagingFastMouseMoving = True
        Me.ddl_ShiftEmp.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftEmp.MaxLength = 100
        Me.ddl_ShiftEmp.Name = "ddl_ShiftEmp"
        Me.ddl_ShiftEmp.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftEmp.SelectedItem = Nothing
        Me.ddl_ShiftEmp.SelectedValue = Nothing
        Me.ddl_ShiftEmp.Size = New System.Drawing.Size(197, 23)
        Me.ddl_ShiftEmp.TabIndex = 9
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(68, 334)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(92, 14)
        Me.Label58.TabIndex = 76
        Me.Label58.Text = "OT Applicable ?"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Red
        Me.Label72.Location = New System.Drawing.Point(173, 92)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(15, 14)
        Me.Label72.TabIndex = 87
        Me.Label72.Text = "*"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Red
        Me.Label70.Location = New System.Drawing.Point(173, 67)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(15, 14)
        Me.Label70.TabIndex = 85
        Me.Label70.Text = "*"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(68, 250)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(75, 14)
        Me.Label62.TabIndex = 87
        Me.Label62.Text = "Default Shift"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Red
        Me.Label68.Location = New System.Drawing.Point(173, 120)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(15, 14)
        Me.Label68.TabIndex = 84
        Me.Label68.Text = "*"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Red
        Me.Label67.Location = New System.Drawing.Point(172, 170)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(15, 14)
        Me.Label67.TabIndex = 83
        Me.Label67.Text = "*"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Red
        Me.Label66.Location = New System.Drawing.Point(173, 221)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(15, 14)
        Me.Label66.TabIndex = 82
        Me.Label66.Text = "*"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Red
        Me.Label65.Location = New System.Drawing.Point(173, 195)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(15, 14)
        Me.Label65.TabIndex = 81
        Me.Label65.Text = "*"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Red
        Me.Label64.Location = New System.Drawing.Point(173, 38)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(15, 14)
        Me.Label64.TabIndex = 80
        Me.Label64.Text = "*"
        '
        'LinkLbl_EMPImage
        '
        Me.LinkLbl_EMPImage.AutoSize = True
        Me.LinkLbl_EMPImage.Location = New System.Drawing.Point(705, 102)
        Me.LinkLbl_EMPImage.Name = "LinkLbl_EMPImage"
        Me.LinkLbl_EMPImage.Size = New System.Drawing.Size(85, 14)
        Me.LinkLbl_EMPImage.TabIndex = 70
        Me.LinkLbl_EMPImage.TabStop = True
        Me.LinkLbl_EMPImage.Text = "&Change Photo"
        '
        'ddl_Gender
        '
        Me.ddl_Gender.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Gender.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Gender.BindedControl = CType(resources.GetObject("ddl_Gender.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Gender.BorderStyle = CustomComboBox.TipiBordi.RIMOVI_BORDO_ESTERNO
        Me.ddl_Gender.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Gender.ColumnNum = 1
        Me.ddl_Gender.ColumnWidth = "121"
        Me.ddl_Gender.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Gender.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Gender.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Gender.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Gender.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Gender.DisplayMember = "Text"
        Me.ddl_Gender.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Gender.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Gender.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Gender.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Gender.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Gender.DropDownWidth = 62
        Me.ddl_Gender.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Gender.GridLineHorizontal = False
        Me.ddl_Gender.GridLineVertical = False
        Me.ddl_Gender.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Gender.HighlightBorderOnMouseEvents = True
        Me.ddl_Gender.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddl_Gender.Location = New System.Drawing.Point(189, 274)
        Me.ddl_Gender.ManagingFastMouseMoving = True
        Me.ddl_Gender.ManagingFastMouseMovingInterval = 30
        Me.ddl_Gender.MaxLength = 10
        Me.ddl_Gender.Name = "ddl_Gender"
        Me.ddl_Gender.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Gender.SelectedItem = Nothing
        Me.ddl_Gender.SelectedValue = Nothing
        Me.ddl_Gender.Size = New System.Drawing.Size(118, 23)
        Me.ddl_Gender.TabIndex = 10
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(68, 279)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 14)
        Me.Label24.TabIndex = 68
        Me.Label24.Text = "Gender"
        '
        'txt_MachineCode
        '
        Me.txt_MachineCode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.Nessuno
        Me.txt_MachineCode.CustomInputTypeString = Nothing
        Me.txt_MachineCode.DisabledBackColor = System.Drawing.Color.White
        Me.txt_MachineCode.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_MachineCode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MachineCode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Otticomputer_DataPickerText_Without_uppercase
        Me.txt_MachineCode.IsValidated = False
        Me.txt_MachineCode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MachineCode.Location = New System.Drawing.Point(189, 411)
        Me.txt_MachineCode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MachineCode.MandatoryField = False
        Me.txt_MachineCode.MaxLength = 50
        Me.txt_MachineCode.Name = "txt_MachineCode"
        Me.txt_MachineCode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Zero
        Me.txt_MachineCode.RegularExpression = Nothing
        Me.txt_MachineCode.RegularExpressionErrorMessage = Nothing
        Me.txt_MachineCode.ShowMessage = True
        Me.txt_MachineCode.Size = New System.Drawing.Size(102, 22)
        Me.txt_MachineCode.TabIndex = 11
        Me.txt_MachineCode.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(68, 416)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 14)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Machine Code"
        Me.Label7.Visible = False
        '
        'pic_EmpImage
        '
        Me.pic_EmpImage.BackColor = System.Drawing.Color.White
        Me.pic_EmpImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_EmpImage.Location = New System.Drawing.Point(708, 7)
        Me.pic_EmpImage.Name = "pic_EmpImage"
        Me.pic_EmpImage.Size = New System.Drawing.Size(102, 94)
        Me.pic_EmpImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_EmpImage.TabIndex = 24
        Me.pic_EmpImage.TabStop = False
        '
        'tc_EmpDetails
        '
        Me.tc_EmpDetails.Controls.Add(Me.Tb_Personal_Info)
        Me.tc_EmpDetails.Controls.Add(Me.tb_EmpDtl)
        Me.tc_EmpDetails.Controls.Add(Me.tb_AlwDed)
        Me.tc_EmpDetails.Controls.Add(Me.tb_Leave)
        Me.tc_EmpDetails.Controls.Add(Me.tb_Shift)
        Me.tc_EmpDetails.Controls.Add(Me.tb_QualificationNExperience)
        Me.tc_EmpDetails.Controls.Add(Me.tb_Communication)
        Me.tc_EmpDetails.Controls.Add(Me.tb_Pf_Esic)
        Me.tc_EmpDetails.Controls.Add(Me.tb_PfKycDocs)
        Me.tc_EmpDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tc_EmpDetails.Location = New System.Drawing.Point(2, 33)
        Me.tc_EmpDetails.Name = "tc_EmpDetails"
        Me.tc_EmpDetails.SelectedIndex = 0
        Me.tc_EmpDetails.ShowToolTips = True
        Me.tc_EmpDetails.Size = New System.Drawing.Size(956, 502)
        Me.tc_EmpDetails.TabIndex = 0
        '
        'tb_AlwDed
        '
        Me.tb_AlwDed.Controls.Add(Me.Grp_Deduction)
        Me.tb_AlwDed.Controls.Add(Me.Grp_Earning)
        Me.tb_AlwDed.Location = New System.Drawing.Point(4, 22)
        Me.tb_AlwDed.Name = "tb_AlwDed"
        Me.tb_AlwDed.Size = New System.Drawing.Size(948, 476)
        Me.tb_AlwDed.TabIndex = 7
        Me.tb_AlwDed.Text = "Earning & Deduction"
        Me.tb_AlwDed.ToolTipText = "Earning & Deduction Detail"
        Me.tb_AlwDed.UseVisualStyleBackColor = True
        '
        'Grp_Deduction
        '
        Me.Grp_Deduction.Controls.Add(Me.btn_DedModify)
        Me.Grp_Deduction.Controls.Add(Me.btnDedSave)
        Me.Grp_Deduction.Controls.Add(Me.dgv_Deduction)
        Me.Grp_Deduction.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Grp_Deduction.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_Deduction.Location = New System.Drawing.Point(55, 259)
        Me.Grp_Deduction.Name = "Grp_Deduction"
        Me.Grp_Deduction.Size = New System.Drawing.Size(803, 213)
        Me.Grp_Deduction.TabIndex = 4
        Me.Grp_Deduction.TabStop = False
        Me.Grp_Deduction.Text = "Employee's Deduction Detail"
        '
        'btn_DedModify
        '
        Me.btn_DedModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_DedModify.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_DedModify.Enabled = False
        Me.btn_DedModify.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_DedModify.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_DedModify.ForeColor = System.Drawing.Color.White
        Me.btn_DedModify.Image = My.Resources.Resources.edit
        Me.btn_DedModify.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_DedModify.Location = New System.Drawing.Point(635, 11)
        Me.btn_DedModify.Name = "btn_DedModify"
        Me.btn_DedModify.Size = New System.Drawing.Size(80, 25)
        Me.btn_DedModify.TabIndex = 2
        Me.btn_DedModify.Text = "M&odify"
        Me.btn_DedModify.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_DedModify.UseVisualStyleBackColor = False
        Me.btn_DedModify.Visible = False
        '
        'btnDedSave
        '
        Me.btnDedSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDedSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDedSave.Enabled = False
        Me.btnDedSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDedSave.ForeColor = System.Drawing.Color.White
        Me.btnDedSave.Image = My.Resources.Resources.Save_icon
        Me.btnDedSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDedSave.Location = New System.Drawing.Point(719, 11)
        Me.btnDedSave.Name = "btnDedSave"
        Me.btnDedSave.Size = New System.Drawing.Size(80, 25)
        Me.btnDedSave.TabIndex = 4
        Me.btnDedSave.Text = "Sa&ve"
        Me.btnDedSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDedSave.UseVisualStyleBackColor = False
        Me.btnDedSave.Visible = False
        '
        'dgv_Deduction
        '
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.SeaShell
        Me.dgv_Deduction.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle26
        Me.dgv_Deduction.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Deduction.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Deduction.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Deduction.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Deduction.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Deduction.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.Bisque
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Deduction.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgv_Deduction.GridDateFormat = Nothing
        Me.dgv_Deduction.Location = New System.Drawing.Point(2, 39)
        Me.dgv_Deduction.MultiSelect = False
        Me.dgv_Deduction.Name = "dgv_Deduction"
        Me.dgv_Deduction.RowHeadersVisible = False
        Me.dgv_Deduction.Size = New System.Drawing.Size(796, 170)
        Me.dgv_Deduction.TabIndex = 0
        '
        'Grp_Earning
        '
        Me.Grp_Earning.Controls.Add(Me.lbl_TotalEarning)
        Me.Grp_Earning.Controls.Add(Me.lbl_selectGrp)
        Me.Grp_Earning.Controls.Add(Me.ddl_paygroup)
        Me.Grp_Earning.Controls.Add(Me.btn_AlwModify)
        Me.Grp_Earning.Controls.Add(Me.btn_AlwSave)
        Me.Grp_Earning.Controls.Add(Me.dgv_Earning)
        Me.Grp_Earning.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Grp_Earning.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_Earning.Location = New System.Drawing.Point(55, 7)
        Me.Grp_Earning.Name = "Grp_Earning"
        Me.Grp_Earning.Size = New System.Drawing.Size(803, 239)
        Me.Grp_Earning.TabIndex = 3
        Me.Grp_Earning.TabStop = False
        Me.Grp_Earning.Text = "Employee's Earning Detail"
        '
        'lbl_TotalEarning
        '
        Me.lbl_TotalEarning.AutoSize = True
        Me.lbl_TotalEarning.Location = New System.Drawing.Point(390, 22)
        Me.lbl_TotalEarning.Name = "lbl_TotalEarning"
        Me.lbl_TotalEarning.Size = New System.Drawing.Size(43, 14)
        Me.lbl_TotalEarning.TabIndex = 17
        Me.lbl_TotalEarning.Text = "Total :"
        '
        'lbl_selectGrp
        '
        Me.lbl_selectGrp.AutoSize = True
        Me.lbl_selectGrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_selectGrp.ForeColor = System.Drawing.Color.Black
        Me.lbl_selectGrp.Location = New System.Drawing.Point(105, 22)
        Me.lbl_selectGrp.Name = "lbl_selectGrp"
        Me.lbl_selectGrp.Size = New System.Drawing.Size(101, 14)
        Me.lbl_selectGrp.TabIndex = 16
        Me.lbl_selectGrp.Text = "Select Pay Group"
        '
        'ddl_paygroup
        '
        Me.ddl_paygroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_paygroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_paygroup.BindedControl = CType(resources.GetObject("ddl_paygroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_paygroup.BorderStyle = CustomComboBox.TipiBordi.RIMOVI_BORDO_ESTERNO
        Me.ddl_paygroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_paygroup.ColumnNum = 1
        Me.ddl_paygroup.ColumnWidth = "121"
        Me.ddl_paygroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_paygroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_paygroup.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_paygroup.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_paygroup.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_paygroup.DisplayMember = "Text"
        Me.ddl_paygroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_paygroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_paygroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_paygroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_paygroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_paygroup.DropDownWidth = 141
        Me.ddl_paygroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_paygroup.GridLineHorizontal = False
        Me.ddl_paygroup.GridLineVertical = False
        Me.ddl_paygroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_paygroup.HighlightBorderOnMouseEvents = True
        Me.ddl_paygroup.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddl_paygroup.Location = New System.Drawing.Point(212, 18)
        Me.ddl_paygroup.ManagingFastMouseMoving = True
        Me.ddl_paygroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_paygroup.Name = "ddl_paygroup"
        Me.ddl_paygroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_paygroup.SelectedItem = Nothing
        Me.ddl_paygroup.SelectedValue = Nothing
        Me.ddl_paygroup.Size = New System.Drawing.Size(167, 23)
        Me.ddl_paygroup.TabIndex = 5
        '
        'btn_AlwModify
        '
        Me.btn_AlwModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_AlwModify.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_AlwModify.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_AlwModify.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AlwModify.ForeColor = System.Drawing.Color.White
        Me.btn_AlwModify.Image = My.Resources.Resources.edit
        Me.btn_AlwModify.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_AlwModify.Location = New System.Drawing.Point(635, 11)
        Me.btn_AlwModify.Name = "btn_AlwModify"
        Me.btn_AlwModify.Size = New System.Drawing.Size(80, 25)
        Me.btn_AlwModify.TabIndex = 2
        Me.btn_AlwModify.Text = "&Modify"
        Me.btn_AlwModify.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_AlwModify.UseVisualStyleBackColor = False
        '
        'btn_AlwSave
        '
        Me.btn_AlwSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_AlwSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_AlwSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_AlwSave.ForeColor = System.Drawing.Color.White
        Me.btn_AlwSave.Image = My.Resources.Resources.Save_icon
        Me.btn_AlwSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_AlwSave.Location = New System.Drawing.Point(719, 11)
        Me.btn_AlwSave.Name = "btn_AlwSave"
        Me.btn_AlwSave.Size = New System.Drawing.Size(80, 25)
        Me.btn_AlwSave.TabIndex = 4
        Me.btn_AlwSave.Text = "S&ave"
        Me.btn_AlwSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_AlwSave.UseVisualStyleBackColor = False
        '
        'dgv_Earning
        '
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.SeaShell
        Me.dgv_Earning.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.dgv_Earning.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Earning.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Earning.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Earning.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Earning.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Earning.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.Bisque
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Earning.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgv_Earning.GridDateFormat = Nothing
        Me.dgv_Earning.Location = New System.Drawing.Point(3, 42)
        Me.dgv_Earning.MultiSelect = False
        Me.dgv_Earning.Name = "dgv_Earning"
        Me.dgv_Earning.RowHeadersVisible = False
        Me.dgv_Earning.Size = New System.Drawing.Size(796, 193)
        Me.dgv_Earning.TabIndex = 0
        '
        'tb_Leave
        '
        Me.tb_Leave.Controls.Add(Me.Grp_LeaveAssign)
        Me.tb_Leave.Controls.Add(Me.Grp_LeaveDetails)
        Me.tb_Leave.Location = New System.Drawing.Point(4, 22)
        Me.tb_Leave.Name = "tb_Leave"
        Me.tb_Leave.Padding = New System.Windows.Forms.Padding(3)
        Me.tb_Leave.Size = New System.Drawing.Size(948, 476)
        Me.tb_Leave.TabIndex = 5
        Me.tb_Leave.Text = "Leave/On Duty"
        Me.tb_Leave.ToolTipText = "Employee Leave Assignment"
        Me.tb_Leave.UseVisualStyleBackColor = True
        '
        'Grp_LeaveAssign
        '
        Me.Grp_LeaveAssign.Controls.Add(Me.btn_PreMonth)
        Me.Grp_LeaveAssign.Controls.Add(Me.btn_NextMonth)
        Me.Grp_LeaveAssign.Controls.Add(Me.dgv_LeaveCalender)
        Me.Grp_LeaveAssign.Controls.Add(Me.dtp_CalenderMonth)
        Me.Grp_LeaveAssign.Controls.Add(Me.Label61)
        Me.Grp_LeaveAssign.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_LeaveAssign.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_LeaveAssign.Location = New System.Drawing.Point(51, 177)
        Me.Grp_LeaveAssign.Name = "Grp_LeaveAssign"
        Me.Grp_LeaveAssign.Size = New System.Drawing.Size(791, 295)
        Me.Grp_LeaveAssign.TabIndex = 1
        Me.Grp_LeaveAssign.TabStop = False
        Me.Grp_LeaveAssign.Text = "Leave Assignment"
        '
        'btn_PreMonth
        '
        Me.btn_PreMonth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_PreMonth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_PreMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_PreMonth.Image = My.Resources.Resources.Button_Previous_icon__1_
        Me.btn_PreMonth.Location = New System.Drawing.Point(737, 11)
        Me.btn_PreMonth.Name = "btn_PreMonth"
        Me.btn_PreMonth.Size = New System.Drawing.Size(24, 21)
        Me.btn_PreMonth.TabIndex = 40
        Me.btn_PreMonth.UseVisualStyleBackColor = True
        '
        'btn_NextMonth
        '
        Me.btn_NextMonth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_NextMonth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_NextMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_NextMonth.Image = My.Resources.Resources.Button_Next_icon
        Me.btn_NextMonth.Location = New System.Drawing.Point(761, 11)
        Me.btn_NextMonth.Name = "btn_NextMonth"
        Me.btn_NextMonth.Size = New System.Drawing.Size(24, 21)
        Me.btn_NextMonth.TabIndex = 39
        Me.btn_NextMonth.UseVisualStyleBackColor = True
        '
        'dgv_LeaveCalender
        '
        Me.dgv_LeaveCalender.AllowUserToAddRows = False
        Me.dgv_LeaveCalender.AllowUserToDeleteRows = False
        Me.dgv_LeaveCalender.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_LeaveCalender.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_LeaveCalender.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_LeaveCalender.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_LeaveCalender.CellForeColor = System.Drawing.Color.Black
        Me.dgv_LeaveCalender.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_LeaveCalender.ContextMenuStrip = Me.ContextMenuStripLeave
        Me.dgv_LeaveCalender.GridDateFormat = Nothing
        Me.dgv_LeaveCalender.Location = New System.Drawing.Point(2, 34)
        Me.dgv_LeaveCalender.MultiSelect = False
        Me.dgv_LeaveCalender.Name = "dgv_LeaveCalender"
        Me.dgv_LeaveCalender.RowHeadersVisible = False
        Me.dgv_LeaveCalender.RowHeadersWidth = 56
        Me.dgv_LeaveCalender.RowTemplate.Height = 38
        Me.dgv_LeaveCalender.Size = New System.Drawing.Size(785, 258)
        Me.dgv_LeaveCalender.TabIndex = 38
        '
        'ContextMenuStripLeave
        '
        Me.ContextMenuStripLeave.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AssignShiftToolStripMenuItem, Me.AssignOnDutyToolStripMenuItem, Me.DeleteShiftToolStripMenuItem, Me.DeleteODToolStripMenuItem})
        Me.ContextMenuStripLeave.Name = "ContextMenuStrip1"
        Me.ContextMenuStripLeave.Size = New System.Drawing.Size(157, 92)
        '
        'AssignShiftToolStripMenuItem
        '
        Me.AssignShiftToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AssignShiftToolStripMenuItem.Image = My.Resources.Resources.leventry
        Me.AssignShiftToolStripMenuItem.Name = "AssignShiftToolStripMenuItem"
        Me.AssignShiftToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AssignShiftToolStripMenuItem.Text = "Assign Leave"
        '
        'AssignOnDutyToolStripMenuItem
        '
        Me.AssignOnDutyToolStripMenuItem.Image = My.Resources.Resources.atten
        Me.AssignOnDutyToolStripMenuItem.Name = "AssignOnDutyToolStripMenuItem"
        Me.AssignOnDutyToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AssignOnDutyToolStripMenuItem.Text = "Assign On Duty"
        '
        'DeleteShiftToolStripMenuItem
        '
        Me.DeleteShiftToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteShiftToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.DeleteShiftToolStripMenuItem.Name = "DeleteShiftToolStripMenuItem"
        Me.DeleteShiftToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.DeleteShiftToolStripMenuItem.Text = "Delete Leave"
        '
        'DeleteODToolStripMenuItem
        '
        Me.DeleteODToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.DeleteODToolStripMenuItem.Name = "DeleteODToolStripMenuItem"
        Me.DeleteODToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.DeleteODToolStripMenuItem.Text = "Delete On Duty"
        '
        'dtp_CalenderMonth
        '
        Me.dtp_CalenderMonth.CustomFormat = "MMM/yyyy"
        Me.dtp_CalenderMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_CalenderMonth.Location = New System.Drawing.Point(643, 11)
        Me.dtp_CalenderMonth.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_CalenderMonth.Name = "dtp_CalenderMonth"
        Me.dtp_CalenderMonth.Size = New System.Drawing.Size(92, 22)
        Me.dtp_CalenderMonth.TabIndex = 37
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(605, 15)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(42, 14)
        Me.Label61.TabIndex = 36
        Me.Label61.Text = "Month"
        '
        'Grp_LeaveDetails
        '
        Me.Grp_LeaveDetails.Controls.Add(Me.Label60)
        Me.Grp_LeaveDetails.Controls.Add(Me.btn_ModifyLeave)
        Me.Grp_LeaveDetails.Controls.Add(Me.btn_SaveLeave)
        Me.Grp_LeaveDetails.Controls.Add(Me.dgv_LeaveDetail)
        Me.Grp_LeaveDetails.Controls.Add(Me.dtp_ForYear)
        Me.Grp_LeaveDetails.Controls.Add(Me.ddl_LeaveGroup)
        Me.Grp_LeaveDetails.Controls.Add(Me.Label59)
        Me.Grp_LeaveDetails.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_LeaveDetails.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_LeaveDetails.Location = New System.Drawing.Point(51, 3)
        Me.Grp_LeaveDetails.Name = "Grp_LeaveDetails"
        Me.Grp_LeaveDetails.Size = New System.Drawing.Size(791, 172)
        Me.Grp_LeaveDetails.TabIndex = 0
        Me.Grp_LeaveDetails.TabStop = False
        Me.Grp_LeaveDetails.Text = "Leave Details"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(80, 19)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(90, 14)
        Me.Label60.TabIndex = 39
        Me.Label60.Text = "Applicable from"
        '
        'btn_ModifyLeave
        '
        Me.btn_ModifyLeave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ModifyLeave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ModifyLeave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ModifyLeave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ModifyLeave.ForeColor = System.Drawing.Color.White
        Me.btn_ModifyLeave.Image = My.Resources.Resources.edit
        Me.btn_ModifyLeave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ModifyLeave.Location = New System.Drawing.Point(629, 14)
        Me.btn_ModifyLeave.Name = "btn_ModifyLeave"
        Me.btn_ModifyLeave.Size = New System.Drawing.Size(80, 25)
        Me.btn_ModifyLeave.TabIndex = 37
        Me.btn_ModifyLeave.Text = "&Modify"
        Me.btn_ModifyLeave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ModifyLeave.UseVisualStyleBackColor = False
        '
        'btn_SaveLeave
        '
        Me.btn_SaveLeave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SaveLeave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SaveLeave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveLeave.ForeColor = System.Drawing.Color.White
        Me.btn_SaveLeave.Image = My.Resources.Resources.Save_icon
        Me.btn_SaveLeave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SaveLeave.Location = New System.Drawing.Point(709, 14)
        Me.btn_SaveLeave.Name = "btn_SaveLeave"
        Me.btn_SaveLeave.Size = New System.Drawing.Size(80, 25)
        Me.btn_SaveLeave.TabIndex = 38
        Me.btn_SaveLeave.Text = "S&ave"
        Me.btn_SaveLeave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_SaveLeave.UseVisualStyleBackColor = False
        '
        'dgv_LeaveDetail
        '
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.SeaShell
        Me.dgv_LeaveDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle30
        Me.dgv_LeaveDetail.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_LeaveDetail.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_LeaveDetail.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_LeaveDetail.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_LeaveDetail.CellForeColor = System.Drawing.Color.Black
        Me.dgv_LeaveDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.Bisque
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_LeaveDetail.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgv_LeaveDetail.GridDateFormat = Nothing
        Me.dgv_LeaveDetail.Location = New System.Drawing.Point(2, 40)
        Me.dgv_LeaveDetail.MultiSelect = False
        Me.dgv_LeaveDetail.Name = "dgv_LeaveDetail"
        Me.dgv_LeaveDetail.RowHeadersVisible = False
        Me.dgv_LeaveDetail.Size = New System.Drawing.Size(786, 129)
        Me.dgv_LeaveDetail.TabIndex = 36
        '
        'dtp_ForYear
        '
        Me.dtp_ForYear.CustomFormat = "MMM/yyyy"
        Me.dtp_ForYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ForYear.Location = New System.Drawing.Point(176, 15)
        Me.dtp_ForYear.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_ForYear.Name = "dtp_ForYear"
        Me.dtp_ForYear.Size = New System.Drawing.Size(95, 22)
        Me.dtp_ForYear.TabIndex = 35
        '
        'ddl_LeaveGroup
        '
        Me.ddl_LeaveGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_LeaveGroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_LeaveGroup.BindedControl = CType(resources.GetObject("ddl_LeaveGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_LeaveGroup.BorderStyle = CustomComboBox.TipiBordi.RIMOVI_BORDO_ESTERNO
        Me.ddl_LeaveGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_LeaveGroup.ColumnNum = 1
        Me.ddl_LeaveGroup.ColumnWidth = "121"
        Me.ddl_LeaveGroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_LeaveGroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_LeaveGroup.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_LeaveGroup.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_LeaveGroup.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_LeaveGroup.DisplayMember = "Text"
        Me.ddl_LeaveGroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_LeaveGroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_LeaveGroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_LeaveGroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_LeaveGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_LeaveGroup.DropDownWidth = 141
        Me.ddl_LeaveGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_LeaveGroup.GridLineHorizontal = False
        Me.ddl_LeaveGroup.GridLineVertical = False
        Me.ddl_LeaveGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_LeaveGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_LeaveGroup.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddl_LeaveGroup.Location = New System.Drawing.Point(362, 15)
        Me.ddl_LeaveGroup.ManagingFastMouseMoving = True
        Me.ddl_LeaveGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_LeaveGroup.MaxLength = 100
        Me.ddl_LeaveGroup.Name = "ddl_LeaveGroup"
        Me.ddl_LeaveGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_LeaveGroup.SelectedItem = Nothing
        Me.ddl_LeaveGroup.SelectedValue = Nothing
        Me.ddl_LeaveGroup.Size = New System.Drawing.Size(164, 23)
        Me.ddl_LeaveGroup.TabIndex = 32
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(286, 18)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(76, 14)
        Me.Label59.TabIndex = 33
        Me.Label59.Text = "Leave Group"
        '
        'tb_Shift
        '
        Me.tb_Shift.Controls.Add(Me.btn_Roster)
        Me.tb_Shift.Controls.Add(Me.Grp_ShiftDtl)
        Me.tb_Shift.Controls.Add(Me.ddl_ShiftRoster)
        Me.tb_Shift.Controls.Add(Me.Label22)
        Me.tb_Shift.Location = New System.Drawing.Point(4, 22)
        Me.tb_Shift.Name = "tb_Shift"
        Me.tb_Shift.Padding = New System.Windows.Forms.Padding(3)
        Me.tb_Shift.Size = New System.Drawing.Size(948, 476)
        Me.tb_Shift.TabIndex = 6
        Me.tb_Shift.Text = "Shift Detail"
        Me.tb_Shift.ToolTipText = "Employee Shift Assignment"
        Me.tb_Shift.UseVisualStyleBackColor = True
        '
        'btn_Roster
        '
        Me.btn_Roster.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Roster.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Roster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Roster.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Roster.ForeColor = System.Drawing.Color.White
        Me.btn_Roster.Image = My.Resources.Resources.Ok_icon
        Me.btn_Roster.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Roster.Location = New System.Drawing.Point(720, 11)
        Me.btn_Roster.Name = "btn_Roster"
        Me.btn_Roster.Size = New System.Drawing.Size(116, 30)
        Me.btn_Roster.TabIndex = 1
        Me.btn_Roster.Text = "&Apply Roster"
        Me.btn_Roster.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Roster.UseVisualStyleBackColor = False
        '
        'Grp_ShiftDtl
        '
        Me.Grp_ShiftDtl.Controls.Add(Me.Label79)
        Me.Grp_ShiftDtl.Controls.Add(Me.ddl_ShiftScheduler)
        Me.Grp_ShiftDtl.Controls.Add(Me.btn_ShiftMonthPre)
        Me.Grp_ShiftDtl.Controls.Add(Me.btn_ShiftMonthNext)
        Me.Grp_ShiftDtl.Controls.Add(Me.dtp_ShiftMonth)
        Me.Grp_ShiftDtl.Controls.Add(Me.Label76)
        Me.Grp_ShiftDtl.Controls.Add(Me.dgv_ShiftCalender)
        Me.Grp_ShiftDtl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grp_ShiftDtl.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_ShiftDtl.Location = New System.Drawing.Point(60, 41)
        Me.Grp_ShiftDtl.Name = "Grp_ShiftDtl"
        Me.Grp_ShiftDtl.Size = New System.Drawing.Size(779, 432)
        Me.Grp_ShiftDtl.TabIndex = 2
        Me.Grp_ShiftDtl.TabStop = False
        Me.Grp_ShiftDtl.Text = " Shift Roster Detail"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(82, 22)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(125, 14)
        Me.Label79.TabIndex = 48
        Me.Label79.Text = "Shift Roster Schedule"
        Me.Label79.Visible = False
        '
        'ddl_ShiftScheduler
        '
        Me.ddl_ShiftScheduler.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ShiftScheduler.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_ShiftScheduler.BindedControl = CType(resources.GetObject("ddl_ShiftScheduler.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ShiftScheduler.BorderStyle = CustomComboBox.TipiBordi.RIMOVI_BORDO_ESTERNO
        Me.ddl_ShiftScheduler.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftScheduler.ColumnNum = 4
        Me.ddl_ShiftScheduler.ColumnWidth = "120;0;70;70"
        Me.ddl_ShiftScheduler.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ShiftScheduler.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftScheduler.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ShiftScheduler.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftScheduler.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftScheduler.DisplayMember = "Text"
        Me.ddl_ShiftScheduler.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ShiftScheduler.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ShiftScheduler.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ShiftScheduler.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ShiftScheduler.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_ShiftScheduler.DropDownWidth = 340
        Me.ddl_ShiftScheduler.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftScheduler.GridLineHorizontal = False
        Me.ddl_ShiftScheduler.GridLineVertical = False
        Me.ddl_ShiftScheduler.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ShiftScheduler.HighlightBorderOnMouseEvents = True
        Me.ddl_ShiftScheduler.LoadingType = CustomComboBox.CaricamentoCombo.Nessuno
        Me.ddl_ShiftScheduler.Location = New System.Drawing.Point(213, 17)
        Me.ddl_ShiftScheduler.ManagingFastMouseMoving = True
        Me.ddl_ShiftScheduler.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftScheduler.MaxLength = 100
        Me.ddl_ShiftScheduler.Name = "ddl_ShiftScheduler"
        Me.ddl_ShiftScheduler.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftScheduler.SelectedItem = Nothing
        Me.ddl_ShiftScheduler.SelectedValue = Nothing
        Me.ddl_ShiftScheduler.Size = New System.Drawing.Size(53, 23)
        Me.ddl_ShiftScheduler.TabIndex = 46
        Me.ddl_ShiftScheduler.Visible = False
        '
        'btn_ShiftMonthPre
        '
        Me.btn_ShiftMonthPre.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ShiftMonthPre.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ShiftMonthPre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ShiftMonthPre.Image = My.Resources.Resources.Button_Previous_icon__1_
        Me.btn_ShiftMonthPre.Location = New System.Drawing.Point(726, 19)
        Me.btn_ShiftMonthPre.Name = "btn_ShiftMonthPre"
        Me.btn_ShiftMonthPre.Size = New System.Drawing.Size(24, 21)
        Me.btn_ShiftMonthPre.TabIndex = 44
        Me.btn_ShiftMonthPre.UseVisualStyleBackColor = True
        '
        'btn_ShiftMonthNext
        '
        Me.btn_ShiftMonthNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ShiftMonthNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ShiftMonthNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ShiftMonthNext.Image = My.Resources.Resources.Button_Next_icon
        Me.btn_ShiftMonthNext.Location = New System.Drawing.Point(751, 19)
        Me.btn_ShiftMonthNext.Name = "btn_ShiftMonthNext"
        Me.btn_ShiftMonthNext.Size = New System.Drawing.Size(24, 21)
        Me.btn_ShiftMonthNext.TabIndex = 43
        Me.btn_ShiftMonthNext.UseVisualStyleBackColor = True
        '
        'dtp_ShiftMonth
        '
        Me.dtp_ShiftMonth.CustomFormat = "MMM/yyyy"
        Me.dtp_ShiftMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ShiftMonth.Location = New System.Drawing.Point(626, 19)
        Me.dtp_ShiftMonth.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_ShiftMonth.Name = "dtp_ShiftMonth"
        Me.dtp_ShiftMonth.Size = New System.Drawing.Size(97, 22)
        Me.dtp_ShiftMonth.TabIndex = 42
    End Sub

End Class
