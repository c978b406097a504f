Partial Class frm_SalaryReportCaller
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SalaryReportCaller))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.Lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Generate = New System.Windows.Forms.Button()
        Me.ddl_Branch = New CustomComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tp_Employee = New System.Windows.Forms.TabPage()
        Me.lblNoOfEmp = New System.Windows.Forms.Label()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_EmpList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_PayGrp = New System.Windows.Forms.TabPage()
        Me.lbl_SearchPayGrp = New System.Windows.Forms.Label()
        Me.btn_ClearPayGrp = New System.Windows.Forms.Button()
        Me.txt_SearchPayGrp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllPayGrp = New System.Windows.Forms.CheckBox()
        Me.dgv_PayGrp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_EmpGrp = New System.Windows.Forms.TabPage()
        Me.lbl_SearchEmpGrp = New System.Windows.Forms.Label()
        Me.btn_ClearEmpGrp = New System.Windows.Forms.Button()
        Me.txt_SearchEmpGrp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllEmpGrp = New System.Windows.Forms.CheckBox()
        Me.dgv_EmpGrp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Grade = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchGrade = New System.Windows.Forms.Label()
        Me.btn_ClearGrade = New System.Windows.Forms.Button()
        Me.txt_SearchGrade = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllGrade = New System.Windows.Forms.CheckBox()
        Me.dgv_Grade = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Designation = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchDesig = New System.Windows.Forms.Label()
        Me.btn_ClearDesig = New System.Windows.Forms.Button()
        Me.txt_SearchDesig = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllDesig = New System.Windows.Forms.CheckBox()
        Me.dgv_Designation = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Department = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchDept = New System.Windows.Forms.Label()
        Me.btn_ClarDept = New System.Windows.Forms.Button()
        Me.txt_SearchDept = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllDept = New System.Windows.Forms.CheckBox()
        Me.dgv_Department = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Company = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchComp = New System.Windows.Forms.Label()
        Me.btn_ClearComp = New System.Windows.Forms.Button()
        Me.txt_SearchComp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllComp = New System.Windows.Forms.CheckBox()
        Me.dgv_Company = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Main = New System.Windows.Forms.TabPage()
        Me.rbtn_PaidReimbursement = New System.Windows.Forms.RadioButton()
        Me.rbtn_ClaimReimbursement = New System.Windows.Forms.RadioButton()
        Me.rbtn_SalVariance = New System.Windows.Forms.RadioButton()
        Me.chk_ShowPayslip = New System.Windows.Forms.CheckBox()
        Me.chk_PayslipOnNewPage = New System.Windows.Forms.CheckBox()
        Me.chk_defaultTemp = New System.Windows.Forms.CheckBox()
        Me.ddl_tempPayslip = New System.Windows.Forms.ComboBox()
        Me.rbtn_Gratuity = New System.Windows.Forms.RadioButton()
        Me.rbtn_ArrearDetail = New System.Windows.Forms.RadioButton()
        Me.rbtn_LeaveEncash = New System.Windows.Forms.RadioButton()
        Me.rbtn_ExGratiaPaid = New System.Windows.Forms.RadioButton()
        Me.rbtnSalaryRegister = New System.Windows.Forms.RadioButton()
        Me.rbtn_empmonthly = New System.Windows.Forms.RadioButton()
        Me.chk_AllEmp = New System.Windows.Forms.CheckBox()
        Me.Lbl_Rect1 = New System.Windows.Forms.Label()
        Me.ddl_GroupBy = New System.Windows.Forms.ComboBox()
        Me.Lbl_GroupBy = New System.Windows.Forms.Label()
        Me.rbtn_Banksal = New System.Windows.Forms.RadioButton()
        Me.rbtn_EmpSalary = New System.Windows.Forms.RadioButton()
        Me.rbtn_CompanySumry = New System.Windows.Forms.RadioButton()
        Me.rbtn_DeptSumry = New System.Windows.Forms.RadioButton()
        Me.rbtn_BranchSumry = New System.Windows.Forms.RadioButton()
        Me.rbtn_PaidDtl = New System.Windows.Forms.RadioButton()
        Me.rbtn_RateMatrix = New System.Windows.Forms.RadioButton()
        Me.rbtn_PaidMatrix = New System.Windows.Forms.RadioButton()
        Me.rbtn_SalSumry = New System.Windows.Forms.RadioButton()
        Me.rbtn_PaySlip = New System.Windows.Forms.RadioButton()
        Me.ddl_FilterBy = New System.Windows.Forms.ComboBox()
        Me.Lbl_FilterBy = New System.Windows.Forms.Label()
        Me.dtp_From = New CustomDateTimePicker()
        Me.Lbl_DateTill = New System.Windows.Forms.Label()
        Me.dtp_Till = New CustomDateTimePicker()
        Me.Lbl_FromDate = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Line_Rect1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Rectangle_1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TC_Filteration = New System.Windows.Forms.TabControl()
        Me.tp_Shift = New System.Windows.Forms.TabPage()
        Me.btn_ClearShift = New System.Windows.Forms.Button()
        Me.txt_SearchShift = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllShift = New System.Windows.Forms.CheckBox()
        Me.dgv_Shift = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearShiftGroup = New System.Windows.Forms.Button()
        Me.txt_SearchShiftGroup = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllShiftGroup = New System.Windows.Forms.CheckBox()
        Me.dgv_ShiftGroup = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_AlwMst = New System.Windows.Forms.TabPage()
        Me.lbl_SearchAlw = New System.Windows.Forms.Label()
        Me.btn_ClearAlw = New System.Windows.Forms.Button()
        Me.txt_SearchAlw = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllAlw = New System.Windows.Forms.CheckBox()
        Me.dgv_Alw = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_AllTabs = New System.Windows.Forms.CheckBox()
        Me.pnl_Header.SuspendLayout()
        Me.tp_Employee.SuspendLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_PayGrp.SuspendLayout()
        CType(Me.dgv_PayGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_EmpGrp.SuspendLayout()
        CType(Me.dgv_EmpGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Grade.SuspendLayout()
        CType(Me.dgv_Grade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Designation.SuspendLayout()
        CType(Me.dgv_Designation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Department.SuspendLayout()
        CType(Me.dgv_Department, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Company.SuspendLayout()
        CType(Me.dgv_Company, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Main.SuspendLayout()
        Me.TC_Filteration.SuspendLayout()
        Me.tp_Shift.SuspendLayout()
        CType(Me.dgv_Shift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_ShiftGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_AlwMst.SuspendLayout()
        CType(Me.dgv_Alw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.pnl_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.Lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Generate)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(900, 36)
        Me.pnl_Header.TabIndex = 2
        '
        'Lbl_Header
        '
        Me.Lbl_Header.AutoSize = True
        Me.Lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Header.ForeColor = System.Drawing.Color.White
        Me.Lbl_Header.Location = New System.Drawing.Point(5, 8)
        Me.Lbl_Header.Name = "Lbl_Header"
        Me.Lbl_Header.Size = New System.Drawing.Size(56, 19)
        Me.Lbl_Header.TabIndex = 12
        Me.Lbl_Header.Text = "Report"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(807, 2)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(90, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Generate
        '
        Me.btn_Generate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Generate.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Generate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Generate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Generate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Generate.ForeColor = System.Drawing.Color.White
        Me.btn_Generate.Image = My.Resources.Resources.Save_icon
        Me.btn_Generate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Generate.Location = New System.Drawing.Point(715, 2)
        Me.btn_Generate.Name = "btn_Generate"
        Me.btn_Generate.Size = New System.Drawing.Size(90, 30)
        Me.btn_Generate.TabIndex = 0
        Me.btn_Generate.Text = "&Generate"
        Me.btn_Generate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Generate.UseVisualStyleBackColor = False
        '
        'ddl_Branch
        '
        Me.ddl_Branch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_Branch.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Branch.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Branch.BindedControl = CType(resources.GetObject("ddl_Branch.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Branch.BorderStyle = CustomComboBox.TipiBordi.BordoSottile
        Me.ddl_Branch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Branch.ColumnNum = 2
        Me.ddl_Branch.ColumnWidth = "121;0"
        Me.ddl_Branch.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Branch.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Branch.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Branch.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Branch.DisplayMember = "Text"
        Me.ddl_Branch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Branch.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Branch.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Branch.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.Normal
        Me.ddl_Branch.DropDownWidth = 141
        Me.ddl_Branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Branch.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.GridLineHorizontal = False
        Me.ddl_Branch.GridLineVertical = False
        Me.ddl_Branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Branch.HighlightBorderOnMouseEvents = True
        Me.ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_Branch.Location = New System.Drawing.Point(197, 41)
        Me.ddl_Branch.ManagingFastMouseMoving = True
        Me.ddl_Branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_Branch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Branch.Name = "ddl_Branch"
        Me.ddl_Branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Branch.SelectedItem = Nothing
        Me.ddl_Branch.SelectedValue = Nothing
        Me.ddl_Branch.Size = New System.Drawing.Size(314, 23)
        Me.ddl_Branch.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(111, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 14)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Select Branch"
        '
        'tp_Employee
        '
        Me.tp_Employee.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Employee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Employee.Controls.Add(Me.lblNoOfEmp)
        Me.tp_Employee.Controls.Add(Me.lbl_Search)
        Me.tp_Employee.Controls.Add(Me.btn_Clear)
        Me.tp_Employee.Controls.Add(Me.txt_Search)
        Me.tp_Employee.Controls.Add(Me.dgv_EmpList)
        Me.tp_Employee.Location = New System.Drawing.Point(4, 29)
        Me.tp_Employee.Name = "tp_Employee"
        Me.tp_Employee.Size = New System.Drawing.Size(891, 388)
        Me.tp_Employee.TabIndex = 7
        Me.tp_Employee.Text = " Employee        "
        Me.tp_Employee.ToolTipText = "Select Employee"
        '
        'lblNoOfEmp
        '
        Me.lblNoOfEmp.AutoSize = True
        Me.lblNoOfEmp.BackColor = System.Drawing.Color.Transparent
        Me.lblNoOfEmp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOfEmp.ForeColor = System.Drawing.Color.White
        Me.lblNoOfEmp.Location = New System.Drawing.Point(616, 10)
        Me.lblNoOfEmp.Name = "lblNoOfEmp"
        Me.lblNoOfEmp.Size = New System.Drawing.Size(35, 14)
        Me.lblNoOfEmp.TabIndex = 29
        Me.lblNoOfEmp.Text = "Total"
        Me.lblNoOfEmp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(180, 11)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(40, 13)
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
        Me.btn_Clear.Location = New System.Drawing.Point(2, 7)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(26, 20)
        Me.btn_Clear.TabIndex = 25
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_TEXTANDNUMBER
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(29, 6)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NA
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(149, 22)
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
        Me.dgv_EmpList.Location = New System.Drawing.Point(0, 31)
        Me.dgv_EmpList.Name = "dgv_EmpList"
        Me.dgv_EmpList.RowHeadersVisible = False
        Me.dgv_EmpList.Size = New System.Drawing.Size(891, 361)
        Me.dgv_EmpList.TabIndex = 23
        '
        'tp_PayGrp
        '
        Me.tp_PayGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_PayGrp.Controls.Add(Me.lbl_SearchPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.btn_ClearPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.txt_SearchPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.chk_AllPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.dgv_PayGrp)
        Me.tp_PayGrp.Location = New System.Drawing.Point(4, 29)
        Me.tp_PayGrp.Name = "tp_PayGrp"
        Me.tp_PayGrp.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_PayGrp.Size = New System.Drawing.Size(891, 388)
        Me.tp_PayGrp.TabIndex = 9
        Me.tp_PayGrp.Text = " Pay Group   "
        '
        'lbl_SearchPayGrp
        '
        Me.lbl_SearchPayGrp.AutoSize = True
        Me.lbl_SearchPayGrp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchPayGrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchPayGrp.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchPayGrp.Location = New System.Drawing.Point(191, 7)
        Me.lbl_SearchPayGrp.Name = "lbl_SearchPayGrp"
        Me.lbl_SearchPayGrp.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchPayGrp.TabIndex = 43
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
        Me.btn_ClearPayGrp.Location = New System.Drawing.Point(3, 5)
        Me.btn_ClearPayGrp.Name = "btn_ClearPayGrp"
        Me.btn_ClearPayGrp.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearPayGrp.TabIndex = 42
        Me.btn_ClearPayGrp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearPayGrp.UseVisualStyleBackColor = False
        '
        'txt_SearchPayGrp
        '
        Me.txt_SearchPayGrp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_SearchPayGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchPayGrp.CustomInputTypeString = Nothing
        Me.txt_SearchPayGrp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchPayGrp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchPayGrp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchPayGrp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_TEXTANDNUMBER
        Me.txt_SearchPayGrp.IsValidated = False
        Me.txt_SearchPayGrp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.Location = New System.Drawing.Point(30, 4)
        Me.txt_SearchPayGrp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.MandatoryField = False
        Me.txt_SearchPayGrp.MaxLength = 20
        Me.txt_SearchPayGrp.Name = "txt_SearchPayGrp"
        Me.txt_SearchPayGrp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NA
        Me.txt_SearchPayGrp.RegularExpression = Nothing
        Me.txt_SearchPayGrp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchPayGrp.ShowMessage = True
        Me.txt_SearchPayGrp.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchPayGrp.TabIndex = 41
        '
        'chk_AllPayGrp
        '
        Me.chk_AllPayGrp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllPayGrp.Checked = True
        Me.chk_AllPayGrp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllPayGrp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllPayGrp.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllPayGrp.Name = "chk_AllPayGrp"
        Me.chk_AllPayGrp.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllPayGrp.TabIndex = 40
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
        Me.dgv_PayGrp.Location = New System.Drawing.Point(0, 31)
        Me.dgv_PayGrp.Name = "dgv_PayGrp"
        Me.dgv_PayGrp.RowHeadersVisible = False
        Me.dgv_PayGrp.Size = New System.Drawing.Size(891, 361)
        Me.dgv_PayGrp.TabIndex = 39
        '
        'tp_EmpGrp
        '
        Me.tp_EmpGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_EmpGrp.Controls.Add(Me.lbl_SearchEmpGrp)
        Me.tp_EmpGrp.Controls.Add(Me.btn_ClearEmpGrp)
        Me.tp_EmpGrp.Controls.Add(Me.txt_SearchEmpGrp)
        Me.tp_EmpGrp.Controls.Add(Me.chk_AllEmpGrp)
        Me.tp_EmpGrp.Controls.Add(Me.dgv_EmpGrp)
        Me.tp_EmpGrp.Location = New System.Drawing.Point(4, 29)
        Me.tp_EmpGrp.Name = "tp_EmpGrp"
        Me.tp_EmpGrp.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_EmpGrp.Size = New System.Drawing.Size(891, 388)
        Me.tp_EmpGrp.TabIndex = 8
        Me.tp_EmpGrp.Text = " Emp Group   "
        '
        'lbl_SearchEmpGrp
        '
        Me.lbl_SearchEmpGrp.AutoSize = True
        Me.lbl_SearchEmpGrp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchEmpGrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchEmpGrp.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchEmpGrp.Location = New System.Drawing.Point(191, 7)
        Me.lbl_SearchEmpGrp.Name = "lbl_SearchEmpGrp"
        Me.lbl_SearchEmpGrp.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchEmpGrp.TabIndex = 43
        Me.lbl_SearchEmpGrp.Text = "Search"
        Me.lbl_SearchEmpGrp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearEmpGrp
        '
        Me.btn_ClearEmpGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearEmpGrp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearEmpGrp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearEmpGrp.ForeColor = System.Drawing.Color.White
        Me.btn_ClearEmpGrp.Image = My.Resources.Resources.cross_script
        Me.btn_ClearEmpGrp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearEmpGrp.Location = New System.Drawing.Point(3, 5)
        Me.btn_ClearEmpGrp.Name = "btn_ClearEmpGrp"
        Me.btn_ClearEmpGrp.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearEmpGrp.TabIndex = 42
        Me.btn_ClearEmpGrp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearEmpGrp.UseVisualStyleBackColor = False
        '
        'txt_SearchEmpGrp
        '
        Me.txt_SearchEmpGrp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_SearchEmpGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchEmpGrp.CustomInputTypeString = Nothing
        Me.txt_SearchEmpGrp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchEmpGrp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchEmpGrp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchEmpGrp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_TEXTANDNUMBER
        Me.txt_SearchEmpGrp.IsValidated = False
        Me.txt_SearchEmpGrp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.Location = New System.Drawing.Point(30, 4)
        Me.txt_SearchEmpGrp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.MandatoryField = False
        Me.txt_SearchEmpGrp.MaxLength = 20
        Me.txt_SearchEmpGrp.Name = "txt_SearchEmpGrp"
        Me.txt_SearchEmpGrp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NA
        Me.txt_SearchEmpGrp.RegularExpression = Nothing
        Me.txt_SearchEmpGrp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchEmpGrp.ShowMessage = True
        Me.txt_SearchEmpGrp.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchEmpGrp.TabIndex = 41
        '
        'chk_AllEmpGrp
        '
        Me.chk_AllEmpGrp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmpGrp.Checked = True
        Me.chk_AllEmpGrp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmpGrp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmpGrp.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllEmpGrp.Name = "chk_AllEmpGrp"
        Me.chk_AllEmpGrp.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllEmpGrp.TabIndex = 40
        Me.chk_AllEmpGrp.UseVisualStyleBackColor = False
        '
        'dgv_EmpGrp
        '
        Me.dgv_EmpGrp.AllowUserToAddRows = False
        Me.dgv_EmpGrp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpGrp.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpGrp.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_EmpGrp.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_EmpGrp.CellForeColor = System.Drawing.Color.Black
        Me.dgv_EmpGrp.GridDateFormat = Nothing
        Me.dgv_EmpGrp.Location = New System.Drawing.Point(0, 31)
        Me.dgv_EmpGrp.Name = "dgv_EmpGrp"
        Me.dgv_EmpGrp.RowHeadersVisible = False
        Me.dgv_EmpGrp.Size = New System.Drawing.Size(891, 361)
        Me.dgv_EmpGrp.TabIndex = 39
        '
        'tp_Grade
        '
        Me.tp_Grade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Grade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Grade.Controls.Add(Me.Lbl_SearchGrade)
        Me.tp_Grade.Controls.Add(Me.btn_ClearGrade)
        Me.tp_Grade.Controls.Add(Me.txt_SearchGrade)
        Me.tp_Grade.Controls.Add(Me.chk_AllGrade)
        Me.tp_Grade.Controls.Add(Me.dgv_Grade)
        Me.tp_Grade.Location = New System.Drawing.Point(4, 29)
        Me.tp_Grade.Name = "tp_Grade"
        Me.tp_Grade.Size = New System.Drawing.Size(891, 388)
        Me.tp_Grade.TabIndex = 5
        Me.tp_Grade.Text = " Grade   "
        Me.tp_Grade.ToolTipText = "Select Grade"
        '
        'Lbl_SearchGrade
        '
        Me.Lbl_SearchGrade.AutoSize = True
        Me.Lbl_SearchGrade.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchGrade.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchGrade.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchGrade.Location = New System.Drawing.Point(190, 9)
        Me.Lbl_SearchGrade.Name = "Lbl_SearchGrade"
        Me.Lbl_SearchGrade.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchGrade.TabIndex = 38
        Me.Lbl_SearchGrade.Text = "Search"
        Me.Lbl_SearchGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearGrade
        '
        Me.btn_ClearGrade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearGrade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearGrade.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearGrade.ForeColor = System.Drawing.Color.White
        Me.btn_ClearGrade.Image = My.Resources.Resources.cross_script
        Me.btn_ClearGrade.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearGrade.Location = New System.Drawing.Point(2, 7)
        Me.btn_ClearGrade.Name = "btn_ClearGrade"
        Me.btn_ClearGrade.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearGrade.TabIndex = 37
        Me.btn_ClearGrade.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearGrade.UseVisualStyleBackColor = False
        '
        'txt_SearchGrade
        '
        Me.txt_SearchGrade.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_SearchGrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchGrade.CustomInputTypeString = Nothing
        Me.txt_SearchGrade.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchGrade.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchGrade.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchGrade.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_TEXTANDNUMBER
        Me.txt_SearchGrade.IsValidated = False
        Me.txt_SearchGrade.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.Location = New System.Drawing.Point(29, 6)
        Me.txt_SearchGrade.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.MandatoryField = False
        Me.txt_SearchGrade.MaxLength = 20
        Me.txt_SearchGrade.Name = "txt_SearchGrade"
        Me.txt_SearchGrade.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NA
        Me.txt_SearchGrade.RegularExpression = Nothing
        Me.txt_SearchGrade.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchGrade.ShowMessage = True
        Me.txt_SearchGrade.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchGrade.TabIndex = 36
        '
        'chk_AllGrade
        '
        Me.chk_AllGrade.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllGrade.Checked = True
        Me.chk_AllGrade.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllGrade.ForeColor = System.Drawing.Color.Black
        Me.chk_AllGrade.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllGrade.Name = "chk_AllGrade"
        Me.chk_AllGrade.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllGrade.TabIndex = 35
        Me.chk_AllGrade.UseVisualStyleBackColor = False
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
        Me.dgv_Grade.Location = New System.Drawing.Point(0, 31)
        Me.dgv_Grade.Name = "dgv_Grade"
        Me.dgv_Grade.RowHeadersVisible = False
        Me.dgv_Grade.Size = New System.Drawing.Size(891, 361)
        Me.dgv_Grade.TabIndex = 34
        '
        'tp_Designation
        '
        Me.tp_Designation.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Designation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Designation.Controls.Add(Me.Lbl_SearchDesig)
        Me.tp_Designation.Controls.Add(Me.btn_ClearDesig)
        Me.tp_Designation.Controls.Add(Me.txt_SearchDesig)
        Me.tp_Designation.Controls.Add(Me.chk_AllDesig)
        Me.tp_Designation.Controls.Add(Me.dgv_Designation)
        Me.tp_Designation.Location = New System.Drawing.Point(4, 29)
        Me.tp_Designation.Name = "tp_Designation"
        Me.tp_Designation.Size = New System.Drawing.Size(891, 388)
        Me.tp_Designation.TabIndex = 4
        Me.tp_Designation.Text = " Designation  "
        Me.tp_Designation.ToolTipText = "Select Designation"
        '
        'Lbl_SearchDesig
        '
        Me.Lbl_SearchDesig.AutoSize = True
        Me.Lbl_SearchDesig.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchDesig.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchDesig.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchDesig.Location = New System.Drawing.Point(190, 9)
        Me.Lbl_SearchDesig.Name = "Lbl_SearchDesig"
        Me.Lbl_SearchDesig.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchDesig.TabIndex = 38
        Me.Lbl_SearchDesig.Text = "Search"
        Me.Lbl_SearchDesig.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearDesig
        '
        Me.btn_ClearDesig.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearDesig.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearDesig.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearDesig.ForeColor = System.Drawing.Color.White
        Me.btn_ClearDesig.Image = My.Resources.Resources.cross_script
        Me.btn_ClearDesig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearDesig.Location = New System.Drawing.Point(2, 7)
        Me.btn_ClearDesig.Name = "btn_ClearDesig"
        Me.btn_ClearDesig.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearDesig.TabIndex = 37
        Me.btn_ClearDesig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearDesig.UseVisualStyleBackColor = False
        '
        'txt_SearchDesig
        '
        Me.txt_SearchDesig.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_SearchDesig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDesig.CustomInputTypeString = Nothing
        Me.txt_SearchDesig.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDesig.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDesig.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDesig.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_TEXTANDNUMBER
        Me.txt_SearchDesig.IsValidated = False
        Me.txt_SearchDesig.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.Location = New System.Drawing.Point(29, 6)
        Me.txt_SearchDesig.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.MandatoryField = False
        Me.txt_SearchDesig.MaxLength = 20
        Me.txt_SearchDesig.Name = "txt_SearchDesig"
        Me.txt_SearchDesig.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NA
        Me.txt_SearchDesig.RegularExpression = Nothing
        Me.txt_SearchDesig.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchDesig.ShowMessage = True
        Me.txt_SearchDesig.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchDesig.TabIndex = 36
        '
        'chk_AllDesig
        '
        Me.chk_AllDesig.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllDesig.Checked = True
        Me.chk_AllDesig.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllDesig.ForeColor = System.Drawing.Color.Black
        Me.chk_AllDesig.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllDesig.Name = "chk_AllDesig"
        Me.chk_AllDesig.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllDesig.TabIndex = 35
        Me.chk_AllDesig.UseVisualStyleBackColor = False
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
        Me.dgv_Designation.Location = New System.Drawing.Point(0, 31)
        Me.dgv_Designation.Name = "dgv_Designation"
        Me.dgv_Designation.RowHeadersVisible = False
        Me.dgv_Designation.Size = New System.Drawing.Size(891, 361)
        Me.dgv_Designation.TabIndex = 34
        '
        'tp_Department
        '
        Me.tp_Department.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Department.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Department.Controls.Add(Me.Lbl_SearchDept)
        Me.tp_Department.Controls.Add(Me.btn_ClarDept)
        Me.tp_Department.Controls.Add(Me.txt_SearchDept)
        Me.tp_Department.Controls.Add(Me.chk_AllDept)
        Me.tp_Department.Controls.Add(Me.dgv_Department)
        Me.tp_Department.Location = New System.Drawing.Point(4, 29)
        Me.tp_Department.Name = "tp_Department"
        Me.tp_Department.Size = New System.Drawing.Size(891, 388)
        Me.tp_Department.TabIndex = 3
        Me.tp_Department.Text = " Department   "
        Me.tp_Department.ToolTipText = "Select Department"
        '
        'Lbl_SearchDept
        '
        Me.Lbl_SearchDept.AutoSize = True
        Me.Lbl_SearchDept.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchDept.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchDept.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchDept.Location = New System.Drawing.Point(190, 9)
        Me.Lbl_SearchDept.Name = "Lbl_SearchDept"
        Me.Lbl_SearchDept.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchDept.TabIndex = 33
        Me.Lbl_SearchDept.Text = "Search"
        Me.Lbl_SearchDept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClarDept
        '
        Me.btn_ClarDept.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClarDept.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClarDept.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClarDept.ForeColor = System.Drawing.Color.White
        Me.btn_ClarDept.Image = My.Resources.Resources.cross_script
        Me.btn_ClarDept.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClarDept.Location = New System.Drawing.Point(2, 7)
        Me.btn_ClarDept.Name = "btn_ClarDept"
        Me.btn_ClarDept.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClarDept.TabIndex = 32
        Me.btn_ClarDept.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClarDept.UseVisualStyleBackColor = False
        '
        'txt_SearchDept
        '
        Me.txt_SearchDept.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_SearchDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDept.CustomInputTypeString = Nothing
        Me.txt_SearchDept.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDept.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDept.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDept.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_TEXTANDNUMBER
        Me.txt_SearchDept.IsValidated = False
        Me.txt_SearchDept.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.Location = New System.Drawing.Point(29, 6)
        Me.txt_SearchDept.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.MandatoryField = False
        Me.txt_SearchDept.MaxLength = 20
        Me.txt_SearchDept.Name = "txt_SearchDept"
        Me.txt_SearchDept.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NA
        Me.txt_SearchDept.RegularExpression = Nothing
        Me.txt_SearchDept.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchDept.ShowMessage = True
        Me.txt_SearchDept.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchDept.TabIndex = 31
        '
        'chk_AllDept
        '
        Me.chk_AllDept.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllDept.Checked = True
        Me.chk_AllDept.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllDept.ForeColor = System.Drawing.Color.Black
        Me.chk_AllDept.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllDept.Name = "chk_AllDept"
        Me.chk_AllDept.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllDept.TabIndex = 17
        Me.chk_AllDept.UseVisualStyleBackColor = False
        '
        'dgv_Department
        '
        Me.dgv_Department.AllowUserToAddRows = False
        Me.dgv_Department.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgv_Department.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Department.GridDateFormat = Nothing
        Me.dgv_Department.Location = New System.Drawing.Point(0, 31)
        Me.dgv_Department.Name = "dgv_Department"
        Me.dgv_Department.RowHeadersVisible = False
        Me.dgv_Department.Size = New System.Drawing.Size(891, 361)
        Me.dgv_Department.TabIndex = 16
        '
        'tp_Company
        '
        Me.tp_Company.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Company.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Company.Controls.Add(Me.Lbl_SearchComp)
        Me.tp_Company.Controls.Add(Me.btn_ClearComp)
        Me.tp_Company.Controls.Add(Me.txt_SearchComp)
        Me.tp_Company.Controls.Add(Me.chk_AllComp)
        Me.tp_Company.Controls.Add(Me.dgv_Company)
        Me.tp_Company.Location = New System.Drawing.Point(4, 29)
        Me.tp_Company.Name = "tp_Company"
        Me.tp_Company.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Company.Size = New System.Drawing.Size(891, 388)
        Me.tp_Company.TabIndex = 1
        Me.tp_Company.Text = " Company    "
        Me.tp_Company.ToolTipText = "Select Company"
        '
        'Lbl_SearchComp
        '
        Me.Lbl_SearchComp.AutoSize = True
        Me.Lbl_SearchComp.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchComp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchComp.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchComp.Location = New System.Drawing.Point(190, 9)
        Me.Lbl_SearchComp.Name = "Lbl_SearchComp"
        Me.Lbl_SearchComp.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchComp.TabIndex = 30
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
        Me.btn_ClearComp.Location = New System.Drawing.Point(2, 7)
        Me.btn_ClearComp.Name = "btn_ClearComp"
        Me.btn_ClearComp.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearComp.TabIndex = 29
        Me.btn_ClearComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearComp.UseVisualStyleBackColor = False
        '
        'txt_SearchComp
        '
        Me.txt_SearchComp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_SearchComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchComp.CustomInputTypeString = Nothing
        Me.txt_SearchComp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchComp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchComp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchComp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_TEXTANDNUMBER
        Me.txt_SearchComp.IsValidated = False
        Me.txt_SearchComp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.Location = New System.Drawing.Point(29, 6)
        Me.txt_SearchComp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.MandatoryField = False
        Me.txt_SearchComp.MaxLength = 20
        Me.txt_SearchComp.Name = "txt_SearchComp"
        Me.txt_SearchComp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NA
        Me.txt_SearchComp.RegularExpression = Nothing
        Me.txt_SearchComp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchComp.ShowMessage = True
        Me.txt_SearchComp.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchComp.TabIndex = 28
        '
        'chk_AllComp
        '
        Me.chk_AllComp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllComp.Checked = True
        Me.chk_AllComp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllComp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllComp.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllComp.Name = "chk_AllComp"
        Me.chk_AllComp.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllComp.TabIndex = 18
        Me.chk_AllComp.UseVisualStyleBackColor = False
        '
        'dgv_Company
        '
        Me.dgv_Company.AllowUserToAddRows = False
        Me.dgv_Company.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellForeColor = System.Drawing.Color.SeaShell
        Me.dgv_Company.GridDateFormat = Nothing
        Me.dgv_Company.Location = New System.Drawing.Point(0, 31)
        Me.dgv_Company.Name = "dgv_Company"
        Me.dgv_Company.RowHeadersVisible = False
        Me.dgv_Company.Size = New System.Drawing.Size(891, 361)
        Me.dgv_Company.TabIndex = 17
        '
        'tp_Main
        '
        Me.tp_Main.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Main.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Main.Controls.Add(Me.rbtn_PaidReimbursement)
        Me.tp_Main.Controls.Add(Me.rbtn_ClaimReimbursement)
        Me.tp_Main.Controls.Add(Me.rbtn_SalVariance)
        Me.tp_Main.Controls.Add(Me.chk_ShowPayslip)
        Me.tp_Main.Controls.Add(Me.chk_PayslipOnNewPage)
        Me.tp_Main.Controls.Add(Me.chk_defaultTemp)
        Me.tp_Main.Controls.Add(Me.ddl_tempPayslip)
        Me.tp_Main.Controls.Add(Me.rbtn_Gratuity)
        Me.tp_Main.Controls.Add(Me.rbtn_ArrearDetail)
        Me.tp_Main.Controls.Add(Me.rbtn_LeaveEncash)
        Me.tp_Main.Controls.Add(Me.rbtn_ExGratiaPaid)
        Me.tp_Main.Controls.Add(Me.rbtnSalaryRegister)
        Me.tp_Main.Controls.Add(Me.rbtn_empmonthly)
        Me.tp_Main.Controls.Add(Me.chk_AllEmp)
        Me.tp_Main.Controls.Add(Me.Lbl_Rect1)
        Me.tp_Main.Controls.Add(Me.ddl_GroupBy)
        Me.tp_Main.Controls.Add(Me.Lbl_GroupBy)
        Me.tp_Main.Controls.Add(Me.rbtn_Banksal)
        Me.tp_Main.Controls.Add(Me.rbtn_EmpSalary)
        Me.tp_Main.Controls.Add(Me.rbtn_CompanySumry)
        Me.tp_Main.Controls.Add(Me.rbtn_DeptSumry)
        Me.tp_Main.Controls.Add(Me.rbtn_BranchSumry)
        Me.tp_Main.Controls.Add(Me.rbtn_PaidDtl)
        Me.tp_Main.Controls.Add(Me.rbtn_RateMatrix)
        Me.tp_Main.Controls.Add(Me.rbtn_PaidMatrix)
        Me.tp_Main.Controls.Add(Me.rbtn_SalSumry)
        Me.tp_Main.Controls.Add(Me.rbtn_PaySlip)
        Me.tp_Main.Controls.Add(Me.ddl_FilterBy)
        Me.tp_Main.Controls.Add(Me.Lbl_FilterBy)
        Me.tp_Main.Controls.Add(Me.dtp_From)
        Me.tp_Main.Controls.Add(Me.Lbl_DateTill)
        Me.tp_Main.Controls.Add(Me.dtp_Till)
        Me.tp_Main.Controls.Add(Me.Lbl_FromDate)
        Me.tp_Main.Controls.Add(Me.ShapeContainer1)
        Me.tp_Main.Location = New System.Drawing.Point(4, 29)
        Me.tp_Main.Name = "tp_Main"
        Me.tp_Main.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Main.Size = New System.Drawing.Size(891, 388)
        Me.tp_Main.TabIndex = 0
        Me.tp_Main.Text = " Report Selection"
        '
        'rbtn_PaidReimbursement
        '
        Me.rbtn_PaidReimbursement.AutoSize = True
        Me.rbtn_PaidReimbursement.BackColor = System.Drawing.Color.Black
        Me.rbtn_PaidReimbursement.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_PaidReimbursement.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_PaidReimbursement.ForeColor = System.Drawing.Color.White
        Me.rbtn_PaidReimbursement.Location = New System.Drawing.Point(353, 334)
        Me.rbtn_PaidReimbursement.Name = "rbtn_PaidReimbursement"
        Me.rbtn_PaidReimbursement.Size = New System.Drawing.Size(177, 18)
        Me.rbtn_PaidReimbursement.TabIndex = 49
        Me.rbtn_PaidReimbursement.Text = "Paid Reimbursement Report"
        Me.rbtn_PaidReimbursement.UseVisualStyleBackColor = False
        '
        'rbtn_ClaimReimbursement
        '
        Me.rbtn_ClaimReimbursement.AutoSize = True
        Me.rbtn_ClaimReimbursement.BackColor = System.Drawing.Color.Black
        Me.rbtn_ClaimReimbursement.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_ClaimReimbursement.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_ClaimReimbursement.ForeColor = System.Drawing.Color.White
        Me.rbtn_ClaimReimbursement.Location = New System.Drawing.Point(353, 300)
        Me.rbtn_ClaimReimbursement.Name = "rbtn_ClaimReimbursement"
        Me.rbtn_ClaimReimbursement.Size = New System.Drawing.Size(182, 18)
        Me.rbtn_ClaimReimbursement.TabIndex = 48
        Me.rbtn_ClaimReimbursement.Text = "Claim Reimbursement Report"
        Me.rbtn_ClaimReimbursement.UseVisualStyleBackColor = False
        '
        'rbtn_SalVariance
        '
        Me.rbtn_SalVariance.AutoSize = True
        Me.rbtn_SalVariance.BackColor = System.Drawing.Color.Black
        Me.rbtn_SalVariance.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_SalVariance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_SalVariance.ForeColor = System.Drawing.Color.White
        Me.rbtn_SalVariance.Location = New System.Drawing.Point(353, 267)
        Me.rbtn_SalVariance.Name = "rbtn_SalVariance"
        Me.rbtn_SalVariance.Size = New System.Drawing.Size(147, 18)
        Me.rbtn_SalVariance.TabIndex = 47
        Me.rbtn_SalVariance.Text = "Salary Variance Report"
        Me.rbtn_SalVariance.UseVisualStyleBackColor = False
        '
        'chk_ShowPayslip
        '
        Me.chk_ShowPayslip.AutoSize = True
        Me.chk_ShowPayslip.BackColor = System.Drawing.Color.Black
        Me.chk_ShowPayslip.ForeColor = System.Drawing.Color.White
        Me.chk_ShowPayslip.Location = New System.Drawing.Point(57, WM_NCLBUTTONDOWN)
        Me.chk_ShowPayslip.Name = "chk_ShowPayslip"
        Me.chk_ShowPayslip.Size = New System.Drawing.Size(208, 18)
        Me.chk_ShowPayslip.TabIndex = 45
        Me.chk_ShowPayslip.Text = "Show Each Payslip  on New Page"
        Me.chk_ShowPayslip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_ShowPayslip.UseVisualStyleBackColor = False
        '
        'chk_PayslipOnNewPage
        '
        Me.chk_PayslipOnNewPage.AutoSize = True
        Me.chk_PayslipOnNewPage.BackColor = System.Drawing.Color.Black
        Me.chk_PayslipOnNewPage.ForeColor = System.Drawing.Color.White
        Me.chk_PayslipOnNewPage.Location = New System.Drawing.Point(57, 185)
        Me.chk_PayslipOnNewPage.Name = "chk_PayslipOnNewPage"
        Me.chk_PayslipOnNewPage.Size = New System.Drawing.Size(97, 18)
        Me.chk_PayslipOnNewPage.TabIndex = 44
        Me.chk_PayslipOnNewPage.Text = "Save Pay Slip"
        Me.chk_PayslipOnNewPage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_PayslipOnNewPage.UseVisualStyleBackColor = False
        '
        'chk_defaultTemp
        '
        Me.chk_defaultTemp.AutoSize = True
        Me.chk_defaultTemp.BackColor = System.Drawing.Color.Black
        Me.chk_defaultTemp.Checked = True
        Me.chk_defaultTemp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_defaultTemp.ForeColor = System.Drawing.Color.White
        Me.chk_defaultTemp.Location = New System.Drawing.Point(251, 135)
        Me.chk_defaultTemp.Name = "chk_defaultTemp"
        Me.chk_defaultTemp.Size = New System.Drawing.Size(65, 18)
        Me.chk_defaultTemp.TabIndex = 43
        Me.chk_defaultTemp.Text = "Default"
        Me.chk_defaultTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_defaultTemp.UseVisualStyleBackColor = False
        '
        'ddl_tempPayslip
        '
        Me.ddl_tempPayslip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_tempPayslip.BackColor = System.Drawing.Color.White
        Me.ddl_tempPayslip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_tempPayslip.FormattingEnabled = True
        Me.ddl_tempPayslip.Location = New System.Drawing.Point(127, 133)
        Me.ddl_tempPayslip.Name = "ddl_tempPayslip"
        Me.ddl_tempPayslip.Size = New System.Drawing.Size(119, 22)
        Me.ddl_tempPayslip.TabIndex = 43
        '
        'rbtn_Gratuity
        '
        Me.rbtn_Gratuity.AutoSize = True
        Me.rbtn_Gratuity.BackColor = System.Drawing.Color.Black
        Me.rbtn_Gratuity.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Gratuity.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Gratuity.ForeColor = System.Drawing.Color.White
        Me.rbtn_Gratuity.Location = New System.Drawing.Point(624, 234)
        Me.rbtn_Gratuity.Name = "rbtn_Gratuity"
        Me.rbtn_Gratuity.Size = New System.Drawing.Size(148, 18)
        Me.rbtn_Gratuity.TabIndex = 46
        Me.rbtn_Gratuity.Text = "Gratuity Paid Summary"
        Me.rbtn_Gratuity.UseVisualStyleBackColor = False
        '
        'rbtn_ArrearDetail
        '
        Me.rbtn_ArrearDetail.AutoSize = True
        Me.rbtn_ArrearDetail.BackColor = System.Drawing.Color.Black
        Me.rbtn_ArrearDetail.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_ArrearDetail.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_ArrearDetail.ForeColor = System.Drawing.Color.White
        Me.rbtn_ArrearDetail.Location = New System.Drawing.Point(624, 201)
        Me.rbtn_ArrearDetail.Name = "rbtn_ArrearDetail"
        Me.rbtn_ArrearDetail.Size = New System.Drawing.Size(138, 18)
        Me.rbtn_ArrearDetail.TabIndex = 45
        Me.rbtn_ArrearDetail.Text = "Arrear Paid Summary"
        Me.rbtn_ArrearDetail.UseVisualStyleBackColor = False
        '
        'rbtn_LeaveEncash
        '
        Me.rbtn_LeaveEncash.AutoSize = True
        Me.rbtn_LeaveEncash.BackColor = System.Drawing.Color.Black
        Me.rbtn_LeaveEncash.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_LeaveEncash.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_LeaveEncash.ForeColor = System.Drawing.Color.White
        Me.rbtn_LeaveEncash.Location = New System.Drawing.Point(624, 168)
        Me.rbtn_LeaveEncash.Name = "rbtn_LeaveEncash"
        Me.rbtn_LeaveEncash.Size = New System.Drawing.Size(182, 18)
        Me.rbtn_LeaveEncash.TabIndex = 44
        Me.rbtn_LeaveEncash.Text = "Leave Encashment Summary"
        Me.rbtn_LeaveEncash.UseVisualStyleBackColor = False
        '
        'rbtn_ExGratiaPaid
        '
        Me.rbtn_ExGratiaPaid.AutoSize = True
        Me.rbtn_ExGratiaPaid.BackColor = System.Drawing.Color.Black
        Me.rbtn_ExGratiaPaid.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_ExGratiaPaid.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_ExGratiaPaid.ForeColor = System.Drawing.Color.White
        Me.rbtn_ExGratiaPaid.Location = New System.Drawing.Point(624, 135)
        Me.rbtn_ExGratiaPaid.Name = "rbtn_ExGratiaPaid"
        Me.rbtn_ExGratiaPaid.Size = New System.Drawing.Size(153, 18)
        Me.rbtn_ExGratiaPaid.TabIndex = 43
        Me.rbtn_ExGratiaPaid.Text = "Ex-Gratia Paid Summary"
        Me.rbtn_ExGratiaPaid.UseVisualStyleBackColor = False
        '
        'rbtnSalaryRegister
        '
        Me.rbtnSalaryRegister.AutoSize = True
        Me.rbtnSalaryRegister.BackColor = System.Drawing.Color.Black
        Me.rbtnSalaryRegister.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnSalaryRegister.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtnSalaryRegister.ForeColor = System.Drawing.Color.White
        Me.rbtnSalaryRegister.Location = New System.Drawing.Point(626, 267)
        Me.rbtnSalaryRegister.Name = "rbtnSalaryRegister"
        Me.rbtnSalaryRegister.Size = New System.Drawing.Size(146, 18)
        Me.rbtnSalaryRegister.TabIndex = 43
        Me.rbtnSalaryRegister.TabStop = True
        Me.rbtnSalaryRegister.Text = "Salary Register (Excel)"
        Me.rbtnSalaryRegister.UseVisualStyleBackColor = False
        '
        'rbtn_empmonthly
        '
        Me.rbtn_empmonthly.AutoSize = True
        Me.rbtn_empmonthly.BackColor = System.Drawing.Color.Black
        Me.rbtn_empmonthly.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_empmonthly.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_empmonthly.ForeColor = System.Drawing.Color.White
        Me.rbtn_empmonthly.Location = New System.Drawing.Point(353, 201)
        Me.rbtn_empmonthly.Name = "rbtn_empmonthly"
        Me.rbtn_empmonthly.Size = New System.Drawing.Size(207, 18)
        Me.rbtn_empmonthly.TabIndex = 28
        Me.rbtn_empmonthly.Text = "Emp Month Wise Salary Summary"
        Me.rbtn_empmonthly.UseVisualStyleBackColor = False
        '
        'chk_AllEmp
        '
        Me.chk_AllEmp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmp.Checked = True
        Me.chk_AllEmp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmp.Location = New System.Drawing.Point(7, 9)
        Me.chk_AllEmp.Name = "chk_AllEmp"
        Me.chk_AllEmp.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllEmp.TabIndex = 26
        Me.chk_AllEmp.UseVisualStyleBackColor = False
        Me.chk_AllEmp.Visible = False
        '
        'Lbl_Rect1
        '
        Me.Lbl_Rect1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Rect1.AutoSize = True
        Me.Lbl_Rect1.BackColor = System.Drawing.Color.Black
        Me.Lbl_Rect1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Rect1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Lbl_Rect1.Location = New System.Drawing.Point(53, 93)
        Me.Lbl_Rect1.Name = "Lbl_Rect1"
        Me.Lbl_Rect1.Size = New System.Drawing.Size(99, 14)
        Me.Lbl_Rect1.TabIndex = 27
        Me.Lbl_Rect1.Text = "General Report"
        Me.Lbl_Rect1.Visible = False
        '
        'ddl_GroupBy
        '
        Me.ddl_GroupBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_GroupBy.BackColor = System.Drawing.Color.White
        Me.ddl_GroupBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_GroupBy.FormattingEnabled = True
        Me.ddl_GroupBy.Location = New System.Drawing.Point(124, 33)
        Me.ddl_GroupBy.Name = "ddl_GroupBy"
        Me.ddl_GroupBy.Size = New System.Drawing.Size(WM_NCLBUTTONDOWN, 22)
        Me.ddl_GroupBy.TabIndex = 27
        '
        'Lbl_GroupBy
        '
        Me.Lbl_GroupBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_GroupBy.AutoSize = True
        Me.Lbl_GroupBy.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_GroupBy.ForeColor = System.Drawing.Color.White
        Me.Lbl_GroupBy.Location = New System.Drawing.Point(53, 38)
        Me.Lbl_GroupBy.Name = "Lbl_GroupBy"
        Me.Lbl_GroupBy.Size = New System.Drawing.Size(57, 14)
        Me.Lbl_GroupBy.TabIndex = 26
        Me.Lbl_GroupBy.Text = "Group By"
        '
        'rbtn_Banksal
        '
        Me.rbtn_Banksal.AutoSize = True
        Me.rbtn_Banksal.BackColor = System.Drawing.Color.Black
        Me.rbtn_Banksal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Banksal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_Banksal.ForeColor = System.Drawing.Color.White
        Me.rbtn_Banksal.Location = New System.Drawing.Point(353, 234)
        Me.rbtn_Banksal.Name = "rbtn_Banksal"
        Me.rbtn_Banksal.Size = New System.Drawing.Size(174, 18)
        Me.rbtn_Banksal.TabIndex = 21
        Me.rbtn_Banksal.Text = "Bank Salary Transfer Details"
        Me.rbtn_Banksal.UseVisualStyleBackColor = False
        '
        'rbtn_EmpSalary
        '
        Me.rbtn_EmpSalary.AutoSize = True
        Me.rbtn_EmpSalary.BackColor = System.Drawing.Color.Black
        Me.rbtn_EmpSalary.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_EmpSalary.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_EmpSalary.ForeColor = System.Drawing.Color.White
        Me.rbtn_EmpSalary.Location = New System.Drawing.Point(353, 168)
        Me.rbtn_EmpSalary.Name = "rbtn_EmpSalary"
        Me.rbtn_EmpSalary.Size = New System.Drawing.Size(147, 18)
        Me.rbtn_EmpSalary.TabIndex = 20
        Me.rbtn_EmpSalary.Text = "Emp Salary Statement"
        Me.rbtn_EmpSalary.UseVisualStyleBackColor = False
        '
        'rbtn_CompanySumry
        '
        Me.rbtn_CompanySumry.AutoSize = True
        Me.rbtn_CompanySumry.BackColor = System.Drawing.Color.Black
        Me.rbtn_CompanySumry.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_CompanySumry.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_CompanySumry.ForeColor = System.Drawing.Color.White
        Me.rbtn_CompanySumry.Location = New System.Drawing.Point(56, 304)
        Me.rbtn_CompanySumry.Name = "rbtn_CompanySumry"
        Me.rbtn_CompanySumry.Size = New System.Drawing.Size(159, 18)
        Me.rbtn_CompanySumry.TabIndex = 19
        Me.rbtn_CompanySumry.Text = "Company Wise Summary"
        Me.rbtn_CompanySumry.UseVisualStyleBackColor = False
        '
        'rbtn_DeptSumry
        '
        Me.rbtn_DeptSumry.AutoSize = True
        Me.rbtn_DeptSumry.BackColor = System.Drawing.Color.Black
        Me.rbtn_DeptSumry.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_DeptSumry.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_DeptSumry.ForeColor = System.Drawing.Color.White
        Me.rbtn_DeptSumry.Location = New System.Drawing.Point(353, 135)
        Me.rbtn_DeptSumry.Name = "rbtn_DeptSumry"
        Me.rbtn_DeptSumry.Size = New System.Drawing.Size(136, 18)
        Me.rbtn_DeptSumry.TabIndex = 18
        Me.rbtn_DeptSumry.Text = "Dept Wise Summary"
        Me.rbtn_DeptSumry.UseVisualStyleBackColor = False
        '
        'rbtn_BranchSumry
        '
        Me.rbtn_BranchSumry.AutoSize = True
        Me.rbtn_BranchSumry.BackColor = System.Drawing.Color.Black
        Me.rbtn_BranchSumry.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_BranchSumry.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_BranchSumry.ForeColor = System.Drawing.Color.White
        Me.rbtn_BranchSumry.Location = New System.Drawing.Point(56, 334)
        Me.rbtn_BranchSumry.Name = "rbtn_BranchSumry"
        Me.rbtn_BranchSumry.Size = New System.Drawing.Size(146, 18)
        Me.rbtn_BranchSumry.TabIndex = 17
        Me.rbtn_BranchSumry.Text = "Branch Wise Summary"
        Me.rbtn_BranchSumry.UseVisualStyleBackColor = False
        '
        'rbtn_PaidDtl
        '
        Me.rbtn_PaidDtl.AutoSize = True
        Me.rbtn_PaidDtl.BackColor = System.Drawing.Color.Black
        Me.rbtn_PaidDtl.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_PaidDtl.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_PaidDtl.ForeColor = System.Drawing.Color.White
        Me.rbtn_PaidDtl.Location = New System.Drawing.Point(624, 300)
        Me.rbtn_PaidDtl.Name = "rbtn_PaidDtl"
        Me.rbtn_PaidDtl.Size = New System.Drawing.Size(132, 18)
        Me.rbtn_PaidDtl.TabIndex = 16
        Me.rbtn_PaidDtl.Text = "Paid as Matrix Detail"
        Me.rbtn_PaidDtl.UseVisualStyleBackColor = False
        '
        'rbtn_RateMatrix
        '
        Me.rbtn_RateMatrix.AutoSize = True
        Me.rbtn_RateMatrix.BackColor = System.Drawing.Color.Black
        Me.rbtn_RateMatrix.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_RateMatrix.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_RateMatrix.ForeColor = System.Drawing.Color.White
        Me.rbtn_RateMatrix.Location = New System.Drawing.Point(56, 274)
        Me.rbtn_RateMatrix.Name = "rbtn_RateMatrix"
        Me.rbtn_RateMatrix.Size = New System.Drawing.Size(127, 18)
        Me.rbtn_RateMatrix.TabIndex = 15
        Me.rbtn_RateMatrix.Text = "Pay Scale as Matrix"
        Me.rbtn_RateMatrix.UseVisualStyleBackColor = False
        '
        'rbtn_PaidMatrix
        '
        Me.rbtn_PaidMatrix.AutoSize = True
        Me.rbtn_PaidMatrix.BackColor = System.Drawing.Color.Black
        Me.rbtn_PaidMatrix.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_PaidMatrix.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_PaidMatrix.ForeColor = System.Drawing.Color.White
        Me.rbtn_PaidMatrix.Location = New System.Drawing.Point(56, 244)
        Me.rbtn_PaidMatrix.Name = "rbtn_PaidMatrix"
        Me.rbtn_PaidMatrix.Size = New System.Drawing.Size(98, 18)
        Me.rbtn_PaidMatrix.TabIndex = 14
        Me.rbtn_PaidMatrix.Text = "Paid as Matrix"
        Me.rbtn_PaidMatrix.UseVisualStyleBackColor = False
        '
        'rbtn_SalSumry
        '
        Me.rbtn_SalSumry.AutoSize = True
        Me.rbtn_SalSumry.BackColor = System.Drawing.Color.Black
        Me.rbtn_SalSumry.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_SalSumry.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_SalSumry.ForeColor = System.Drawing.Color.White
        Me.rbtn_SalSumry.Location = New System.Drawing.Point(56, 214)
        Me.rbtn_SalSumry.Name = "rbtn_SalSumry"
        Me.rbtn_SalSumry.Size = New System.Drawing.Size(110, 18)
        Me.rbtn_SalSumry.TabIndex = 13
        Me.rbtn_SalSumry.Text = "Salary Summary"
        Me.rbtn_SalSumry.UseVisualStyleBackColor = False
        '
        'rbtn_PaySlip
        '
        Me.rbtn_PaySlip.AutoSize = True
        Me.rbtn_PaySlip.BackColor = System.Drawing.Color.Black
        Me.rbtn_PaySlip.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_PaySlip.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_PaySlip.ForeColor = System.Drawing.Color.White
        Me.rbtn_PaySlip.Location = New System.Drawing.Point(56, 135)
        Me.rbtn_PaySlip.Name = "rbtn_PaySlip"
        Me.rbtn_PaySlip.Size = New System.Drawing.Size(66, 18)
        Me.rbtn_PaySlip.TabIndex = 12
        Me.rbtn_PaySlip.Text = "Pay Slip"
        Me.rbtn_PaySlip.UseVisualStyleBackColor = False
        '
        'ddl_FilterBy
        '
        Me.ddl_FilterBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_FilterBy.BackColor = System.Drawing.Color.White
        Me.ddl_FilterBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_FilterBy.FormattingEnabled = True
        Me.ddl_FilterBy.Location = New System.Drawing.Point(124, 5)
        Me.ddl_FilterBy.Name = "ddl_FilterBy"
        Me.ddl_FilterBy.Size = New System.Drawing.Size(WM_NCLBUTTONDOWN, 22)
        Me.ddl_FilterBy.TabIndex = 11
        '
        'Lbl_FilterBy
        '
        Me.Lbl_FilterBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_FilterBy.AutoSize = True
        Me.Lbl_FilterBy.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FilterBy.ForeColor = System.Drawing.Color.White
        Me.Lbl_FilterBy.Location = New System.Drawing.Point(53, 8)
        Me.Lbl_FilterBy.Name = "Lbl_FilterBy"
        Me.Lbl_FilterBy.Size = New System.Drawing.Size(50, 14)
        Me.Lbl_FilterBy.TabIndex = 10
        Me.Lbl_FilterBy.Text = "Filter By"
        '
        'dtp_From
        '
        Me.dtp_From.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_From.CustomFormat = "dd/MM/yyyy"
        Me.dtp_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_From.Location = New System.Drawing.Point(404, 6)
        Me.dtp_From.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_From.Name = "dtp_From"
        Me.dtp_From.Size = New System.Drawing.Size(104, 22)
        Me.dtp_From.TabIndex = 4
        '
        'Lbl_DateTill
        '
        Me.Lbl_DateTill.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_DateTill.AutoSize = True
        Me.Lbl_DateTill.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_DateTill.ForeColor = System.Drawing.Color.White
        Me.Lbl_DateTill.Location = New System.Drawing.Point(527, 9)
        Me.Lbl_DateTill.Name = "Lbl_DateTill"
        Me.Lbl_DateTill.Size = New System.Drawing.Size(51, 14)
        Me.Lbl_DateTill.TabIndex = 7
        Me.Lbl_DateTill.Text = "Till Date"
        '
        'dtp_Till
        '
        Me.dtp_Till.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_Till.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Till.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Till.Location = New System.Drawing.Point(584, 6)
        Me.dtp_Till.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Till.Name = "dtp_Till"
        Me.dtp_Till.Size = New System.Drawing.Size(109, 22)
        Me.dtp_Till.TabIndex = 5
        '
        'Lbl_FromDate
        '
        Me.Lbl_FromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_FromDate.AutoSize = True
        Me.Lbl_FromDate.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FromDate.ForeColor = System.Drawing.Color.White
        Me.Lbl_FromDate.Location = New System.Drawing.Point(335, 9)
        Me.Lbl_FromDate.Name = "Lbl_FromDate"
        Me.Lbl_FromDate.Size = New System.Drawing.Size(64, 14)
        Me.Lbl_FromDate.TabIndex = 6
        Me.Lbl_FromDate.Text = "Date From"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line_Rect1, Me.Rectangle_1, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(883, 380)
        Me.ShapeContainer1.TabIndex = 2
        Me.ShapeContainer1.TabStop = False
        '
        'Line_Rect1
        '
        Me.Line_Rect1.BorderColor = System.Drawing.Color.White
        Me.Line_Rect1.BorderWidth = 2
        Me.Line_Rect1.Name = "Line_Rect1"
        Me.Line_Rect1.Visible = False
        Me.Line_Rect1.X1 = 21
        Me.Line_Rect1.X2 = 856
        Me.Line_Rect1.Y1 = 115
        Me.Line_Rect1.Y2 = 115
        '
        'Rectangle_1
        '
        Me.Rectangle_1.BackColor = System.Drawing.Color.Black
        Me.Rectangle_1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.Rectangle_1.BorderColor = System.Drawing.Color.White
        Me.Rectangle_1.CornerRadius = 20
        Me.Rectangle_1.Location = New System.Drawing.Point(21, 81)
        Me.Rectangle_1.Name = "Rectangle_1"
        Me.Rectangle_1.Size = New System.Drawing.Size(835, 294)
        Me.Rectangle_1.Visible = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.White
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -3
        Me.LineShape1.X2 = 889
        Me.LineShape1.Y1 = 64
        Me.LineShape1.Y2 = 64
        '
        'TC_Filteration
        '
        Me.TC_Filteration.Controls.Add(Me.tp_Main)
        Me.TC_Filteration.Controls.Add(Me.tp_Company)
        Me.TC_Filteration.Controls.Add(Me.tp_Department)
        Me.TC_Filteration.Controls.Add(Me.tp_Designation)
        Me.TC_Filteration.Controls.Add(Me.tp_Grade)
        Me.TC_Filteration.Controls.Add(Me.tp_Shift)
        Me.TC_Filteration.Controls.Add(Me.tp_EmpGrp)
        Me.TC_Filteration.Controls.Add(Me.tp_PayGrp)
        Me.TC_Filteration.Controls.Add(Me.tp_AlwMst)
        Me.TC_Filteration.Controls.Add(Me.tp_Employee)
        Me.TC_Filteration.ItemSize = New System.Drawing.Size(107, 25)
        Me.TC_Filteration.Location = New System.Drawing.Point(0, 70)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(899, 421)
        Me.TC_Filteration.TabIndex = 41
        '
        'tp_Shift
        '
        Me.tp_Shift.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Shift.Controls.Add(Me.btn_ClearShift)
        Me.tp_Shift.Controls.Add(Me.txt_SearchShift)
        Me.tp_Shift.Controls.Add(Me.chk_AllShift)
        Me.tp_Shift.Controls.Add(Me.dgv_Shift)
        Me.tp_Shift.Controls.Add(Me.btn_ClearShiftGroup)
        Me.tp_Shift.Controls.Add(Me.txt_SearchShiftGroup)
        Me.tp_Shift.Controls.Add(Me.chk_AllShiftGroup)
        Me.tp_Shift.Controls.Add(Me.dgv_ShiftGroup)
        Me.tp_Shift.Location = New System.Drawing.Point(4, 29)
        Me.tp_Shift.Name = "tp_Shift"
        Me.tp_Shift.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Shift.Size = New System.Drawing.Size(891, 388)
        Me.tp_Shift.TabIndex = 11
        Me.tp_Shift.Text = " Shift   "
        '
        'btn_ClearShift
        '
        Me.btn_ClearShift.BackColor = System.Drawing.Color.Transparent
        Me.btn_ClearShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearShift.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearShift.ForeColor = System.Drawing.Color.White
        Me.btn_ClearShift.Image = My.Resources.Resources.cross_script
        Me.btn_ClearShift.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearShift.Location = New System.Drawing.Point(711, 8)
        Me.btn_ClearShift.Name = "btn_ClearShift"
        Me.btn_ClearShift.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearShift.TabIndex = 50
        Me.btn_ClearShift.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShift.UseVisualStyleBackColor = False
        '
        'txt_SearchShift
        '
        Me.txt_SearchShift.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_SearchShift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShift.CustomInputTypeString = Nothing
        Me.txt_SearchShift.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShift.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShift.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShift.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_TEXTANDNUMBER
        Me.txt_SearchShift.IsValidated = False
        Me.txt_SearchShift.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.Location = New System.Drawing.Point(738, 7)
        Me.txt_SearchShift.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.MandatoryField = False
        Me.txt_SearchShift.MaxLength = 20
        Me.txt_SearchShift.Name = "txt_SearchShift"
        Me.txt_SearchShift.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NA
        Me.txt_SearchShift.RegularExpression = Nothing
        Me.txt_SearchShift.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShift.ShowMessage = True
        Me.txt_SearchShift.Size = New System.Drawing.Size(145, 22)
        Me.txt_SearchShift.TabIndex = 49
        '
        'chk_AllShift
        '
        Me.chk_AllShift.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShift.Checked = True
        Me.chk_AllShift.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShift.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShift.Location = New System.Drawing.Point(383, 35)
        Me.chk_AllShift.Name = "chk_AllShift"
        Me.chk_AllShift.Size = New System.Drawing.Size(20, 18)
        Me.chk_AllShift.TabIndex = 48
        Me.chk_AllShift.UseVisualStyleBackColor = False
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
        Me.dgv_Shift.Location = New System.Drawing.Point(373, 31)
        Me.dgv_Shift.Name = "dgv_Shift"
        Me.dgv_Shift.RowHeadersVisible = False
        Me.dgv_Shift.Size = New System.Drawing.Size(519, 361)
        Me.dgv_Shift.TabIndex = 47
        '
        'btn_ClearShiftGroup
        '
        Me.btn_ClearShiftGroup.BackColor = System.Drawing.Color.Transparent
        Me.btn_ClearShiftGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearShiftGroup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearShiftGroup.ForeColor = System.Drawing.Color.White
        Me.btn_ClearShiftGroup.Image = My.Resources.Resources.cross_script
        Me.btn_ClearShiftGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearShiftGroup.Location = New System.Drawing.Point(6, 8)
        Me.btn_ClearShiftGroup.Name = "btn_ClearShiftGroup"
        Me.btn_ClearShiftGroup.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearShiftGroup.TabIndex = 46
        Me.btn_ClearShiftGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShiftGroup.UseVisualStyleBackColor = False
        '
        'txt_SearchShiftGroup
        '
        Me.txt_SearchShiftGroup.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_SearchShiftGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShiftGroup.CustomInputTypeString = Nothing
        Me.txt_SearchShiftGroup.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShiftGroup.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShiftGroup.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShiftGroup.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_TEXTANDNUMBER
        Me.txt_SearchShiftGroup.IsValidated = False
        Me.txt_SearchShiftGroup.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.Location = New System.Drawing.Point(33, 7)
        Me.txt_SearchShiftGroup.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.MandatoryField = False
        Me.txt_SearchShiftGroup.MaxLength = 20
        Me.txt_SearchShiftGroup.Name = "txt_SearchShiftGroup"
        Me.txt_SearchShiftGroup.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NA
        Me.txt_SearchShiftGroup.RegularExpression = Nothing
        Me.txt_SearchShiftGroup.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShiftGroup.ShowMessage = True
        Me.txt_SearchShiftGroup.Size = New System.Drawing.Size(145, 22)
        Me.txt_SearchShiftGroup.TabIndex = 45
        '
        'chk_AllShiftGroup
        '
        Me.chk_AllShiftGroup.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShiftGroup.Checked = True
        Me.chk_AllShiftGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShiftGroup.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllShiftGroup.Name = "chk_AllShiftGroup"
        Me.chk_AllShiftGroup.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllShiftGroup.TabIndex = 44
        Me.chk_AllShiftGroup.UseVisualStyleBackColor = False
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
        Me.dgv_ShiftGroup.Location = New System.Drawing.Point(0, 31)
        Me.dgv_ShiftGroup.Name = "dgv_ShiftGroup"
        Me.dgv_ShiftGroup.RowHeadersVisible = False
        Me.dgv_ShiftGroup.Size = New System.Drawing.Size(374, 361)
        Me.dgv_ShiftGroup.TabIndex = 43
        '
        'tp_AlwMst
        '
        Me.tp_AlwMst.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_AlwMst.Controls.Add(Me.lbl_SearchAlw)
        Me.tp_AlwMst.Controls.Add(Me.btn_ClearAlw)
        Me.tp_AlwMst.Controls.Add(Me.txt_SearchAlw)
        Me.tp_AlwMst.Controls.Add(Me.chk_AllAlw)
        Me.tp_AlwMst.Controls.Add(Me.dgv_Alw)
        Me.tp_AlwMst.Location = New System.Drawing.Point(4, 29)
        Me.tp_AlwMst.Name = "tp_AlwMst"
        Me.tp_AlwMst.Size = New System.Drawing.Size(891, 388)
        Me.tp_AlwMst.TabIndex = 10
        Me.tp_AlwMst.Text = " Allowance   "
        '
        'lbl_SearchAlw
        '
        Me.lbl_SearchAlw.AutoSize = True
        Me.lbl_SearchAlw.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchAlw.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchAlw.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchAlw.Location = New System.Drawing.Point(192, 8)
        Me.lbl_SearchAlw.Name = "lbl_SearchAlw"
        Me.lbl_SearchAlw.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchAlw.TabIndex = 48
        Me.lbl_SearchAlw.Text = "Search"
        Me.lbl_SearchAlw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearAlw
        '
        Me.btn_ClearAlw.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearAlw.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearAlw.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearAlw.ForeColor = System.Drawing.Color.White
        Me.btn_ClearAlw.Image = My.Resources.Resources.cross_script
        Me.btn_ClearAlw.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearAlw.Location = New System.Drawing.Point(4, 6)
        Me.btn_ClearAlw.Name = "btn_ClearAlw"
        Me.btn_ClearAlw.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearAlw.TabIndex = 47
        Me.btn_ClearAlw.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearAlw.UseVisualStyleBackColor = False
        '
        'txt_SearchAlw
        '
        Me.txt_SearchAlw.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_SearchAlw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchAlw.CustomInputTypeString = Nothing
        Me.txt_SearchAlw.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchAlw.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchAlw.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchAlw.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchAlw.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_TEXTANDNUMBER
        Me.txt_SearchAlw.IsValidated = False
        Me.txt_SearchAlw.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchAlw.Location = New System.Drawing.Point(31, 5)
        Me.txt_SearchAlw.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchAlw.MandatoryField = False
        Me.txt_SearchAlw.MaxLength = 20
        Me.txt_SearchAlw.Name = "txt_SearchAlw"
        Me.txt_SearchAlw.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NA
        Me.txt_SearchAlw.RegularExpression = Nothing
        Me.txt_SearchAlw.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchAlw.ShowMessage = True
        Me.txt_SearchAlw.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchAlw.TabIndex = 46
        '
        'chk_AllAlw
        '
        Me.chk_AllAlw.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllAlw.Checked = True
        Me.chk_AllAlw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllAlw.ForeColor = System.Drawing.Color.Black
        Me.chk_AllAlw.Location = New System.Drawing.Point(9, 35)
        Me.chk_AllAlw.Name = "chk_AllAlw"
        Me.chk_AllAlw.Size = New System.Drawing.Size(15, 18)
        Me.chk_AllAlw.TabIndex = 45
        Me.chk_AllAlw.UseVisualStyleBackColor = False
        '
        'dgv_Alw
        '
        Me.dgv_Alw.AllowUserToAddRows = False
        Me.dgv_Alw.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Alw.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_Alw.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Alw.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Alw.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Alw.GridDateFormat = Nothing
        Me.dgv_Alw.Location = New System.Drawing.Point(0, 31)
        Me.dgv_Alw.Name = "dgv_Alw"
        Me.dgv_Alw.RowHeadersVisible = False
        Me.dgv_Alw.Size = New System.Drawing.Size(891, 361)
        Me.dgv_Alw.TabIndex = 44
        '
        'chk_AllTabs
        '
        Me.chk_AllTabs.AutoSize = True
        Me.chk_AllTabs.Checked = True
        Me.chk_AllTabs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllTabs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AllTabs.ForeColor = System.Drawing.Color.LimeGreen
        Me.chk_AllTabs.Location = New System.Drawing.Point(788, 43)
        Me.chk_AllTabs.Name = "chk_AllTabs"
        Me.chk_AllTabs.Size = New System.Drawing.Size(112, 18)
        Me.chk_AllTabs.TabIndex = 42
        Me.chk_AllTabs.Text = "Show All Tabs"
        Me.chk_AllTabs.UseVisualStyleBackColor = True
        '
        'frm_SalaryReportCaller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 492)
        Me.Controls.Add(Me.chk_AllTabs)
        Me.Controls.Add(Me.TC_Filteration)
        Me.Controls.Add(Me.ddl_Branch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_SalaryReportCaller"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.tp_Employee.ResumeLayout(False)
        Me.tp_Employee.PerformLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_PayGrp.ResumeLayout(False)
        Me.tp_PayGrp.PerformLayout()
        CType(Me.dgv_PayGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_EmpGrp.ResumeLayout(False)
        Me.tp_EmpGrp.PerformLayout()
        CType(Me.dgv_EmpGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Grade.ResumeLayout(False)
        Me.tp_Grade.PerformLayout()
        CType(Me.dgv_Grade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Designation.ResumeLayout(False)
        Me.tp_Designation.PerformLayout()
        CType(Me.dgv_Designation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Department.ResumeLayout(False)
        Me.tp_Department.PerformLayout()
        CType(Me.dgv_Department, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Company.ResumeLayout(False)
        Me.tp_Company.PerformLayout()
        CType(Me.dgv_Company, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Main.ResumeLayout(False)
        Me.tp_Main.PerformLayout()
        Me.TC_Filteration.ResumeLayout(False)
        Me.tp_Shift.ResumeLayout(False)
        Me.tp_Shift.PerformLayout()
        CType(Me.dgv_Shift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_ShiftGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_AlwMst.ResumeLayout(False)
        Me.tp_AlwMst.PerformLayout()
        CType(Me.dgv_Alw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
