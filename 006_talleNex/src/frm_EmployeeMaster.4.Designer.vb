Partial Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EmployeeMaster))
        '
        'dtp_ResignDate
        '
        Me.dtp_ResignDate.Size = New System.Drawing.Size(103, 22)
        Me.dtp_ResignDate.TabIndex = 4
        Me.dtp_ResignDate.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(1, 216)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 14)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Left Reason"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(1, 115)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 14)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Resigned Date"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(0, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 14)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Employee Group"
        '
        'dtp_DOC
        '
        Me.dtp_DOC.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DOC.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DOC.Location = New System.Drawing.Point(96, 85)
        Me.dtp_DOC.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DOC.Name = "dtp_DOC"
        Me.dtp_DOC.Size = New System.Drawing.Size(103, 22)
        Me.dtp_DOC.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(1, 91)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 14)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Confirm Date"
        '
        'dtp_DOJ
        '
        Me.dtp_DOJ.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DOJ.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DOJ.Location = New System.Drawing.Point(96, 60)
        Me.dtp_DOJ.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DOJ.Name = "dtp_DOJ"
        Me.dtp_DOJ.Size = New System.Drawing.Size(103, 22)
        Me.dtp_DOJ.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(1, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 14)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Joining Date"
        '
        'dtp_DOB
        '
        Me.dtp_DOB.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DOB.Location = New System.Drawing.Point(96, 35)
        Me.dtp_DOB.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DOB.Name = "dtp_DOB"
        Me.dtp_DOB.Size = New System.Drawing.Size(103, 22)
        Me.dtp_DOB.TabIndex = 1
        '
        'txt_EmpLName_2
        '
        Me.txt_EmpLName_2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CMB_AUTOFORMAT_NONE
        Me.txt_EmpLName_2.CustomInputTypeString = Nothing
        Me.txt_EmpLName_2.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EmpLName_2.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EmpLName_2.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EmpLName_2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM_INPUTMASK
        Me.txt_EmpLName_2.IsValidated = False
        Me.txt_EmpLName_2.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EmpLName_2.Location = New System.Drawing.Point(189, 139)
        Me.txt_EmpLName_2.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EmpLName_2.MandatoryField = False
        Me.txt_EmpLName_2.MaxLength = 50
        Me.txt_EmpLName_2.Name = "txt_EmpLName_2"
        Me.txt_EmpLName_2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.ZERO_PRECISION
        Me.txt_EmpLName_2.RegularExpression = Nothing
        Me.txt_EmpLName_2.RegularExpressionErrorMessage = Nothing
        Me.txt_EmpLName_2.ShowMessage = True
        Me.txt_EmpLName_2.Size = New System.Drawing.Size(196, 22)
        Me.txt_EmpLName_2.TabIndex = 5
        '
        'txt_EmpFName
        '
        Me.txt_EmpFName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CMB_AUTOFORMAT_NONE
        Me.txt_EmpFName.CustomInputTypeString = Nothing
        Me.txt_EmpFName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EmpFName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EmpFName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EmpFName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM_INPUTMASK
        Me.txt_EmpFName.IsValidated = False
        Me.txt_EmpFName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EmpFName.Location = New System.Drawing.Point(189, 113)
        Me.txt_EmpFName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EmpFName.MandatoryField = False
        Me.txt_EmpFName.MaxLength = 50
        Me.txt_EmpFName.Name = "txt_EmpFName"
        Me.txt_EmpFName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.ZERO_PRECISION
        Me.txt_EmpFName.RegularExpression = Nothing
        Me.txt_EmpFName.RegularExpressionErrorMessage = Nothing
        Me.txt_EmpFName.ShowMessage = True
        Me.txt_EmpFName.Size = New System.Drawing.Size(197, 22)
        Me.txt_EmpFName.TabIndex = 4
        '
        'txt_EmpId
        '
        Me.txt_EmpId.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CMB_AUTOFORMAT_NONE
        Me.txt_EmpId.CustomInputTypeString = Nothing
        Me.txt_EmpId.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EmpId.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EmpId.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EmpId.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM_INPUTMASK
        Me.txt_EmpId.IsValidated = False
        Me.txt_EmpId.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EmpId.Location = New System.Drawing.Point(189, 61)
        Me.txt_EmpId.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EmpId.MandatoryField = False
        Me.txt_EmpId.MaxLength = 50
        Me.txt_EmpId.Name = "txt_EmpId"
        Me.txt_EmpId.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.ZERO_PRECISION
        Me.txt_EmpId.RegularExpression = Nothing
        Me.txt_EmpId.RegularExpressionErrorMessage = Nothing
        Me.txt_EmpId.ShowMessage = True
        Me.txt_EmpId.Size = New System.Drawing.Size(196, 22)
        Me.txt_EmpId.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(68, 220)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 14)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Grade"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(68, 306)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 14)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Employment"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Date of Birth"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(68, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Designation"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(68, 193)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 14)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Department"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(68, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "First Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(68, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Employee Code"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Last Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(68, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Branch/Location"
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.lbl_SelectedEmpLbl)
        Me.pnl_Header.Controls.Add(Me.lbl_SelectesEmp)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(959, 32)
        Me.pnl_Header.TabIndex = 6
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(129, 19)
        Me.lbl_Header.TabIndex = 92
        Me.lbl_Header.Text = "Employee Master"
        '
        'lbl_SelectedEmpLbl
        '
        Me.lbl_SelectedEmpLbl.AutoSize = True
        Me.lbl_SelectedEmpLbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SelectedEmpLbl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectedEmpLbl.ForeColor = System.Drawing.Color.White
        Me.lbl_SelectedEmpLbl.Location = New System.Drawing.Point(175, 8)
        Me.lbl_SelectedEmpLbl.Name = "lbl_SelectedEmpLbl"
        Me.lbl_SelectedEmpLbl.Size = New System.Drawing.Size(125, 16)
        Me.lbl_SelectedEmpLbl.TabIndex = 91
        Me.lbl_SelectedEmpLbl.Text = "Selected Employee :"
        Me.lbl_SelectedEmpLbl.Visible = False
        '
        'lbl_SelectesEmp
        '
        Me.lbl_SelectesEmp.AutoSize = True
        Me.lbl_SelectesEmp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SelectesEmp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectesEmp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_SelectesEmp.Location = New System.Drawing.Point(298, 8)
        Me.lbl_SelectesEmp.Name = "lbl_SelectesEmp"
        Me.lbl_SelectesEmp.Size = New System.Drawing.Size(66, 16)
        Me.lbl_SelectesEmp.TabIndex = 90
        Me.lbl_SelectesEmp.Text = "EmpName"
        Me.lbl_SelectesEmp.Visible = False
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
        Me.btn_Exit.Location = New System.Drawing.Point(877, 0)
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
        Me.btn_Save.Location = New System.Drawing.Point(795, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'Tb_Personal_Info
        '
        Me.Tb_Personal_Info.BackColor = System.Drawing.Color.Transparent
        Me.Tb_Personal_Info.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tb_Personal_Info.Controls.Add(Me.btn_ClearLogo)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_AutoShift)
        Me.Tb_Personal_Info.Controls.Add(Me.Label69)
        Me.Tb_Personal_Info.Controls.Add(Me.Label63)
        Me.Tb_Personal_Info.Controls.Add(Me.chk_EmpActive)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_OTApply)
        Me.Tb_Personal_Info.Controls.Add(Me.FlowLayoutPanelMenu4)
        Me.Tb_Personal_Info.Controls.Add(Me.chk_AllTabs)
        Me.Tb_Personal_Info.Controls.Add(Me.Label73)
        Me.Tb_Personal_Info.Controls.Add(Me.Label77)
        Me.Tb_Personal_Info.Controls.Add(Me.Label75)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Company)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_ShiftEmp)
        Me.Tb_Personal_Info.Controls.Add(Me.Label58)
        Me.Tb_Personal_Info.Controls.Add(Me.Label72)
        Me.Tb_Personal_Info.Controls.Add(Me.Label70)
        Me.Tb_Personal_Info.Controls.Add(Me.Label62)
        Me.Tb_Personal_Info.Controls.Add(Me.Label68)
        Me.Tb_Personal_Info.Controls.Add(Me.Label67)
        Me.Tb_Personal_Info.Controls.Add(Me.Label9)
        Me.Tb_Personal_Info.Controls.Add(Me.Label66)
        Me.Tb_Personal_Info.Controls.Add(Me.Label65)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_EmploymentType)
        Me.Tb_Personal_Info.Controls.Add(Me.Label64)
        Me.Tb_Personal_Info.Controls.Add(Me.LinkLbl_EMPImage)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Gender)
        Me.Tb_Personal_Info.Controls.Add(Me.Label24)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_MachineCode)
        Me.Tb_Personal_Info.Controls.Add(Me.Label7)
        Me.Tb_Personal_Info.Controls.Add(Me.Label1)
        Me.Tb_Personal_Info.Controls.Add(Me.Label2)
        Me.Tb_Personal_Info.Controls.Add(Me.Label3)
        Me.Tb_Personal_Info.Controls.Add(Me.Label4)
        Me.Tb_Personal_Info.Controls.Add(Me.Label5)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Grade)
        Me.Tb_Personal_Info.Controls.Add(Me.Label6)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Designation)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Department)
        Me.Tb_Personal_Info.Controls.Add(Me.ddl_Branch)
        Me.Tb_Personal_Info.Controls.Add(Me.Label10)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_CardNo)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_EmpId)
        Me.Tb_Personal_Info.Controls.Add(Me.Label54)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_EmpFName)
        Me.Tb_Personal_Info.Controls.Add(Me.txt_EmpLName_2)
        Me.Tb_Personal_Info.Controls.Add(Me.pic_EmpImage)
        Me.Tb_Personal_Info.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Personal_Info.Location = New System.Drawing.Point(4, 22)
        Me.Tb_Personal_Info.Name = "Tb_Personal_Info"
        Me.Tb_Personal_Info.Padding = New System.Windows.Forms.Padding(3)
        Me.Tb_Personal_Info.Size = New System.Drawing.Size(948, 476)
        Me.Tb_Personal_Info.TabIndex = 4
        Me.Tb_Personal_Info.Text = "Employee Information"
        Me.Tb_Personal_Info.ToolTipText = "Employee General Information"
        Me.Tb_Personal_Info.UseVisualStyleBackColor = True
        '
        'btn_ClearLogo
        '
        Me.btn_ClearLogo.BackColor = System.Drawing.Color.Transparent
        Me.btn_ClearLogo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearLogo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearLogo.ForeColor = System.Drawing.Color.White
        Me.btn_ClearLogo.Image = My.Resources.Resources.cross_script
        Me.btn_ClearLogo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearLogo.Location = New System.Drawing.Point(787, 102)
        Me.btn_ClearLogo.Name = "btn_ClearLogo"
        Me.btn_ClearLogo.Size = New System.Drawing.Size(23, 17)
        Me.btn_ClearLogo.TabIndex = 94
        Me.btn_ClearLogo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearLogo.UseVisualStyleBackColor = False
        '
        'ddl_AutoShift
        '
        Me.ddl_AutoShift.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_AutoShift.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_AutoShift.BindedControl = CType(resources.GetObject("ddl_AutoShift.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_AutoShift.BorderStyle = CustomComboBox.TipiBordi.HighlightBorder
        Me.ddl_AutoShift.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_AutoShift.ColumnNum = 1
        Me.ddl_AutoShift.ColumnWidth = "121"
        Me.ddl_AutoShift.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_AutoShift.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_AutoShift.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_AutoShift.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_AutoShift.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_AutoShift.DisplayMember = "Text"
        Me.ddl_AutoShift.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_AutoShift.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_AutoShift.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_AutoShift.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_AutoShift.DropDownStyle = CustomComboBox.CustomDropDownStyle.Full
        Me.ddl_AutoShift.DropDownWidth = 50
        Me.ddl_AutoShift.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_AutoShift.GridLineHorizontal = False
        Me.ddl_AutoShift.GridLineVertical = False
        Me.ddl_AutoShift.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_AutoShift.HighlightBorderOnMouseEvents = True
        Me.ddl_AutoShift.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_AutoShift.Location = New System.Drawing.Point(189, 355)
        Me.ddl_AutoShift.ManagingFastMouseMoving = True
        Me.ddl_AutoShift.ManagingFastMouseMovingInterval = 30
        Me.ddl_AutoShift.Name = "ddl_AutoShift"
        Me.ddl_AutoShift.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_AutoShift.SelectedItem = Nothing
        Me.ddl_AutoShift.SelectedValue = Nothing
        Me.ddl_AutoShift.Size = New System.Drawing.Size(56, 23)
        Me.ddl_AutoShift.TabIndex = 14
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(68, 361)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(73, 14)
        Me.Label69.TabIndex = 93
        Me.Label69.Text = "Auto Shift ?"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(68, 388)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(99, 14)
        Me.Label63.TabIndex = 91
        Me.Label63.Text = "Employee Status"
        Me.Label63.Visible = False
        '
        'chk_EmpActive
        '
        Me.chk_EmpActive.AutoSize = True
        Me.chk_EmpActive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_EmpActive.ForeColor = System.Drawing.Color.Black
        Me.chk_EmpActive.Location = New System.Drawing.Point(189, 388)
        Me.chk_EmpActive.Name = "chk_EmpActive"
        Me.chk_EmpActive.Size = New System.Drawing.Size(79, 18)
        Me.chk_EmpActive.TabIndex = 14
        Me.chk_EmpActive.Text = "Is Active"
        Me.chk_EmpActive.UseVisualStyleBackColor = True
        Me.chk_EmpActive.Visible = False
        '
        'ddl_OTApply
        '
        Me.ddl_OTApply.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_OTApply.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_OTApply.BindedControl = CType(resources.GetObject("ddl_OTApply.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_OTApply.BorderStyle = CustomComboBox.TipiBordi.HighlightBorder
        Me.ddl_OTApply.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_OTApply.ColumnNum = 1
        Me.ddl_OTApply.ColumnWidth = "121"
        Me.ddl_OTApply.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_OTApply.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_OTApply.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_OTApply.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_OTApply.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_OTApply.DisplayMember = "Text"
        Me.ddl_OTApply.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_OTApply.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_OTApply.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_OTApply.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_OTApply.DropDownStyle = CustomComboBox.CustomDropDownStyle.Full
        Me.ddl_OTApply.DropDownWidth = 50
        Me.ddl_OTApply.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_OTApply.GridLineHorizontal = False
        Me.ddl_OTApply.GridLineVertical = False
        Me.ddl_OTApply.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_OTApply.HighlightBorderOnMouseEvents = True
        Me.ddl_OTApply.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_OTApply.Location = New System.Drawing.Point(189, 329)
        Me.ddl_OTApply.ManagingFastMouseMoving = True
        Me.ddl_OTApply.ManagingFastMouseMovingInterval = 30
        Me.ddl_OTApply.Name = "ddl_OTApply"
        Me.ddl_OTApply.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_OTApply.SelectedItem = Nothing
        Me.ddl_OTApply.SelectedValue = Nothing
        Me.ddl_OTApply.Size = New System.Drawing.Size(56, 23)
        Me.ddl_OTApply.TabIndex = 13
        '
        'FlowLayoutPanelMenu4
        '
        Me.FlowLayoutPanelMenu4.Controls.Add(Me.pnl_GroupDtl)
        Me.FlowLayoutPanelMenu4.Controls.Add(Me.pnl_Date)
        Me.FlowLayoutPanelMenu4.Location = New System.Drawing.Point(389, 30)
        Me.FlowLayoutPanelMenu4.Name = "FlowLayoutPanelMenu4"
        Me.FlowLayoutPanelMenu4.Size = New System.Drawing.Size(289, 441)
        Me.FlowLayoutPanelMenu4.TabIndex = 14
        '
        'pnl_GroupDtl
        '
        Me.pnl_GroupDtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_GroupDtl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_GroupDtl.Controls.Add(Me.txt_ProbationPeriod)
        Me.pnl_GroupDtl.Controls.Add(Me.Label86)
        Me.pnl_GroupDtl.Controls.Add(Me.Label85)
        Me.pnl_GroupDtl.Controls.Add(Me.chk_GroupDtl)
        Me.pnl_GroupDtl.Controls.Add(Me.Label13)
        Me.pnl_GroupDtl.Controls.Add(Me.ddl_EmpGroup)
        Me.pnl_GroupDtl.Controls.Add(Me.ddl_ShiftGroup)
        Me.pnl_GroupDtl.Controls.Add(Me.Label21)
        Me.pnl_GroupDtl.Controls.Add(Me.ddl_HolidayGroup)
        Me.pnl_GroupDtl.Controls.Add(Me.Label20)
        Me.pnl_GroupDtl.Controls.Add(Me.Label56)
        Me.pnl_GroupDtl.Controls.Add(Me.ddl_WeeklyOff_I)
        Me.pnl_GroupDtl.Controls.Add(Me.ddl_WeeklyOff_II)
        Me.pnl_GroupDtl.Controls.Add(Me.Label57)
        Me.pnl_GroupDtl.Location = New System.Drawing.Point(3, 3)
        Me.pnl_GroupDtl.Name = "pnl_GroupDtl"
        Me.pnl_GroupDtl.Size = New System.Drawing.Size(282, 34)
        Me.pnl_GroupDtl.TabIndex = 0
        '
        'txt_ProbationPeriod
        '
        Me.txt_ProbationPeriod.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CMB_AUTOFORMAT_NONE
        Me.txt_ProbationPeriod.CustomInputTypeString = Nothing
        Me.txt_ProbationPeriod.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_ProbationPeriod.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_ProbationPeriod.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ProbationPeriod.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NUMERIC_ONLY
        Me.txt_ProbationPeriod.IsValidated = False
        Me.txt_ProbationPeriod.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ProbationPeriod.Location = New System.Drawing.Point(97, 110)
        Me.txt_ProbationPeriod.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ProbationPeriod.MandatoryField = False
        Me.txt_ProbationPeriod.MaxLength = 1
        Me.txt_ProbationPeriod.Name = "txt_ProbationPeriod"
        Me.txt_ProbationPeriod.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.ZERO_PRECISION
        Me.txt_ProbationPeriod.RegularExpression = Nothing
        Me.txt_ProbationPeriod.RegularExpressionErrorMessage = Nothing
        Me.txt_ProbationPeriod.ShowMessage = True
        Me.txt_ProbationPeriod.Size = New System.Drawing.Size(25, 22)
        Me.txt_ProbationPeriod.TabIndex = 104
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(122, 116)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(37, 13)
        Me.Label86.TabIndex = 103
        Me.Label86.Text = "Month"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(0, 116)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(97, 14)
        Me.Label85.TabIndex = 101
        Me.Label85.Text = "Probation Period"
        '
        'chk_GroupDtl
        '
        Me.chk_GroupDtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_GroupDtl.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_GroupDtl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_GroupDtl.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chk_GroupDtl.FlatAppearance.BorderSize = 0
        Me.chk_GroupDtl.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_GroupDtl.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_GroupDtl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_GroupDtl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_GroupDtl.ForeColor = System.Drawing.Color.White
        Me.chk_GroupDtl.Image = My.Resources.Resources.category
        Me.chk_GroupDtl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chk_GroupDtl.Location = New System.Drawing.Point(1, 2)
        Me.chk_GroupDtl.Name = "chk_GroupDtl"
        Me.chk_GroupDtl.Size = New System.Drawing.Size(278, 29)
        Me.chk_GroupDtl.TabIndex = 0
        Me.chk_GroupDtl.Text = "Group Details(+)"
        Me.chk_GroupDtl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_GroupDtl.UseVisualStyleBackColor = False
        '
        'ddl_EmpGroup
        '
        Me.ddl_EmpGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_EmpGroup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_EmpGroup.BindedControl = CType(resources.GetObject("ddl_EmpGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_EmpGroup.BorderStyle = CustomComboBox.TipiBordi.HighlightBorder
        Me.ddl_EmpGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_EmpGroup.ColumnNum = 1
        Me.ddl_EmpGroup.ColumnWidth = "121"
        Me.ddl_EmpGroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_EmpGroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_EmpGroup.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_EmpGroup.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.DisplayMember = "Text"
        Me.ddl_EmpGroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_EmpGroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_EmpGroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_EmpGroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_EmpGroup.DropDownWidth = 141
        Me.ddl_EmpGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_EmpGroup.GridLineHorizontal = False
        Me.ddl_EmpGroup.GridLineVertical = False
        Me.ddl_EmpGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_EmpGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_EmpGroup.Location = New System.Drawing.Point(97, 33)
        Me.ddl_EmpGroup.ManagingFastMouseMoving = True
        Me.ddl_EmpGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_EmpGroup.MaxLength = 100
        Me.ddl_EmpGroup.Name = "ddl_EmpGroup"
        Me.ddl_EmpGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.SelectedItem = Nothing
        Me.ddl_EmpGroup.SelectedValue = Nothing
        Me.ddl_EmpGroup.Size = New System.Drawing.Size(180, 23)
        Me.ddl_EmpGroup.TabIndex = 1
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(0, 140)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(84, 14)
        Me.Label56.TabIndex = 72
        Me.Label56.Text = "Weekly Off - I"
        '
        'ddl_WeeklyOff_I
        '
        Me.ddl_WeeklyOff_I.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_WeeklyOff_I.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_WeeklyOff_I.BindedControl = CType(resources.GetObject("ddl_WeeklyOff_I.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_WeeklyOff_I.BorderStyle = CustomComboBox.TipiBordi.HighlightBorder
        Me.ddl_WeeklyOff_I.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_WeeklyOff_I.ColumnNum = 1
        Me.ddl_WeeklyOff_I.ColumnWidth = "121"
        Me.ddl_WeeklyOff_I.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_WeeklyOff_I.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_WeeklyOff_I.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_WeeklyOff_I.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_I.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_I.DisplayMember = "Text"
        Me.ddl_WeeklyOff_I.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_WeeklyOff_I.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_WeeklyOff_I.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_WeeklyOff_I.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_I.DropDownStyle = CustomComboBox.CustomDropDownStyle.Full
        Me.ddl_WeeklyOff_I.DropDownWidth = 141
        Me.ddl_WeeklyOff_I.Enabled = False
        Me.ddl_WeeklyOff_I.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_WeeklyOff_I.GridLineHorizontal = False
        Me.ddl_WeeklyOff_I.GridLineVertical = False
        Me.ddl_WeeklyOff_I.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_WeeklyOff_I.HighlightBorderOnMouseEvents = True
        Me.ddl_WeeklyOff_I.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_WeeklyOff_I.Location = New System.Drawing.Point(97, 134)
        Me.ddl_WeeklyOff_I.ManagingFastMouseMoving = True
        Me.ddl_WeeklyOff_I.ManagingFastMouseMovingInterval = 30
        Me.ddl_WeeklyOff_I.MaxLength = 100
        Me.ddl_WeeklyOff_I.Name = "ddl_WeeklyOff_I"
        Me.ddl_WeeklyOff_I.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_I.SelectedItem = Nothing
        Me.ddl_WeeklyOff_I.SelectedValue = Nothing
        Me.ddl_WeeklyOff_I.Size = New System.Drawing.Size(180, 23)
        Me.ddl_WeeklyOff_I.TabIndex = 5
        '
        'ddl_WeeklyOff_II
        '
        Me.ddl_WeeklyOff_II.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_WeeklyOff_II.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_WeeklyOff_II.BindedControl = CType(resources.GetObject("ddl_WeeklyOff_II.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_WeeklyOff_II.BorderStyle = CustomComboBox.TipiBordi.HighlightBorder
        Me.ddl_WeeklyOff_II.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_WeeklyOff_II.ColumnNum = 1
        Me.ddl_WeeklyOff_II.ColumnWidth = "121"
        Me.ddl_WeeklyOff_II.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_WeeklyOff_II.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_WeeklyOff_II.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_WeeklyOff_II.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_II.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_II.DisplayMember = "Text"
        Me.ddl_WeeklyOff_II.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_WeeklyOff_II.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_WeeklyOff_II.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_WeeklyOff_II.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_II.DropDownStyle = CustomComboBox.CustomDropDownStyle.Full
        Me.ddl_WeeklyOff_II.DropDownWidth = 141
        Me.ddl_WeeklyOff_II.Enabled = False
        Me.ddl_WeeklyOff_II.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_WeeklyOff_II.GridLineHorizontal = False
        Me.ddl_WeeklyOff_II.GridLineVertical = False
        Me.ddl_WeeklyOff_II.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_WeeklyOff_II.HighlightBorderOnMouseEvents = True
        Me.ddl_WeeklyOff_II.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_WeeklyOff_II.Location = New System.Drawing.Point(97, 159)
        Me.ddl_WeeklyOff_II.ManagingFastMouseMoving = True
        Me.ddl_WeeklyOff_II.ManagingFastMouseMovingInterval = 30
        Me.ddl_WeeklyOff_II.MaxLength = 100
        Me.ddl_WeeklyOff_II.Name = "ddl_WeeklyOff_II"
        Me.ddl_WeeklyOff_II.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_WeeklyOff_II.SelectedItem = Nothing
        Me.ddl_WeeklyOff_II.SelectedValue = Nothing
        Me.ddl_WeeklyOff_II.Size = New System.Drawing.Size(180, 23)
        Me.ddl_WeeklyOff_II.TabIndex = 6
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(0, 163)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(88, 14)
        Me.Label57.TabIndex = 74
        Me.Label57.Text = "Weekly Off - II"
        '
        'pnl_Date
        '
        Me.pnl_Date.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_Date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Date.Controls.Add(Me.txt_ReasonResign)
        Me.pnl_Date.Controls.Add(Me.ddl_Rfl)
        Me.pnl_Date.Controls.Add(Me.Label88)
        Me.pnl_Date.Controls.Add(Me.chk_DateDetails)
        Me.pnl_Date.Controls.Add(Me.Label11)
        Me.pnl_Date.Controls.Add(Me.Label15)
        Me.pnl_Date.Controls.Add(Me.dtp_Retired)
        Me.pnl_Date.Controls.Add(Me.dtp_DOJ)
        Me.pnl_Date.Controls.Add(Me.Label12)
        Me.pnl_Date.Controls.Add(Me.dtp_DOB)
        Me.pnl_Date.Controls.Add(Me.Label8)
        Me.pnl_Date.Controls.Add(Me.dtp_DOC)
        Me.pnl_Date.Controls.Add(Me.Label14)
        Me.pnl_Date.Controls.Add(Me.dtp_Marriage)
        Me.pnl_Date.Controls.Add(Me.Label27)
        Me.pnl_Date.Controls.Add(Me.Label53)
        Me.pnl_Date.Controls.Add(Me.dtp_Left)
        Me.pnl_Date.Controls.Add(Me.dtp_ResignDate)
        Me.pnl_Date.Controls.Add(Me.Label52)
        Me.pnl_Date.Location = New System.Drawing.Point(3, 43)
        Me.pnl_Date.Name = "pnl_Date"
        Me.pnl_Date.Size = New System.Drawing.Size(282, 34)
        Me.pnl_Date.TabIndex = 1
        '
        'txt_ReasonResign
        '
        Me.txt_ReasonResign.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CMB_AUTOFORMAT_NONE
        Me.txt_ReasonResign.CustomInputTypeString = Nothing
        Me.txt_ReasonResign.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ReasonResign.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_ReasonResign.Enabled = False
        Me.txt_ReasonResign.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ReasonResign.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM_INPUTMASK
        Me.txt_ReasonResign.IsValidated = False
        Me.txt_ReasonResign.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ReasonResign.Location = New System.Drawing.Point(96, 236)
        Me.txt_ReasonResign.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ReasonResign.MandatoryField = False
        Me.txt_ReasonResign.MaxLength = 100
        Me.txt_ReasonResign.Name = "txt_ReasonResign"
        Me.txt_ReasonResign.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.ZERO_PRECISION
        Me.txt_ReasonResign.RegularExpression = Nothing
        Me.txt_ReasonResign.RegularExpressionErrorMessage = Nothing
        Me.txt_ReasonResign.ShowMessage = True
        Me.txt_ReasonResign.Size = New System.Drawing.Size(183, 22)
        Me.txt_ReasonResign.TabIndex = 9
        '
        'ddl_Rfl
        '
        Me.ddl_Rfl.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Rfl.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Rfl.BindedControl = CType(resources.GetObject("ddl_Rfl.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Rfl.BorderStyle = CustomComboBox.TipiBordi.HighlightBorder
        Me.ddl_Rfl.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Rfl.ColumnNum = 1
        Me.ddl_Rfl.ColumnWidth = "121"
        Me.ddl_Rfl.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Rfl.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Rfl.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Rfl.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Rfl.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Rfl.DisplayMember = "Text"
        Me.ddl_Rfl.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Rfl.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Rfl.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Rfl.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Rfl.DropDownStyle = CustomComboBox.CustomDropDownStyle.Full
        Me.ddl_Rfl.DropDownWidth = 141
        Me.ddl_Rfl.Enabled = False
        Me.ddl_Rfl.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Rfl.GridLineHorizontal = False
        Me.ddl_Rfl.GridLineVertical = False
        Me.ddl_Rfl.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Rfl.HighlightBorderOnMouseEvents = True
        Me.ddl_Rfl.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_Rfl.Location = New System.Drawing.Point(96, 210)
        Me.ddl_Rfl.ManagingFastMouseMoving = True
        Me.ddl_Rfl.ManagingFastMouseMovingInterval = 30
        Me.ddl_Rfl.MaxLength = 10
        Me.ddl_Rfl.Name = "ddl_Rfl"
        Me.ddl_Rfl.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Rfl.SelectedItem = Nothing
        Me.ddl_Rfl.SelectedValue = Nothing
        Me.ddl_Rfl.Size = New System.Drawing.Size(182, 23)
        Me.ddl_Rfl.TabIndex = 8
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(1, 242)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(91, 14)
        Me.Label88.TabIndex = 96
        Me.Label88.Text = "Resign Remarks"
        '
        'chk_DateDetails
        '
        Me.chk_DateDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_DateDetails.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_DateDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_DateDetails.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chk_DateDetails.FlatAppearance.BorderSize = 0
        Me.chk_DateDetails.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_DateDetails.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_DateDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_DateDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_DateDetails.ForeColor = System.Drawing.Color.White
        Me.chk_DateDetails.Image = My.Resources.Resources.roster
        Me.chk_DateDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chk_DateDetails.Location = New System.Drawing.Point(1, 2)
        Me.chk_DateDetails.Name = "chk_DateDetails"
        Me.chk_DateDetails.Size = New System.Drawing.Size(278, 29)
        Me.chk_DateDetails.TabIndex = 0
        Me.chk_DateDetails.Text = "Date Details(+)"
        Me.chk_DateDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_DateDetails.UseVisualStyleBackColor = False
        '
        'chk_AllTabs
        '
        Me.chk_AllTabs.AutoSize = True
        Me.chk_AllTabs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AllTabs.ForeColor = System.Drawing.Color.Green
        Me.chk_AllTabs.Location = New System.Drawing.Point(6, 448)
        Me.chk_AllTabs.Name = "chk_AllTabs"
        Me.chk_AllTabs.Size = New System.Drawing.Size(112, 18)
        Me.chk_AllTabs.TabIndex = 2
        Me.chk_AllTabs.Text = "Show All Tabs"
        Me.chk_AllTabs.UseVisualStyleBackColor = True
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Red
        Me.Label73.Location = New System.Drawing.Point(173, 11)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(15, 14)
        Me.Label73.TabIndex = 90
        Me.Label73.Text = "*"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Red
        Me.Label77.Location = New System.Drawing.Point(173, 251)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(15, 14)
        Me.Label77.TabIndex = 88
        Me.Label77.Text = "*"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(68, 10)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(57, 14)
        Me.Label75.TabIndex = 89
        Me.Label75.Text = "Company"
        '
        'ddl_Company
        '
        Me.ddl_Company.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Company.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Company.BindedControl = CType(resources.GetObject("ddl_Company.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Company.BorderStyle = CustomComboBox.TipiBordi.HighlightBorder
        Me.ddl_Company.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Company.ColumnNum = 3
        Me.ddl_Company.ColumnWidth = "188; 300;0"
        Me.ddl_Company.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Company.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Company.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Company.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Company.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Company.DisplayMember = "Text"
        Me.ddl_Company.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Company.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Company.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Company.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Company.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Company.DropDownWidth = 480
        Me.ddl_Company.GridLineColor = System.Drawing.Color.Black
        Me.ddl_Company.GridLineHorizontal = True
        Me.ddl_Company.GridLineVertical = True
        Me.ddl_Company.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Company.HighlightBorderOnMouseEvents = True
        Me.ddl_Company.LoadingType = CustomComboBox.CaricamentoCombo.None
        Me.ddl_Company.Location = New System.Drawing.Point(189, 7)
        Me.ddl_Company.ManagingFastMouseMoving = True
        Me.ddl_Company.ManagingFastMouseMovingInterval = 30
        Me.ddl_Company.MaxLength = 100
        Me.ddl_Company.Name = "ddl_Company"
        Me.ddl_Company.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Company.SelectedItem = Nothing
        Me.ddl_Company.SelectedValue = Nothing
    End Sub
End Class
