Partial Class Frm_ApplyRateToAlw
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ApplyRateToAlw))
        Me.btn_ApplyEmp = New System.Windows.Forms.Button()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.Lbl_Header = New System.Windows.Forms.Label()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.chk_AllTabs = New System.Windows.Forms.CheckBox()
        Me.TC_Filteration = New System.Windows.Forms.TabControl()
        Me.tp_Formula = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkRoundOff = New System.Windows.Forms.CheckBox()
        Me.ddl_Allowance = New CustomComboBox()
        Me.txt_Result = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_result = New System.Windows.Forms.Label()
        Me.btn_Validate = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_Formula = New System.Windows.Forms.TextBox()
        Me.lbl_fromula = New System.Windows.Forms.Label()
        Me.lbl_Allowance = New System.Windows.Forms.Label()
        Me.tp_Company = New System.Windows.Forms.TabPage()
        Me.chk_AllComp = New System.Windows.Forms.CheckBox()
        Me.Lbl_SearchComp = New System.Windows.Forms.Label()
        Me.btn_ClearComp = New System.Windows.Forms.Button()
        Me.txt_SearchComp = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_Company = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Department = New System.Windows.Forms.TabPage()
        Me.chk_AllDept = New System.Windows.Forms.CheckBox()
        Me.lbl_SearchDept = New System.Windows.Forms.Label()
        Me.btn_ClearDept = New System.Windows.Forms.Button()
        Me.txt_SearchDept = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_Department = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Designation = New System.Windows.Forms.TabPage()
        Me.chk_AllDesig = New System.Windows.Forms.CheckBox()
        Me.lbl_SearchDesg = New System.Windows.Forms.Label()
        Me.btn_ClearDesg = New System.Windows.Forms.Button()
        Me.txt_SearchDesg = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_Designation = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Shift = New System.Windows.Forms.TabPage()
        Me.chk_AllShift = New System.Windows.Forms.CheckBox()
        Me.chk_AllShiftGroup = New System.Windows.Forms.CheckBox()
        Me.btn_ClearShift = New System.Windows.Forms.Button()
        Me.txt_SearchShift = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_Shift = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.dgv_ShiftGroup = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.lbl_SearchShift = New System.Windows.Forms.Label()
        Me.btn_ClearShiftGroup = New System.Windows.Forms.Button()
        Me.txt_SearchShiftGroup = New CustomTextBox.CustomTextBox(Me.components)
        Me.tp_Grade = New System.Windows.Forms.TabPage()
        Me.chk_AllGrade = New System.Windows.Forms.CheckBox()
        Me.lbl_SearchGrade = New System.Windows.Forms.Label()
        Me.btn_ClearGrade = New System.Windows.Forms.Button()
        Me.txt_SearchGrade = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_Grade = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_EmpGroup = New System.Windows.Forms.TabPage()
        Me.chk_AllEmpGrp = New System.Windows.Forms.CheckBox()
        Me.lbl_SearchEmpGroup = New System.Windows.Forms.Label()
        Me.btn_ClearEmpGroup = New System.Windows.Forms.Button()
        Me.txt_SearchEmpGroup = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_EmpGroup = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_PayGrp = New System.Windows.Forms.TabPage()
        Me.lbl_SearchPayGrp = New System.Windows.Forms.Label()
        Me.btn_ClearPayGrp = New System.Windows.Forms.Button()
        Me.txt_SearchPayGrp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllPayGrp = New System.Windows.Forms.CheckBox()
        Me.dgv_PayGrp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Employee = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkAll_Emp = New System.Windows.Forms.CheckBox()
        Me.lblNoOfEmp = New System.Windows.Forms.Label()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_EmpList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.TC_Filteration.SuspendLayout()
        Me.tp_Formula.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tp_Company.SuspendLayout()
        CType(Me.dgv_Company, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Department.SuspendLayout()
        CType(Me.dgv_Department, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Designation.SuspendLayout()
        CType(Me.dgv_Designation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Shift.SuspendLayout()
        CType(Me.dgv_Shift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_ShiftGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Grade.SuspendLayout()
        CType(Me.dgv_Grade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_EmpGroup.SuspendLayout()
        CType(Me.dgv_EmpGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_PayGrp.SuspendLayout()
        CType(Me.dgv_PayGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Employee.SuspendLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_ApplyEmp
        '
        Me.btn_ApplyEmp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ApplyEmp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ApplyEmp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ApplyEmp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ApplyEmp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ApplyEmp.ForeColor = System.Drawing.Color.White
        Me.btn_ApplyEmp.Image = My.Resources.Resources.Save_icon
        Me.btn_ApplyEmp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ApplyEmp.Location = New System.Drawing.Point(625, 1)
        Me.btn_ApplyEmp.Name = "btn_ApplyEmp"
        Me.btn_ApplyEmp.Size = New System.Drawing.Size(155, 30)
        Me.btn_ApplyEmp.TabIndex = 0
        Me.btn_ApplyEmp.Text = "Apply to Employee"
        Me.btn_ApplyEmp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ApplyEmp.UseVisualStyleBackColor = False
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
        Me.btn_Exit.Location = New System.Drawing.Point(782, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(84, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'Lbl_Header
        '
        Me.Lbl_Header.AutoSize = True
        Me.Lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Header.ForeColor = System.Drawing.Color.White
        Me.Lbl_Header.Location = New System.Drawing.Point(5, 7)
        Me.Lbl_Header.Name = "Lbl_Header"
        Me.Lbl_Header.Size = New System.Drawing.Size(142, 19)
        Me.Lbl_Header.TabIndex = 12
        Me.Lbl_Header.Text = "Rate for Allowance"
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.chk_AllTabs)
        Me.pnl_Header.Controls.Add(Me.Lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_ApplyEmp)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(869, 34)
        Me.pnl_Header.TabIndex = 4
        '
        'chk_AllTabs
        '
        Me.chk_AllTabs.AutoSize = True
        Me.chk_AllTabs.Checked = True
        Me.chk_AllTabs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllTabs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AllTabs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chk_AllTabs.Location = New System.Drawing.Point(468, 8)
        Me.chk_AllTabs.Name = "chk_AllTabs"
        Me.chk_AllTabs.Size = New System.Drawing.Size(112, 18)
        Me.chk_AllTabs.TabIndex = 45
        Me.chk_AllTabs.Text = "Show All Tabs"
        Me.chk_AllTabs.UseVisualStyleBackColor = True
        '
        'TC_Filteration
        '
        Me.TC_Filteration.Controls.Add(Me.tp_Formula)
        Me.TC_Filteration.Controls.Add(Me.tp_Company)
        Me.TC_Filteration.Controls.Add(Me.tp_Department)
        Me.TC_Filteration.Controls.Add(Me.tp_Designation)
        Me.TC_Filteration.Controls.Add(Me.tp_Shift)
        Me.TC_Filteration.Controls.Add(Me.tp_Grade)
        Me.TC_Filteration.Controls.Add(Me.tp_EmpGroup)
        Me.TC_Filteration.Controls.Add(Me.tp_PayGrp)
        Me.TC_Filteration.Controls.Add(Me.tp_Employee)
        Me.TC_Filteration.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TC_Filteration.ItemSize = New System.Drawing.Size(107, 25)
        Me.TC_Filteration.Location = New System.Drawing.Point(2, 40)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(865, 461)
        Me.TC_Filteration.TabIndex = 45
        '
        'tp_Formula
        '
        Me.tp_Formula.BackColor = System.Drawing.SystemColors.Control
        Me.tp_Formula.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Formula.Controls.Add(Me.GroupBox1)
        Me.tp_Formula.Location = New System.Drawing.Point(4, 29)
        Me.tp_Formula.Name = "tp_Formula"
        Me.tp_Formula.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Formula.Size = New System.Drawing.Size(857, 428)
        Me.tp_Formula.TabIndex = 1
        Me.tp_Formula.Text = "    Formula   "
        Me.tp_Formula.ToolTipText = "Select Company"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkRoundOff)
        Me.GroupBox1.Controls.Add(Me.ddl_Allowance)
        Me.GroupBox1.Controls.Add(Me.txt_Result)
        Me.GroupBox1.Controls.Add(Me.lbl_result)
        Me.GroupBox1.Controls.Add(Me.btn_Validate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txt_Formula)
        Me.GroupBox1.Controls.Add(Me.lbl_fromula)
        Me.GroupBox1.Controls.Add(Me.lbl_Allowance)
        Me.GroupBox1.Location = New System.Drawing.Point(43, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(766, 258)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'chkRoundOff
        '
        Me.chkRoundOff.AutoSize = True
        Me.chkRoundOff.Checked = True
        Me.chkRoundOff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRoundOff.Location = New System.Drawing.Point(634, 172)
        Me.chkRoundOff.Name = "chkRoundOff"
        Me.chkRoundOff.Size = New System.Drawing.Size(82, 18)
        Me.chkRoundOff.TabIndex = 143
        Me.chkRoundOff.Text = "Round Off"
        Me.chkRoundOff.UseVisualStyleBackColor = True
        '
        'ddl_Allowance
        '
        Me.ddl_Allowance.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Allowance.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Allowance.BindedControl = CType(resources.GetObject("ddl_Allowance.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Allowance.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Allowance.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Allowance.ColumnNum = 4
        Me.ddl_Allowance.ColumnWidth = "200;0;130;90"
        Me.ddl_Allowance.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Allowance.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Allowance.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Allowance.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Allowance.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Allowance.DisplayMember = "Text"
        Me.ddl_Allowance.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Allowance.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Allowance.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Allowance.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Allowance.DropDownStyle = CustomComboBox.CustomDropDownStyle.Droppable
        Me.ddl_Allowance.DropDownWidth = 450
        Me.ddl_Allowance.GridLineColor = System.Drawing.Color.Black
        Me.ddl_Allowance.GridLineHorizontal = True
        Me.ddl_Allowance.GridLineVertical = True
        Me.ddl_Allowance.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Allowance.HighlightBorderOnMouseEvents = True
        Me.ddl_Allowance.LoadingType = CustomComboBox.CaricamentoCombo.ComboBox
        Me.ddl_Allowance.Location = New System.Drawing.Point(178, 55)
        Me.ddl_Allowance.ManagingFastMouseMoving = True
        Me.ddl_Allowance.ManagingFastMouseMovingInterval = 30
        Me.ddl_Allowance.MaxLength = 100
        Me.ddl_Allowance.Name = "ddl_Allowance"
        Me.ddl_Allowance.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Allowance.SelectedItem = Nothing
        Me.ddl_Allowance.SelectedValue = Nothing
        Me.ddl_Allowance.Size = New System.Drawing.Size(534, 23)
        Me.ddl_Allowance.TabIndex = 142
        '
        'txt_Result
        '
        Me.txt_Result.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_AUTOFORMAT
        Me.txt_Result.CustomInputTypeString = Nothing
        Me.txt_Result.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Result.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Result.Enabled = False
        Me.txt_Result.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Result.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.PERCENTAGE_NORANGE
        Me.txt_Result.IsValidated = False
        Me.txt_Result.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Result.Location = New System.Drawing.Point(178, 170)
        Me.txt_Result.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Result.MandatoryField = False
        Me.txt_Result.MaxLength = 8
        Me.txt_Result.Name = "txt_Result"
        Me.txt_Result.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.t_None
        Me.txt_Result.RegularExpression = Nothing
        Me.txt_Result.RegularExpressionErrorMessage = Nothing
        Me.txt_Result.ShowMessage = True
        Me.txt_Result.Size = New System.Drawing.Size(431, 22)
        Me.txt_Result.TabIndex = 141
        '
        'lbl_result
        '
        Me.lbl_result.AutoSize = True
        Me.lbl_result.Location = New System.Drawing.Point(55, 170)
        Me.lbl_result.Name = "lbl_result"
        Me.lbl_result.Size = New System.Drawing.Size(40, 14)
        Me.lbl_result.TabIndex = 140
        Me.lbl_result.Text = "Result"
        '
        'btn_Validate
        '
        Me.btn_Validate.Location = New System.Drawing.Point(387, 129)
        Me.btn_Validate.Name = "btn_Validate"
        Me.btn_Validate.Size = New System.Drawing.Size(120, 25)
        Me.btn_Validate.TabIndex = 139
        Me.btn_Validate.Text = "Validate"
        Me.btn_Validate.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(159, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 14)
        Me.Label2.TabIndex = 138
        Me.Label2.Text = "*"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(159, 96)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 14)
        Me.Label18.TabIndex = 137
        Me.Label18.Text = "*"
        '
        'txt_Formula
        '
        Me.txt_Formula.Location = New System.Drawing.Point(178, 93)
        Me.txt_Formula.Multiline = True
        Me.txt_Formula.Name = "txt_Formula"
        Me.txt_Formula.Size = New System.Drawing.Size(534, 24)
        Me.txt_Formula.TabIndex = 136
        '
        'lbl_fromula
        '
        Me.lbl_fromula.AutoSize = True
        Me.lbl_fromula.Location = New System.Drawing.Point(55, 93)
        Me.lbl_fromula.Name = "lbl_fromula"
        Me.lbl_fromula.Size = New System.Drawing.Size(49, 14)
        Me.lbl_fromula.TabIndex = 14
        Me.lbl_fromula.Text = "Formula"
        '
        'lbl_Allowance
        '
        Me.lbl_Allowance.AutoSize = True
        Me.lbl_Allowance.Location = New System.Drawing.Point(55, 58)
        Me.lbl_Allowance.Name = "lbl_Allowance"
        Me.lbl_Allowance.Size = New System.Drawing.Size(100, 14)
        Me.lbl_Allowance.TabIndex = 0
        Me.lbl_Allowance.Text = "Select Allowance"
        '
        'tp_Company
        '
        Me.tp_Company.BackColor = System.Drawing.Color.Black
        Me.tp_Company.Controls.Add(Me.chk_AllComp)
        Me.tp_Company.Controls.Add(Me.Lbl_SearchComp)
        Me.tp_Company.Controls.Add(Me.btn_ClearComp)
        Me.tp_Company.Controls.Add(Me.txt_SearchComp)
        Me.tp_Company.Controls.Add(Me.dgv_Company)
        Me.tp_Company.Location = New System.Drawing.Point(4, 29)
        Me.tp_Company.Name = "tp_Company"
        Me.tp_Company.Size = New System.Drawing.Size(857, 428)
        Me.tp_Company.TabIndex = 10
        Me.tp_Company.Text = "Company"
        '
        'chk_AllComp
        '
        Me.chk_AllComp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllComp.Checked = True
        Me.chk_AllComp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllComp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllComp.Location = New System.Drawing.Point(10, 40)
        Me.chk_AllComp.Name = "chk_AllComp"
        Me.chk_AllComp.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllComp.TabIndex = 37
        Me.chk_AllComp.UseVisualStyleBackColor = False
        '
        'Lbl_SearchComp
        '
        Me.Lbl_SearchComp.AutoSize = True
        Me.Lbl_SearchComp.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchComp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchComp.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchComp.Location = New System.Drawing.Point(227, 13)
        Me.Lbl_SearchComp.Name = "Lbl_SearchComp"
        Me.Lbl_SearchComp.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchComp.TabIndex = 36
        Me.Lbl_SearchComp.Text = "Search"
        Me.Lbl_SearchComp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearComp
        '
        Me.btn_ClearComp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearComp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearComp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearComp.ForeColor = System.Drawing.Color.White
        Me.btn_ClearComp.Image = My.Resources.Resources.cross_script
        Me.btn_ClearComp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearComp.Location = New System.Drawing.Point(8, 10)
        Me.btn_ClearComp.Name = "btn_ClearComp"
        Me.btn_ClearComp.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearComp.TabIndex = 35
        Me.btn_ClearComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearComp.UseVisualStyleBackColor = False
        '
        'txt_SearchComp
        '
        Me.txt_SearchComp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_AUTOFORMAT
        Me.txt_SearchComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchComp.CustomInputTypeString = Nothing
        Me.txt_SearchComp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchComp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchComp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchComp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumaric_CharsOnly
        Me.txt_SearchComp.IsValidated = False
        Me.txt_SearchComp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.Location = New System.Drawing.Point(40, 9)
        Me.txt_SearchComp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.MandatoryField = False
        Me.txt_SearchComp.MaxLength = 20
        Me.txt_SearchComp.Name = "txt_SearchComp"
        Me.txt_SearchComp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.t_None
        Me.txt_SearchComp.RegularExpression = Nothing
        Me.txt_SearchComp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchComp.ShowMessage = True
        Me.txt_SearchComp.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchComp.TabIndex = 34
        '
        'dgv_Company
        '
        Me.dgv_Company.AllowUserToAddRows = False
        Me.dgv_Company.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Company.GridDateFormat = Nothing
        Me.dgv_Company.Location = New System.Drawing.Point(0, 37)
        Me.dgv_Company.Name = "dgv_Company"
        Me.dgv_Company.RowHeadersVisible = False
        Me.dgv_Company.Size = New System.Drawing.Size(859, 391)
        Me.dgv_Company.TabIndex = 18
        '
        'tp_Department
        '
        Me.tp_Department.BackColor = System.Drawing.Color.Black
        Me.tp_Department.Controls.Add(Me.chk_AllDept)
        Me.tp_Department.Controls.Add(Me.lbl_SearchDept)
        Me.tp_Department.Controls.Add(Me.btn_ClearDept)
        Me.tp_Department.Controls.Add(Me.txt_SearchDept)
        Me.tp_Department.Controls.Add(Me.dgv_Department)
        Me.tp_Department.Location = New System.Drawing.Point(4, 29)
        Me.tp_Department.Name = "tp_Department"
        Me.tp_Department.Size = New System.Drawing.Size(857, 428)
        Me.tp_Department.TabIndex = 11
        Me.tp_Department.Text = "Department"
        '
        'chk_AllDept
        '
        Me.chk_AllDept.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllDept.Checked = True
        Me.chk_AllDept.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllDept.ForeColor = System.Drawing.Color.Black
        Me.chk_AllDept.Location = New System.Drawing.Point(13, 44)
        Me.chk_AllDept.Name = "chk_AllDept"
        Me.chk_AllDept.Size = New System.Drawing.Size(17, 15)
        Me.chk_AllDept.TabIndex = 40
        Me.chk_AllDept.UseVisualStyleBackColor = False
        '
        'lbl_SearchDept
        '
        Me.lbl_SearchDept.AutoSize = True
        Me.lbl_SearchDept.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchDept.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchDept.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchDept.Location = New System.Drawing.Point(223, 12)
        Me.lbl_SearchDept.Name = "lbl_SearchDept"
        Me.lbl_SearchDept.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchDept.TabIndex = 39
        Me.lbl_SearchDept.Text = "Search"
        Me.lbl_SearchDept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearDept
        '
        Me.btn_ClearDept.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearDept.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearDept.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearDept.ForeColor = System.Drawing.Color.White
        Me.btn_ClearDept.Image = My.Resources.Resources.cross_script
        Me.btn_ClearDept.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearDept.Location = New System.Drawing.Point(3, 9)
        Me.btn_ClearDept.Name = "btn_ClearDept"
        Me.btn_ClearDept.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearDept.TabIndex = 38
        Me.btn_ClearDept.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearDept.UseVisualStyleBackColor = False
        '
        'txt_SearchDept
        '
        Me.txt_SearchDept.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_AUTOFORMAT
        Me.txt_SearchDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDept.CustomInputTypeString = Nothing
        Me.txt_SearchDept.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDept.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDept.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDept.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumaric_CharsOnly
        Me.txt_SearchDept.IsValidated = False
        Me.txt_SearchDept.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.Location = New System.Drawing.Point(35, 8)
        Me.txt_SearchDept.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.MandatoryField = False
        Me.txt_SearchDept.MaxLength = 20
        Me.txt_SearchDept.Name = "txt_SearchDept"
        Me.txt_SearchDept.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.t_None
        Me.txt_SearchDept.RegularExpression = Nothing
        Me.txt_SearchDept.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchDept.ShowMessage = True
        Me.txt_SearchDept.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchDept.TabIndex = 37
        '
        'dgv_Department
        '
        Me.dgv_Department.AllowUserToAddRows = False
        Me.dgv_Department.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Department.GridDateFormat = Nothing
        Me.dgv_Department.Location = New System.Drawing.Point(0, 37)
        Me.dgv_Department.Name = "dgv_Department"
        Me.dgv_Department.RowHeadersVisible = False
        Me.dgv_Department.Size = New System.Drawing.Size(861, 391)
        Me.dgv_Department.TabIndex = 17
        '
        'tp_Designation
        '
        Me.tp_Designation.BackColor = System.Drawing.Color.Black
        Me.tp_Designation.Controls.Add(Me.chk_AllDesig)
        Me.tp_Designation.Controls.Add(Me.lbl_SearchDesg)
        Me.tp_Designation.Controls.Add(Me.btn_ClearDesg)
        Me.tp_Designation.Controls.Add(Me.txt_SearchDesg)
        Me.tp_Designation.Controls.Add(Me.dgv_Designation)
        Me.tp_Designation.Location = New System.Drawing.Point(4, 29)
        Me.tp_Designation.Name = "tp_Designation"
        Me.tp_Designation.Size = New System.Drawing.Size(857, 428)
        Me.tp_Designation.TabIndex = 15
        Me.tp_Designation.Text = "Designation"
        '
        'chk_AllDesig
        '
        Me.chk_AllDesig.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllDesig.Checked = True
        Me.chk_AllDesig.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllDesig.ForeColor = System.Drawing.Color.Black
        Me.chk_AllDesig.Location = New System.Drawing.Point(13, 42)
        Me.chk_AllDesig.Name = "chk_AllDesig"
        Me.chk_AllDesig.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllDesig.TabIndex = 40
        Me.chk_AllDesig.UseVisualStyleBackColor = False
        '
        'lbl_SearchDesg
        '
        Me.lbl_SearchDesg.AutoSize = True
        Me.lbl_SearchDesg.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchDesg.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchDesg.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchDesg.Location = New System.Drawing.Point(219, 12)
        Me.lbl_SearchDesg.Name = "lbl_SearchDesg"
        Me.lbl_SearchDesg.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchDesg.TabIndex = 39
        Me.lbl_SearchDesg.Text = "Search"
        Me.lbl_SearchDesg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearDesg
        '
        Me.btn_ClearDesg.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearDesg.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearDesg.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearDesg.ForeColor = System.Drawing.Color.White
        Me.btn_ClearDesg.Image = My.Resources.Resources.cross_script
        Me.btn_ClearDesg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearDesg.Location = New System.Drawing.Point(0, 9)
        Me.btn_ClearDesg.Name = "btn_ClearDesg"
        Me.btn_ClearDesg.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearDesg.TabIndex = 38
        Me.btn_ClearDesg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearDesg.UseVisualStyleBackColor = False
        '
        'txt_SearchDesg
        '
        Me.txt_SearchDesg.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_AUTOFORMAT
        Me.txt_SearchDesg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDesg.CustomInputTypeString = Nothing
        Me.txt_SearchDesg.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDesg.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDesg.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesg.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDesg.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumaric_CharsOnly
        Me.txt_SearchDesg.IsValidated = False
        Me.txt_SearchDesg.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesg.Location = New System.Drawing.Point(31, 8)
        Me.txt_SearchDesg.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDesg.MandatoryField = False
        Me.txt_SearchDesg.MaxLength = 20
        Me.txt_SearchDesg.Name = "txt_SearchDesg"
        Me.txt_SearchDesg.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.t_None
        Me.txt_SearchDesg.RegularExpression = Nothing
        Me.txt_SearchDesg.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchDesg.ShowMessage = True
        Me.txt_SearchDesg.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchDesg.TabIndex = 37
        '
        'dgv_Designation
        '
        Me.dgv_Designation.AllowUserToAddRows = False
        Me.dgv_Designation.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Designation.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Designation.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Designation.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Designation.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Designation.GridDateFormat = Nothing
        Me.dgv_Designation.Location = New System.Drawing.Point(0, 37)
        Me.dgv_Designation.Name = "dgv_Designation"
        Me.dgv_Designation.RowHeadersVisible = False
        Me.dgv_Designation.Size = New System.Drawing.Size(861, 391)
        Me.dgv_Designation.TabIndex = 18
        '
        'tp_Shift
        '
        Me.tp_Shift.BackColor = System.Drawing.Color.Black
        Me.tp_Shift.Controls.Add(Me.chk_AllShift)
        Me.tp_Shift.Controls.Add(Me.chk_AllShiftGroup)
        Me.tp_Shift.Controls.Add(Me.btn_ClearShift)
        Me.tp_Shift.Controls.Add(Me.txt_SearchShift)
        Me.tp_Shift.Controls.Add(Me.dgv_Shift)
        Me.tp_Shift.Controls.Add(Me.dgv_ShiftGroup)
        Me.tp_Shift.Controls.Add(Me.lbl_SearchShift)
        Me.tp_Shift.Controls.Add(Me.btn_ClearShiftGroup)
        Me.tp_Shift.Controls.Add(Me.txt_SearchShiftGroup)
        Me.tp_Shift.Location = New System.Drawing.Point(4, 29)
        Me.tp_Shift.Name = "tp_Shift"
        Me.tp_Shift.Size = New System.Drawing.Size(857, 428)
        Me.tp_Shift.TabIndex = 12
        Me.tp_Shift.Text = "  Shift   "
        '
        'chk_AllShift
        '
        Me.chk_AllShift.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShift.Checked = True
        Me.chk_AllShift.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShift.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShift.Location = New System.Drawing.Point(379, 43)
        Me.chk_AllShift.Name = "chk_AllShift"
        Me.chk_AllShift.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllShift.TabIndex = 46
        Me.chk_AllShift.UseVisualStyleBackColor = False
        '
        'chk_AllShiftGroup
        '
        Me.chk_AllShiftGroup.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShiftGroup.Checked = True
        Me.chk_AllShiftGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShiftGroup.Location = New System.Drawing.Point(13, 42)
        Me.chk_AllShiftGroup.Name = "chk_AllShiftGroup"
        Me.chk_AllShiftGroup.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllShiftGroup.TabIndex = 45
        Me.chk_AllShiftGroup.UseVisualStyleBackColor = False
        '
        'btn_ClearShift
        '
        Me.btn_ClearShift.BackColor = System.Drawing.Color.Transparent
        Me.btn_ClearShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearShift.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearShift.ForeColor = System.Drawing.Color.White
        Me.btn_ClearShift.Image = My.Resources.Resources.cross_script
        Me.btn_ClearShift.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearShift.Location = New System.Drawing.Point(383, 10)
        Me.btn_ClearShift.Name = "btn_ClearShift"
        Me.btn_ClearShift.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearShift.TabIndex = 44
        Me.btn_ClearShift.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShift.UseVisualStyleBackColor = False
        '
        'txt_SearchShift
        '
        Me.txt_SearchShift.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_AUTOFORMAT
        Me.txt_SearchShift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShift.CustomInputTypeString = Nothing
        Me.txt_SearchShift.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShift.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShift.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShift.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumaric_CharsOnly
        Me.txt_SearchShift.IsValidated = False
        Me.txt_SearchShift.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.Location = New System.Drawing.Point(414, 9)
        Me.txt_SearchShift.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.MandatoryField = False
        Me.txt_SearchShift.MaxLength = 20
        Me.txt_SearchShift.Name = "txt_SearchShift"
        Me.txt_SearchShift.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.t_None
        Me.txt_SearchShift.RegularExpression = Nothing
        Me.txt_SearchShift.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShift.ShowMessage = True
        Me.txt_SearchShift.Size = New System.Drawing.Size(169, 22)
        Me.txt_SearchShift.TabIndex = 43
        '
        'dgv_Shift
        '
        Me.dgv_Shift.AllowUserToAddRows = False
        Me.dgv_Shift.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Shift.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Shift.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Shift.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Shift.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Shift.GridDateFormat = Nothing
        Me.dgv_Shift.Location = New System.Drawing.Point(367, 39)
        Me.dgv_Shift.Name = "dgv_Shift"
        Me.dgv_Shift.RowHeadersVisible = False
        Me.dgv_Shift.Size = New System.Drawing.Size(490, 389)
        Me.dgv_Shift.TabIndex = 41
        '
        'dgv_ShiftGroup
        '
        Me.dgv_ShiftGroup.AllowUserToAddRows = False
        Me.dgv_ShiftGroup.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ShiftGroup.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ShiftGroup.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_ShiftGroup.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_ShiftGroup.CellForeColor = System.Drawing.Color.Black
        Me.dgv_ShiftGroup.GridDateFormat = Nothing
        Me.dgv_ShiftGroup.Location = New System.Drawing.Point(0, 39)
        Me.dgv_ShiftGroup.Name = "dgv_ShiftGroup"
        Me.dgv_ShiftGroup.RowHeadersVisible = False
        Me.dgv_ShiftGroup.Size = New System.Drawing.Size(369, 389)
        Me.dgv_ShiftGroup.TabIndex = 40
        '
        'lbl_SearchShift
        '
        Me.lbl_SearchShift.AutoSize = True
        Me.lbl_SearchShift.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchShift.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchShift.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchShift.Location = New System.Drawing.Point(219, 12)
        Me.lbl_SearchShift.Name = "lbl_SearchShift"
        Me.lbl_SearchShift.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchShift.TabIndex = 39
        Me.lbl_SearchShift.Text = "Search"
        Me.lbl_SearchShift.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearShiftGroup
        '
        Me.btn_ClearShiftGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearShiftGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearShiftGroup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearShiftGroup.ForeColor = System.Drawing.Color.White
        Me.btn_ClearShiftGroup.Image = My.Resources.Resources.cross_script
        Me.btn_ClearShiftGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearShiftGroup.Location = New System.Drawing.Point(3, 9)
        Me.btn_ClearShiftGroup.Name = "btn_ClearShiftGroup"
        Me.btn_ClearShiftGroup.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearShiftGroup.TabIndex = 38
        Me.btn_ClearShiftGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShiftGroup.UseVisualStyleBackColor = False
        '
        'txt_SearchShiftGroup
        '
        Me.txt_SearchShiftGroup.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_AUTOFORMAT
        Me.txt_SearchShiftGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShiftGroup.CustomInputTypeString = Nothing
        Me.txt_SearchShiftGroup.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShiftGroup.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShiftGroup.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShiftGroup.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumaric_CharsOnly
        Me.txt_SearchShiftGroup.IsValidated = False
        Me.txt_SearchShiftGroup.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.Location = New System.Drawing.Point(35, 8)
        Me.txt_SearchShiftGroup.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.MandatoryField = False
        Me.txt_SearchShiftGroup.MaxLength = 20
        Me.txt_SearchShiftGroup.Name = "txt_SearchShiftGroup"
        Me.txt_SearchShiftGroup.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.t_None
        Me.txt_SearchShiftGroup.RegularExpression = Nothing
        Me.txt_SearchShiftGroup.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShiftGroup.ShowMessage = True
        Me.txt_SearchShiftGroup.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchShiftGroup.TabIndex = 37
        '
        'tp_Grade
        '
        Me.tp_Grade.BackColor = System.Drawing.Color.Black
        Me.tp_Grade.Controls.Add(Me.chk_AllGrade)
        Me.tp_Grade.Controls.Add(Me.lbl_SearchGrade)
        Me.tp_Grade.Controls.Add(Me.btn_ClearGrade)
        Me.tp_Grade.Controls.Add(Me.txt_SearchGrade)
        Me.tp_Grade.Controls.Add(Me.dgv_Grade)
        Me.tp_Grade.Location = New System.Drawing.Point(4, 29)
        Me.tp_Grade.Name = "tp_Grade"
        Me.tp_Grade.Size = New System.Drawing.Size(857, 428)
        Me.tp_Grade.TabIndex = 13
        Me.tp_Grade.Text = "   Grade   "
        '
        'chk_AllGrade
        '
        Me.chk_AllGrade.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllGrade.Checked = True
        Me.chk_AllGrade.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllGrade.ForeColor = System.Drawing.Color.Black
        Me.chk_AllGrade.Location = New System.Drawing.Point(12, 41)
        Me.chk_AllGrade.Name = "chk_AllGrade"
        Me.chk_AllGrade.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllGrade.TabIndex = 40
        Me.chk_AllGrade.UseVisualStyleBackColor = False
        '
        'lbl_SearchGrade
        '
        Me.lbl_SearchGrade.AutoSize = True
        Me.lbl_SearchGrade.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchGrade.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchGrade.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchGrade.Location = New System.Drawing.Point(219, 12)
        Me.lbl_SearchGrade.Name = "lbl_SearchGrade"
        Me.lbl_SearchGrade.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchGrade.TabIndex = 39
        Me.lbl_SearchGrade.Text = "Search"
        Me.lbl_SearchGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearGrade
        '
        Me.btn_ClearGrade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearGrade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearGrade.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearGrade.ForeColor = System.Drawing.Color.White
        Me.btn_ClearGrade.Image = My.Resources.Resources.cross_script
        Me.btn_ClearGrade.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearGrade.Location = New System.Drawing.Point(0, 9)
        Me.btn_ClearGrade.Name = "btn_ClearGrade"
        Me.btn_ClearGrade.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearGrade.TabIndex = 38
        Me.btn_ClearGrade.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearGrade.UseVisualStyleBackColor = False
        '
        'txt_SearchGrade
        '
        Me.txt_SearchGrade.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_AUTOFORMAT
        Me.txt_SearchGrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchGrade.CustomInputTypeString = Nothing
        Me.txt_SearchGrade.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchGrade.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchGrade.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchGrade.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumaric_CharsOnly
        Me.txt_SearchGrade.IsValidated = False
        Me.txt_SearchGrade.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.Location = New System.Drawing.Point(31, 8)
        Me.txt_SearchGrade.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.MandatoryField = False
        Me.txt_SearchGrade.MaxLength = 20
        Me.txt_SearchGrade.Name = "txt_SearchGrade"
        Me.txt_SearchGrade.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.t_None
        Me.txt_SearchGrade.RegularExpression = Nothing
        Me.txt_SearchGrade.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchGrade.ShowMessage = True
        Me.txt_SearchGrade.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchGrade.TabIndex = 37
        '
        'dgv_Grade
        '
        Me.dgv_Grade.AllowUserToAddRows = False
        Me.dgv_Grade.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Grade.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Grade.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Grade.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Grade.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Grade.GridDateFormat = Nothing
        Me.dgv_Grade.Location = New System.Drawing.Point(0, 37)
        Me.dgv_Grade.Name = "dgv_Grade"
        Me.dgv_Grade.RowHeadersVisible = False
        Me.dgv_Grade.Size = New System.Drawing.Size(857, 391)
        Me.dgv_Grade.TabIndex = 18
        '
        'tp_EmpGroup
        '
        Me.tp_EmpGroup.BackColor = System.Drawing.Color.Black
        Me.tp_EmpGroup.Controls.Add(Me.chk_AllEmpGrp)
        Me.tp_EmpGroup.Controls.Add(Me.lbl_SearchEmpGroup)
        Me.tp_EmpGroup.Controls.Add(Me.btn_ClearEmpGroup)
        Me.tp_EmpGroup.Controls.Add(Me.txt_SearchEmpGroup)
        Me.tp_EmpGroup.Controls.Add(Me.dgv_EmpGroup)
        Me.tp_EmpGroup.Location = New System.Drawing.Point(4, 29)
        Me.tp_EmpGroup.Name = "tp_EmpGroup"
        Me.tp_EmpGroup.Size = New System.Drawing.Size(857, 428)
        Me.tp_EmpGroup.TabIndex = 14
        Me.tp_EmpGroup.Text = "Emp Group"
        '
        'chk_AllEmpGrp
        '
        Me.chk_AllEmpGrp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmpGrp.Checked = True
        Me.chk_AllEmpGrp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmpGrp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmpGrp.Location = New System.Drawing.Point(13, 38)
        Me.chk_AllEmpGrp.Name = "chk_AllEmpGrp"
        Me.chk_AllEmpGrp.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllEmpGrp.TabIndex = 41
        Me.chk_AllEmpGrp.UseVisualStyleBackColor = False
        '
        'lbl_SearchEmpGroup
        '
        Me.lbl_SearchEmpGroup.AutoSize = True
        Me.lbl_SearchEmpGroup.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchEmpGroup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchEmpGroup.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchEmpGroup.Location = New System.Drawing.Point(223, 10)
        Me.lbl_SearchEmpGroup.Name = "lbl_SearchEmpGroup"
        Me.lbl_SearchEmpGroup.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchEmpGroup.TabIndex = 39
        Me.lbl_SearchEmpGroup.Text = "Search"
        Me.lbl_SearchEmpGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearEmpGroup
        '
        Me.btn_ClearEmpGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearEmpGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearEmpGroup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearEmpGroup.ForeColor = System.Drawing.Color.White
        Me.btn_ClearEmpGroup.Image = My.Resources.Resources.cross_script
        Me.btn_ClearEmpGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearEmpGroup.Location = New System.Drawing.Point(3, 6)
        Me.btn_ClearEmpGroup.Name = "btn_ClearEmpGroup"
        Me.btn_ClearEmpGroup.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearEmpGroup.TabIndex = 38
        Me.btn_ClearEmpGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearEmpGroup.UseVisualStyleBackColor = False
        '
        'txt_SearchEmpGroup
        '
        Me.txt_SearchEmpGroup.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_AUTOFORMAT
        Me.txt_SearchEmpGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchEmpGroup.CustomInputTypeString = Nothing
        Me.txt_SearchEmpGroup.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchEmpGroup.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchEmpGroup.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGroup.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchEmpGroup.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumaric_CharsOnly
        Me.txt_SearchEmpGroup.IsValidated = False
        Me.txt_SearchEmpGroup.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGroup.Location = New System.Drawing.Point(35, 5)
        Me.txt_SearchEmpGroup.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGroup.MandatoryField = False
        Me.txt_SearchEmpGroup.MaxLength = 20
        Me.txt_SearchEmpGroup.Name = "txt_SearchEmpGroup"
        Me.txt_SearchEmpGroup.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.t_None
        Me.txt_SearchEmpGroup.RegularExpression = Nothing
        Me.txt_SearchEmpGroup.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchEmpGroup.ShowMessage = True
        Me.txt_SearchEmpGroup.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchEmpGroup.TabIndex = 37
        '
        'dgv_EmpGroup
        '
        Me.dgv_EmpGroup.AllowUserToAddRows = False
        Me.dgv_EmpGroup.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpGroup.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpGroup.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_EmpGroup.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_EmpGroup.CellForeColor = System.Drawing.Color.Black
        Me.dgv_EmpGroup.GridDateFormat = Nothing
        Me.dgv_EmpGroup.Location = New System.Drawing.Point(0, 33)
        Me.dgv_EmpGroup.Name = "dgv_EmpGroup"
        Me.dgv_EmpGroup.RowHeadersVisible = False
        Me.dgv_EmpGroup.Size = New System.Drawing.Size(859, 396)
        Me.dgv_EmpGroup.TabIndex = 18
        '
        'tp_PayGrp
        '
        Me.tp_PayGrp.BackColor = System.Drawing.Color.Black
        Me.tp_PayGrp.Controls.Add(Me.lbl_SearchPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.btn_ClearPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.txt_SearchPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.chk_AllPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.dgv_PayGrp)
        Me.tp_PayGrp.Location = New System.Drawing.Point(4, 29)
        Me.tp_PayGrp.Name = "tp_PayGrp"
        Me.tp_PayGrp.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_PayGrp.Size = New System.Drawing.Size(857, 428)
        Me.tp_PayGrp.TabIndex = 9
        Me.tp_PayGrp.Text = " Pay Group   "
        Me.tp_PayGrp.ToolTipText = "Select Pay Group"
        '
        'lbl_SearchPayGrp
        '
        Me.lbl_SearchPayGrp.AutoSize = True
        Me.lbl_SearchPayGrp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchPayGrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchPayGrp.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchPayGrp.Location = New System.Drawing.Point(224, 10)
        Me.lbl_SearchPayGrp.Name = "lbl_SearchPayGrp"
        Me.lbl_SearchPayGrp.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchPayGrp.TabIndex = 48
        Me.lbl_SearchPayGrp.Text = "Search"
        Me.lbl_SearchPayGrp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearPayGrp
        '
        Me.btn_ClearPayGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearPayGrp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearPayGrp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearPayGrp.ForeColor = System.Drawing.Color.White
        Me.btn_ClearPayGrp.Image = My.Resources.Resources.cross_script
        Me.btn_ClearPayGrp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearPayGrp.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearPayGrp.Name = "btn_ClearPayGrp"
        Me.btn_ClearPayGrp.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearPayGrp.TabIndex = 47
        Me.btn_ClearPayGrp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearPayGrp.UseVisualStyleBackColor = False
        '
        'txt_SearchPayGrp
        '
        Me.txt_SearchPayGrp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_AUTOFORMAT
        Me.txt_SearchPayGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchPayGrp.CustomInputTypeString = Nothing
        Me.txt_SearchPayGrp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchPayGrp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchPayGrp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchPayGrp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumaric_CharsOnly
        Me.txt_SearchPayGrp.IsValidated = False
        Me.txt_SearchPayGrp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.Location = New System.Drawing.Point(34, 5)
        Me.txt_SearchPayGrp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.MandatoryField = False
        Me.txt_SearchPayGrp.MaxLength = 20
        Me.txt_SearchPayGrp.Name = "txt_SearchPayGrp"
        Me.txt_SearchPayGrp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.t_None
        Me.txt_SearchPayGrp.RegularExpression = Nothing
        Me.txt_SearchPayGrp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchPayGrp.ShowMessage = True
        Me.txt_SearchPayGrp.Size = New System.Drawing.Size(184, 22)
        Me.txt_SearchPayGrp.TabIndex = 46
        '
        'chk_AllPayGrp
        '
        Me.chk_AllPayGrp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllPayGrp.Checked = True
        Me.chk_AllPayGrp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllPayGrp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllPayGrp.Location = New System.Drawing.Point(13, 39)
        Me.chk_AllPayGrp.Name = "chk_AllPayGrp"
        Me.chk_AllPayGrp.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllPayGrp.TabIndex = 45
        Me.chk_AllPayGrp.UseVisualStyleBackColor = False
        '
        'dgv_PayGrp
        '
        Me.dgv_PayGrp.AllowUserToAddRows = False
        Me.dgv_PayGrp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellForeColor = System.Drawing.Color.Black
        Me.dgv_PayGrp.GridDateFormat = Nothing
        Me.dgv_PayGrp.Location = New System.Drawing.Point(0, 33)
        Me.dgv_PayGrp.Name = "dgv_PayGrp"
        Me.dgv_PayGrp.RowHeadersVisible = False
        Me.dgv_PayGrp.Size = New System.Drawing.Size(861, 396)
        Me.dgv_PayGrp.TabIndex = 44
        '
        'tp_Employee
        '
        Me.tp_Employee.BackColor = System.Drawing.Color.Black
        Me.tp_Employee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Employee.Controls.Add(Me.Label1)
        Me.tp_Employee.Controls.Add(Me.chkAll_Emp)
        Me.tp_Employee.Controls.Add(Me.lblNoOfEmp)
        Me.tp_Employee.Controls.Add(Me.lbl_Search)
        Me.tp_Employee.Controls.Add(Me.btn_Clear)
        Me.tp_Employee.Controls.Add(Me.txt_Search)
        Me.tp_Employee.Controls.Add(Me.dgv_EmpList)
        Me.tp_Employee.Location = New System.Drawing.Point(4, 29)
        Me.tp_Employee.Name = "tp_Employee"
        Me.tp_Employee.Size = New System.Drawing.Size(857, 428)
        Me.tp_Employee.TabIndex = 7
        Me.tp_Employee.Text = " Employee        "
        Me.tp_Employee.ToolTipText = "Select Employee"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(630, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 14)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "No. of Employee :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAll_Emp
        '
        Me.chkAll_Emp.BackColor = System.Drawing.SystemColors.Control
        Me.chkAll_Emp.Checked = True
        Me.chkAll_Emp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll_Emp.ForeColor = System.Drawing.Color.Black
        Me.chkAll_Emp.Location = New System.Drawing.Point(8, 38)
        Me.chkAll_Emp.Name = "chkAll_Emp"
        Me.chkAll_Emp.Size = New System.Drawing.Size(17, 19)
        Me.chkAll_Emp.TabIndex = 46
        Me.chkAll_Emp.UseVisualStyleBackColor = False
        '
        'lblNoOfEmp
        '
        Me.lblNoOfEmp.AutoSize = True
        Me.lblNoOfEmp.BackColor = System.Drawing.Color.Transparent
        Me.lblNoOfEmp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOfEmp.ForeColor = System.Drawing.Color.White
        Me.lblNoOfEmp.Location = New System.Drawing.Point(739, 10)
        Me.lblNoOfEmp.Name = "lblNoOfEmp"
        Me.lblNoOfEmp.Size = New System.Drawing.Size(58, 14)
        Me.lblNoOfEmp.TabIndex = 28
        Me.lblNoOfEmp.Text = "Tot_Emp"
        Me.lblNoOfEmp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(211, 10)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(44, 14)
        Me.lbl_Search.TabIndex = 27
        Me.lbl_Search.Text = "Search"
        Me.lbl_Search.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(2, 6)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(30, 22)
        Me.btn_Clear.TabIndex = 25
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE_AUTOFORMAT
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumaric_CharsOnly
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(34, 5)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.t_None
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(173, 22)
        Me.txt_Search.TabIndex = 24
        '
        'dgv_EmpList
        '
        Me.dgv_EmpList.AllowUserToAddRows = False
        Me.dgv_EmpList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_EmpList.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpList.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpList.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_EmpList.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_EmpList.CellForeColor = System.Drawing.Color.Black
        Me.dgv_EmpList.GridDateFormat = Nothing
        Me.dgv_EmpList.Location = New System.Drawing.Point(-6, 33)
        Me.dgv_EmpList.Name = "dgv_EmpList"
        Me.dgv_EmpList.RowHeadersVisible = False
        Me.dgv_EmpList.Size = New System.Drawing.Size(862, 396)
        Me.dgv_EmpList.TabIndex = 23
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'Frm_ApplyRateToAlw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(869, 503)
        Me.Controls.Add(Me.TC_Filteration)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_ApplyRateToAlw"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_ApplyAllowance"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.TC_Filteration.ResumeLayout(False)
        Me.tp_Formula.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tp_Company.ResumeLayout(False)
        Me.tp_Company.PerformLayout()
        CType(Me.dgv_Company, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Department.ResumeLayout(False)
        Me.tp_Department.PerformLayout()
        CType(Me.dgv_Department, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Designation.ResumeLayout(False)
        Me.tp_Designation.PerformLayout()
        CType(Me.dgv_Designation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Shift.ResumeLayout(False)
        Me.tp_Shift.PerformLayout()
        CType(Me.dgv_Shift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_ShiftGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Grade.ResumeLayout(False)
        Me.tp_Grade.PerformLayout()
        CType(Me.dgv_Grade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_EmpGroup.ResumeLayout(False)
        Me.tp_EmpGroup.PerformLayout()
        CType(Me.dgv_EmpGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_PayGrp.ResumeLayout(False)
        Me.tp_PayGrp.PerformLayout()
        CType(Me.dgv_PayGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Employee.ResumeLayout(False)
        Me.tp_Employee.PerformLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
