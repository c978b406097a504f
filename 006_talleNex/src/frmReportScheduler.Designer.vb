Partial Class frmReportScheduler
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportScheduler))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lblReportGroup = New System.Windows.Forms.Label()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.ddlWeekDay = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddl_Branch = New CustomComboBox()
        Me.tp_Employee = New System.Windows.Forms.TabPage()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_EmpList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.tp_Shift = New System.Windows.Forms.TabPage()
        Me.btn_ClearShift = New System.Windows.Forms.Button()
        Me.txt_SearchShift = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_SearchShiftGroup = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllShift = New System.Windows.Forms.CheckBox()
        Me.dgv_Shift = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_AllShiftGroup = New System.Windows.Forms.CheckBox()
        Me.dgv_ShiftGroup = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearShiftGroup = New System.Windows.Forms.Button()
        Me.tp_Grade = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchGrade = New System.Windows.Forms.Label()
        Me.txt_SearchGrade = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllGrade = New System.Windows.Forms.CheckBox()
        Me.dgv_Grade = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearGrade = New System.Windows.Forms.Button()
        Me.tp_Designation = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchDesig = New System.Windows.Forms.Label()
        Me.txt_SearchDesig = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllDesig = New System.Windows.Forms.CheckBox()
        Me.dgv_Designation = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearDesig = New System.Windows.Forms.Button()
        Me.tp_Department = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchDept = New System.Windows.Forms.Label()
        Me.txt_SearchDept = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllDept = New System.Windows.Forms.CheckBox()
        Me.dgv_Department = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClarDept = New System.Windows.Forms.Button()
        Me.tp_Branch = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchBranch = New System.Windows.Forms.Label()
        Me.txt_SearchBranch = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllBranch = New System.Windows.Forms.CheckBox()
        Me.dgv_Branch = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearBranch = New System.Windows.Forms.Button()
        Me.tp_Company = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchComp = New System.Windows.Forms.Label()
        Me.txt_SearchComp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllComp = New System.Windows.Forms.CheckBox()
        Me.dgv_Company = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Pnl_Company = New System.Windows.Forms.Panel()
        Me.Chk_PrintOptionComp = New System.Windows.Forms.CheckBox()
        Me.ddl_CompAlign = New System.Windows.Forms.ComboBox()
        Me.chk_CompNew_Page = New System.Windows.Forms.CheckBox()
        Me.Lbl_CompAlign = New System.Windows.Forms.Label()
        Me.chk_CompAddress = New System.Windows.Forms.CheckBox()
        Me.btn_ClearComp = New System.Windows.Forms.Button()
        Me.tp_Main = New System.Windows.Forms.TabPage()
        Me.ddl_Leave = New CustomComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chk_AllEmp = New System.Windows.Forms.CheckBox()
        Me.txt_DispFields = New System.Windows.Forms.TextBox()
        Me.chk_AllField = New System.Windows.Forms.CheckBox()
        Me.dgv_PrintOption = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ddl_PunchType = New System.Windows.Forms.ComboBox()
        Me.ddl_MachineNo = New CustomComboBox()
        Me.Lbl_MachineNo = New System.Windows.Forms.Label()
        Me.ddl_PunchFrom = New System.Windows.Forms.ComboBox()
        Me.Lbl_PunchFrom = New System.Windows.Forms.Label()
        Me.Lbl_PunchType = New System.Windows.Forms.Label()
        Me.ddl_GroupBy = New System.Windows.Forms.ComboBox()
        Me.Lbl_GroupBy = New System.Windows.Forms.Label()
        Me.ddl_FilterBy = New System.Windows.Forms.ComboBox()
        Me.Lbl_FilterBy = New System.Windows.Forms.Label()
        Me.TC_Filteration = New System.Windows.Forms.TabControl()
        Me.tabReports = New System.Windows.Forms.TabPage()
        Me.dgv_Report = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_ExpandAll = New System.Windows.Forms.CheckBox()
        Me.tcTeam = New System.Windows.Forms.TabPage()
        Me.chkAllTeam = New System.Windows.Forms.CheckBox()
        Me.lblSearchTeam = New System.Windows.Forms.Label()
        Me.txtTeamSearch = New CustomTextBox.CustomTextBox(Me.components)
        Me.btnClearTeam = New System.Windows.Forms.Button()
        Me.dgvTeam = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtShortName = New CustomTextBox.CustomTextBox(Me.components)
        Me.lblBranch = New System.Windows.Forms.Label()
        Me.rdNormal = New System.Windows.Forms.RadioButton()
        Me.rdTeam = New System.Windows.Forms.RadioButton()
        Me.pnl_Header.SuspendLayout()
        Me.tp_Employee.SuspendLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Shift.SuspendLayout()
        CType(Me.dgv_Shift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_ShiftGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Grade.SuspendLayout()
        CType(Me.dgv_Grade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Designation.SuspendLayout()
        CType(Me.dgv_Designation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Department.SuspendLayout()
        CType(Me.dgv_Department, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Branch.SuspendLayout()
        CType(Me.dgv_Branch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Company.SuspendLayout()
        CType(Me.dgv_Company, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl_Company.SuspendLayout()
        Me.tp_Main.SuspendLayout()
        CType(Me.dgv_PrintOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TC_Filteration.SuspendLayout()
        Me.tabReports.SuspendLayout()
        CType(Me.dgv_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcTeam.SuspendLayout()
        CType(Me.dgvTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lblReportGroup)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(900, 35)
        Me.pnl_Header.TabIndex = 1
        '
        'lblReportGroup
        '
        Me.lblReportGroup.AutoSize = True
        Me.lblReportGroup.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportGroup.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblReportGroup.Location = New System.Drawing.Point(423, 6)
        Me.lblReportGroup.Name = "lblReportGroup"
        Me.lblReportGroup.Size = New System.Drawing.Size(92, 17)
        Me.lblReportGroup.TabIndex = 52
        Me.lblReportGroup.Text = "Report Group"
        Me.lblReportGroup.Visible = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(8, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(244, 19)
        Me.lbl_Header.TabIndex = 51
        Me.lbl_Header.Text = "Report Configuration Transaction"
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
        Me.btn_Exit.Location = New System.Drawing.Point(804, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(93, 32)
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
        Me.btn_Save.Location = New System.Drawing.Point(706, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(93, 32)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'ddlWeekDay
        '
        Me.ddlWeekDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlWeekDay.FormattingEnabled = True
        Me.ddlWeekDay.Location = New System.Drawing.Point(105, 71)
        Me.ddlWeekDay.Name = "ddlWeekDay"
        Me.ddlWeekDay.Size = New System.Drawing.Size(210, 22)
        Me.ddlWeekDay.TabIndex = 46
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(7, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 14)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Week Start Day"
        '
        'ddl_Branch
        '
        Me.ddl_Branch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_Branch.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Branch.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Branch.BindedControl = Nothing
        Me.ddl_Branch.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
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
        Me.ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.Classic
        Me.ddl_Branch.DropDownWidth = 141
        Me.ddl_Branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Branch.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Branch.GridLineHorizontal = False
        Me.ddl_Branch.GridLineVertical = False
        Me.ddl_Branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Branch.HighlightBorderOnMouseEvents = True
        Me.ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Branch.Location = New System.Drawing.Point(638, 46)
        Me.ddl_Branch.ManagingFastMouseMoving = True
        Me.ddl_Branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_Branch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Branch.Name = "ddl_Branch"
        Me.ddl_Branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Branch.SelectedItem = Nothing
        Me.ddl_Branch.SelectedValue = Nothing
        Me.ddl_Branch.Size = New System.Drawing.Size(257, 23)
        Me.ddl_Branch.TabIndex = 42
        '
        'tp_Employee
        '
        Me.tp_Employee.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Employee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Employee.Controls.Add(Me.lbl_Search)
        Me.tp_Employee.Controls.Add(Me.txt_Search)
        Me.tp_Employee.Controls.Add(Me.dgv_EmpList)
        Me.tp_Employee.Controls.Add(Me.btn_Clear)
        Me.tp_Employee.Location = New System.Drawing.Point(4, 23)
        Me.tp_Employee.Name = "tp_Employee"
        Me.tp_Employee.Size = New System.Drawing.Size(892, 424)
        Me.tp_Employee.TabIndex = 7
        Me.tp_Employee.Text = " Employee  "
        Me.tp_Employee.ToolTipText = "Select Employee"
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(265, 6)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(44, 14)
        Me.lbl_Search.TabIndex = 27
        Me.lbl_Search.Text = "Search"
        Me.lbl_Search.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoFormat
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(31, 3)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(230, 22)
        Me.txt_Search.TabIndex = 24
        '
        'dgv_EmpList
        '
        Me.dgv_EmpList.AllowUserToAddRows = False
        Me.dgv_EmpList.BackgroundColor = System.Drawing.Color.White
        Me.dgv_EmpList.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_EmpList.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_EmpList.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_EmpList.CellForeColor = System.Drawing.Color.Black
        Me.dgv_EmpList.GridDateFormat = Nothing
        Me.dgv_EmpList.Location = New System.Drawing.Point(-1, 27)
        Me.dgv_EmpList.Name = "dgv_EmpList"
        Me.dgv_EmpList.RowHeadersVisible = False
        Me.dgv_EmpList.Size = New System.Drawing.Size(892, 396)
        Me.dgv_EmpList.TabIndex = 23
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = Global.talleNex.My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(-1, 3)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(30, 22)
        Me.btn_Clear.TabIndex = 25
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'tp_Shift
        '
        Me.tp_Shift.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Shift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Shift.Controls.Add(Me.btn_ClearShift)
        Me.tp_Shift.Controls.Add(Me.txt_SearchShift)
        Me.tp_Shift.Controls.Add(Me.txt_SearchShiftGroup)
        Me.tp_Shift.Controls.Add(Me.chk_AllShift)
        Me.tp_Shift.Controls.Add(Me.dgv_Shift)
        Me.tp_Shift.Controls.Add(Me.chk_AllShiftGroup)
        Me.tp_Shift.Controls.Add(Me.dgv_ShiftGroup)
        Me.tp_Shift.Controls.Add(Me.btn_ClearShiftGroup)
        Me.tp_Shift.Location = New System.Drawing.Point(4, 23)
        Me.tp_Shift.Name = "tp_Shift"
        Me.tp_Shift.Size = New System.Drawing.Size(892, 424)
        Me.tp_Shift.TabIndex = 6
        Me.tp_Shift.Text = " Shift  "
        Me.tp_Shift.ToolTipText = "Select Shift & Shift Group"
        '
        'btn_ClearShift
        '
        Me.btn_ClearShift.BackColor = System.Drawing.Color.Transparent
        Me.btn_ClearShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearShift.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearShift.ForeColor = System.Drawing.Color.White
        Me.btn_ClearShift.Image = Global.talleNex.My.Resources.Resources.cross_script
        Me.btn_ClearShift.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearShift.Location = New System.Drawing.Point(643, 2)
        Me.btn_ClearShift.Name = "btn_ClearShift"
        Me.btn_ClearShift.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearShift.TabIndex = 42
        Me.btn_ClearShift.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShift.UseVisualStyleBackColor = False
        '
        'txt_SearchShift
        '
        Me.txt_SearchShift.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoFormat
        Me.txt_SearchShift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShift.CustomInputTypeString = Nothing
        Me.txt_SearchShift.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShift.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShift.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShift.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchShift.IsValidated = False
        Me.txt_SearchShift.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.Location = New System.Drawing.Point(672, 2)
        Me.txt_SearchShift.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.MandatoryField = False
        Me.txt_SearchShift.MaxLength = 20
        Me.txt_SearchShift.Name = "txt_SearchShift"
        Me.txt_SearchShift.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchShift.RegularExpression = Nothing
        Me.txt_SearchShift.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShift.ShowMessage = True
        Me.txt_SearchShift.Size = New System.Drawing.Size(215, 22)
        Me.txt_SearchShift.TabIndex = 41
        '
        'txt_SearchShiftGroup
        '
        Me.txt_SearchShiftGroup.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoFormat
        Me.txt_SearchShiftGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShiftGroup.CustomInputTypeString = Nothing
        Me.txt_SearchShiftGroup.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShiftGroup.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShiftGroup.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShiftGroup.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchShiftGroup.IsValidated = False
        Me.txt_SearchShiftGroup.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.Location = New System.Drawing.Point(33, 2)
        Me.txt_SearchShiftGroup.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.MandatoryField = False
        Me.txt_SearchShiftGroup.MaxLength = 20
        Me.txt_SearchShiftGroup.Name = "txt_SearchShiftGroup"
        Me.txt_SearchShiftGroup.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchShiftGroup.RegularExpression = Nothing
        Me.txt_SearchShiftGroup.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShiftGroup.ShowMessage = True
        Me.txt_SearchShiftGroup.Size = New System.Drawing.Size(215, 22)
        Me.txt_SearchShiftGroup.TabIndex = 36
        '
        'chk_AllShift
        '
        Me.chk_AllShift.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShift.Checked = True
        Me.chk_AllShift.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShift.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShift.Location = New System.Drawing.Point(441, 30)
        Me.chk_AllShift.Name = "chk_AllShift"
        Me.chk_AllShift.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllShift.TabIndex = 40
        Me.chk_AllShift.UseVisualStyleBackColor = False
        '
        'dgv_Shift
        '
        Me.dgv_Shift.AllowUserToAddRows = False
        Me.dgv_Shift.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Shift.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_Shift.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_Shift.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_Shift.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Shift.GridDateFormat = Nothing
        Me.dgv_Shift.Location = New System.Drawing.Point(430, 27)
        Me.dgv_Shift.Name = "dgv_Shift"
        Me.dgv_Shift.RowHeadersVisible = False
        Me.dgv_Shift.Size = New System.Drawing.Size(461, 396)
        Me.dgv_Shift.TabIndex = 39
        '
        'chk_AllShiftGroup
        '
        Me.chk_AllShiftGroup.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShiftGroup.Checked = True
        Me.chk_AllShiftGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShiftGroup.Location = New System.Drawing.Point(8, 30)
        Me.chk_AllShiftGroup.Name = "chk_AllShiftGroup"
        Me.chk_AllShiftGroup.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllShiftGroup.TabIndex = 35
        Me.chk_AllShiftGroup.UseVisualStyleBackColor = False
        '
        'dgv_ShiftGroup
        '
        Me.dgv_ShiftGroup.AllowUserToAddRows = False
        Me.dgv_ShiftGroup.BackgroundColor = System.Drawing.Color.White
        Me.dgv_ShiftGroup.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_ShiftGroup.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_ShiftGroup.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_ShiftGroup.CellForeColor = System.Drawing.Color.Black
        Me.dgv_ShiftGroup.GridDateFormat = Nothing
        Me.dgv_ShiftGroup.Location = New System.Drawing.Point(-1, 27)
        Me.dgv_ShiftGroup.Name = "dgv_ShiftGroup"
        Me.dgv_ShiftGroup.RowHeadersVisible = False
        Me.dgv_ShiftGroup.Size = New System.Drawing.Size(432, 396)
        Me.dgv_ShiftGroup.TabIndex = 34
        '
        'btn_ClearShiftGroup
        '
        Me.btn_ClearShiftGroup.BackColor = System.Drawing.Color.Transparent
        Me.btn_ClearShiftGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearShiftGroup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearShiftGroup.ForeColor = System.Drawing.Color.White
        Me.btn_ClearShiftGroup.Image = Global.talleNex.My.Resources.Resources.cross_script
        Me.btn_ClearShiftGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearShiftGroup.Location = New System.Drawing.Point(1, 2)
        Me.btn_ClearShiftGroup.Name = "btn_ClearShiftGroup"
        Me.btn_ClearShiftGroup.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearShiftGroup.TabIndex = 37
        Me.btn_ClearShiftGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShiftGroup.UseVisualStyleBackColor = False
        '
        'tp_Grade
        '
        Me.tp_Grade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Grade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Grade.Controls.Add(Me.Lbl_SearchGrade)
        Me.tp_Grade.Controls.Add(Me.txt_SearchGrade)
        Me.tp_Grade.Controls.Add(Me.chk_AllGrade)
        Me.tp_Grade.Controls.Add(Me.dgv_Grade)
        Me.tp_Grade.Controls.Add(Me.btn_ClearGrade)
        Me.tp_Grade.Location = New System.Drawing.Point(4, 23)
        Me.tp_Grade.Name = "tp_Grade"
        Me.tp_Grade.Size = New System.Drawing.Size(892, 424)
        Me.tp_Grade.TabIndex = 5
        Me.tp_Grade.Text = " Grade  "
        Me.tp_Grade.ToolTipText = "Select Grade"
        '
        'Lbl_SearchGrade
        '
        Me.Lbl_SearchGrade.AutoSize = True
        Me.Lbl_SearchGrade.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchGrade.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchGrade.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchGrade.Location = New System.Drawing.Point(266, 8)
        Me.Lbl_SearchGrade.Name = "Lbl_SearchGrade"
        Me.Lbl_SearchGrade.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchGrade.TabIndex = 38
        Me.Lbl_SearchGrade.Text = "Search"
        Me.Lbl_SearchGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_SearchGrade
        '
        Me.txt_SearchGrade.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoFormat
        Me.txt_SearchGrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchGrade.CustomInputTypeString = Nothing
        Me.txt_SearchGrade.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchGrade.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchGrade.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchGrade.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchGrade.IsValidated = False
        Me.txt_SearchGrade.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.Location = New System.Drawing.Point(34, 4)
        Me.txt_SearchGrade.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.MandatoryField = False
        Me.txt_SearchGrade.MaxLength = 20
        Me.txt_SearchGrade.Name = "txt_SearchGrade"
        Me.txt_SearchGrade.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchGrade.RegularExpression = Nothing
        Me.txt_SearchGrade.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchGrade.ShowMessage = True
        Me.txt_SearchGrade.Size = New System.Drawing.Size(230, 22)
        Me.txt_SearchGrade.TabIndex = 36
        '
        'chk_AllGrade
        '
        Me.chk_AllGrade.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllGrade.Checked = True
        Me.chk_AllGrade.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllGrade.ForeColor = System.Drawing.Color.Black
        Me.chk_AllGrade.Location = New System.Drawing.Point(8, 35)
        Me.chk_AllGrade.Name = "chk_AllGrade"
        Me.chk_AllGrade.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllGrade.TabIndex = 35
        Me.chk_AllGrade.UseVisualStyleBackColor = False
        '
        'dgv_Grade
        '
        Me.dgv_Grade.AllowUserToAddRows = False
        Me.dgv_Grade.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Grade.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_Grade.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_Grade.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_Grade.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Grade.GridDateFormat = Nothing
        Me.dgv_Grade.Location = New System.Drawing.Point(-1, 27)
        Me.dgv_Grade.Name = "dgv_Grade"
        Me.dgv_Grade.RowHeadersVisible = False
        Me.dgv_Grade.Size = New System.Drawing.Size(892, 396)
        Me.dgv_Grade.TabIndex = 34
        '
        'btn_ClearGrade
        '
        Me.btn_ClearGrade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearGrade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearGrade.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearGrade.ForeColor = System.Drawing.Color.White
        Me.btn_ClearGrade.Image = Global.talleNex.My.Resources.Resources.cross_script
        Me.btn_ClearGrade.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearGrade.Location = New System.Drawing.Point(2, 4)
        Me.btn_ClearGrade.Name = "btn_ClearGrade"
        Me.btn_ClearGrade.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearGrade.TabIndex = 37
        Me.btn_ClearGrade.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearGrade.UseVisualStyleBackColor = False
        '
        'tp_Designation
        '
        Me.tp_Designation.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Designation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Designation.Controls.Add(Me.Lbl_SearchDesig)
        Me.tp_Designation.Controls.Add(Me.txt_SearchDesig)
        Me.tp_Designation.Controls.Add(Me.chk_AllDesig)
        Me.tp_Designation.Controls.Add(Me.dgv_Designation)
        Me.tp_Designation.Controls.Add(Me.btn_ClearDesig)
        Me.tp_Designation.Location = New System.Drawing.Point(4, 23)
        Me.tp_Designation.Name = "tp_Designation"
        Me.tp_Designation.Size = New System.Drawing.Size(892, 424)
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
        Me.Lbl_SearchDesig.Location = New System.Drawing.Point(268, 7)
        Me.Lbl_SearchDesig.Name = "Lbl_SearchDesig"
        Me.Lbl_SearchDesig.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchDesig.TabIndex = 38
        Me.Lbl_SearchDesig.Text = "Search"
        Me.Lbl_SearchDesig.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_SearchDesig
        '
        Me.txt_SearchDesig.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoFormat
        Me.txt_SearchDesig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDesig.CustomInputTypeString = Nothing
        Me.txt_SearchDesig.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDesig.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDesig.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDesig.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchDesig.IsValidated = False
        Me.txt_SearchDesig.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.Location = New System.Drawing.Point(34, 4)
        Me.txt_SearchDesig.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.MandatoryField = False
        Me.txt_SearchDesig.MaxLength = 20
        Me.txt_SearchDesig.Name = "txt_SearchDesig"
        Me.txt_SearchDesig.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchDesig.RegularExpression = Nothing
        Me.txt_SearchDesig.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchDesig.ShowMessage = True
        Me.txt_SearchDesig.Size = New System.Drawing.Size(230, 22)
        Me.txt_SearchDesig.TabIndex = 36
        '
        'chk_AllDesig
        '
        Me.chk_AllDesig.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllDesig.Checked = True
        Me.chk_AllDesig.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllDesig.ForeColor = System.Drawing.Color.Black
        Me.chk_AllDesig.Location = New System.Drawing.Point(10, 33)
        Me.chk_AllDesig.Name = "chk_AllDesig"
        Me.chk_AllDesig.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllDesig.TabIndex = 35
        Me.chk_AllDesig.UseVisualStyleBackColor = False
        '
        'dgv_Designation
        '
        Me.dgv_Designation.AllowUserToAddRows = False
        Me.dgv_Designation.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Designation.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_Designation.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_Designation.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_Designation.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Designation.GridDateFormat = Nothing
        Me.dgv_Designation.Location = New System.Drawing.Point(0, 29)
        Me.dgv_Designation.Name = "dgv_Designation"
        Me.dgv_Designation.RowHeadersVisible = False
        Me.dgv_Designation.Size = New System.Drawing.Size(892, 396)
        Me.dgv_Designation.TabIndex = 34
        '
        'btn_ClearDesig
        '
        Me.btn_ClearDesig.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearDesig.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearDesig.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearDesig.ForeColor = System.Drawing.Color.White
        Me.btn_ClearDesig.Image = Global.talleNex.My.Resources.Resources.cross_script
        Me.btn_ClearDesig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearDesig.Location = New System.Drawing.Point(-1, 4)
        Me.btn_ClearDesig.Name = "btn_ClearDesig"
        Me.btn_ClearDesig.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearDesig.TabIndex = 37
        Me.btn_ClearDesig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearDesig.UseVisualStyleBackColor = False
        '
        'tp_Department
        '
        Me.tp_Department.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Department.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Department.Controls.Add(Me.Lbl_SearchDept)
        Me.tp_Department.Controls.Add(Me.txt_SearchDept)
        Me.tp_Department.Controls.Add(Me.chk_AllDept)
        Me.tp_Department.Controls.Add(Me.dgv_Department)
        Me.tp_Department.Controls.Add(Me.btn_ClarDept)
        Me.tp_Department.Location = New System.Drawing.Point(4, 23)
        Me.tp_Department.Name = "tp_Department"
        Me.tp_Department.Size = New System.Drawing.Size(892, 424)
        Me.tp_Department.TabIndex = 3
        Me.tp_Department.Text = " Department  "
        Me.tp_Department.ToolTipText = "Select Department"
        '
        'Lbl_SearchDept
        '
        Me.Lbl_SearchDept.AutoSize = True
        Me.Lbl_SearchDept.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchDept.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchDept.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchDept.Location = New System.Drawing.Point(269, 5)
        Me.Lbl_SearchDept.Name = "Lbl_SearchDept"
        Me.Lbl_SearchDept.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchDept.TabIndex = 33
        Me.Lbl_SearchDept.Text = "Search"
        Me.Lbl_SearchDept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_SearchDept
        '
        Me.txt_SearchDept.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoFormat
        Me.txt_SearchDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDept.CustomInputTypeString = Nothing
        Me.txt_SearchDept.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDept.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDept.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDept.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchDept.IsValidated = False
        Me.txt_SearchDept.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.Location = New System.Drawing.Point(33, 3)
        Me.txt_SearchDept.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.MandatoryField = False
        Me.txt_SearchDept.MaxLength = 20
        Me.txt_SearchDept.Name = "txt_SearchDept"
        Me.txt_SearchDept.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchDept.RegularExpression = Nothing
        Me.txt_SearchDept.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchDept.ShowMessage = True
        Me.txt_SearchDept.Size = New System.Drawing.Size(230, 22)
        Me.txt_SearchDept.TabIndex = 31
        '
        'chk_AllDept
        '
        Me.chk_AllDept.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllDept.Checked = True
        Me.chk_AllDept.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllDept.ForeColor = System.Drawing.Color.Black
        Me.chk_AllDept.Location = New System.Drawing.Point(10, 31)
        Me.chk_AllDept.Name = "chk_AllDept"
        Me.chk_AllDept.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllDept.TabIndex = 17
        Me.chk_AllDept.UseVisualStyleBackColor = False
        '
        'dgv_Department
        '
        Me.dgv_Department.AllowUserToAddRows = False
        Me.dgv_Department.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Department.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_Department.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_Department.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_Department.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Department.GridDateFormat = Nothing
        Me.dgv_Department.Location = New System.Drawing.Point(-1, 27)
        Me.dgv_Department.Name = "dgv_Department"
        Me.dgv_Department.RowHeadersVisible = False
        Me.dgv_Department.Size = New System.Drawing.Size(892, 396)
        Me.dgv_Department.TabIndex = 16
        '
        'btn_ClarDept
        '
        Me.btn_ClarDept.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClarDept.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClarDept.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClarDept.ForeColor = System.Drawing.Color.White
        Me.btn_ClarDept.Image = Global.talleNex.My.Resources.Resources.cross_script
        Me.btn_ClarDept.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClarDept.Location = New System.Drawing.Point(2, 3)
        Me.btn_ClarDept.Name = "btn_ClarDept"
        Me.btn_ClarDept.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClarDept.TabIndex = 32
        Me.btn_ClarDept.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClarDept.UseVisualStyleBackColor = False
        '
        'tp_Branch
        '
        Me.tp_Branch.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Branch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Branch.Controls.Add(Me.Lbl_SearchBranch)
        Me.tp_Branch.Controls.Add(Me.txt_SearchBranch)
        Me.tp_Branch.Controls.Add(Me.chk_AllBranch)
        Me.tp_Branch.Controls.Add(Me.dgv_Branch)
        Me.tp_Branch.Controls.Add(Me.btn_ClearBranch)
        Me.tp_Branch.Location = New System.Drawing.Point(4, 23)
        Me.tp_Branch.Name = "tp_Branch"
        Me.tp_Branch.Size = New System.Drawing.Size(892, 424)
        Me.tp_Branch.TabIndex = 2
        Me.tp_Branch.Text = " Location/Branch  "
        Me.tp_Branch.ToolTipText = "Select Location/Branch"
        '
        'Lbl_SearchBranch
        '
        Me.Lbl_SearchBranch.AutoSize = True
        Me.Lbl_SearchBranch.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchBranch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchBranch.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchBranch.Location = New System.Drawing.Point(267, 8)
        Me.Lbl_SearchBranch.Name = "Lbl_SearchBranch"
        Me.Lbl_SearchBranch.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchBranch.TabIndex = 33
        Me.Lbl_SearchBranch.Text = "Search"
        Me.Lbl_SearchBranch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_SearchBranch
        '
        Me.txt_SearchBranch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoFormat
        Me.txt_SearchBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchBranch.CustomInputTypeString = Nothing
        Me.txt_SearchBranch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchBranch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchBranch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchBranch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchBranch.IsValidated = False
        Me.txt_SearchBranch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.Location = New System.Drawing.Point(35, 4)
        Me.txt_SearchBranch.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.MandatoryField = False
        Me.txt_SearchBranch.MaxLength = 20
        Me.txt_SearchBranch.Name = "txt_SearchBranch"
        Me.txt_SearchBranch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchBranch.RegularExpression = Nothing
        Me.txt_SearchBranch.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchBranch.ShowMessage = True
        Me.txt_SearchBranch.Size = New System.Drawing.Size(230, 22)
        Me.txt_SearchBranch.TabIndex = 31
        '
        'chk_AllBranch
        '
        Me.chk_AllBranch.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllBranch.Checked = True
        Me.chk_AllBranch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllBranch.ForeColor = System.Drawing.Color.Black
        Me.chk_AllBranch.Location = New System.Drawing.Point(10, 31)
        Me.chk_AllBranch.Name = "chk_AllBranch"
        Me.chk_AllBranch.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllBranch.TabIndex = 16
        Me.chk_AllBranch.UseVisualStyleBackColor = False
        '
        'dgv_Branch
        '
        Me.dgv_Branch.AllowUserToAddRows = False
        Me.dgv_Branch.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Branch.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_Branch.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_Branch.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_Branch.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Branch.GridDateFormat = Nothing
        Me.dgv_Branch.Location = New System.Drawing.Point(-1, 27)
        Me.dgv_Branch.Name = "dgv_Branch"
        Me.dgv_Branch.RowHeadersVisible = False
        Me.dgv_Branch.Size = New System.Drawing.Size(892, 396)
        Me.dgv_Branch.TabIndex = 15
        '
        'btn_ClearBranch
        '
        Me.btn_ClearBranch.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearBranch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearBranch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearBranch.ForeColor = System.Drawing.Color.White
        Me.btn_ClearBranch.Image = Global.talleNex.My.Resources.Resources.cross_script
        Me.btn_ClearBranch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearBranch.Location = New System.Drawing.Point(2, 4)
        Me.btn_ClearBranch.Name = "btn_ClearBranch"
        Me.btn_ClearBranch.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearBranch.TabIndex = 32
        Me.btn_ClearBranch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearBranch.UseVisualStyleBackColor = False
        '
        'tp_Company
        '
        Me.tp_Company.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Company.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Company.Controls.Add(Me.Lbl_SearchComp)
        Me.tp_Company.Controls.Add(Me.txt_SearchComp)
        Me.tp_Company.Controls.Add(Me.chk_AllComp)
        Me.tp_Company.Controls.Add(Me.dgv_Company)
        Me.tp_Company.Controls.Add(Me.Pnl_Company)
        Me.tp_Company.Controls.Add(Me.btn_ClearComp)
        Me.tp_Company.Location = New System.Drawing.Point(4, 23)
        Me.tp_Company.Name = "tp_Company"
        Me.tp_Company.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Company.Size = New System.Drawing.Size(892, 424)
        Me.tp_Company.TabIndex = 1
        Me.tp_Company.Text = " Company  "
        Me.tp_Company.ToolTipText = "Select Company"
        '
        'Lbl_SearchComp
        '
        Me.Lbl_SearchComp.AutoSize = True
        Me.Lbl_SearchComp.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchComp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchComp.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchComp.Location = New System.Drawing.Point(271, 7)
        Me.Lbl_SearchComp.Name = "Lbl_SearchComp"
        Me.Lbl_SearchComp.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchComp.TabIndex = 30
        Me.Lbl_SearchComp.Text = "Search"
        Me.Lbl_SearchComp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_SearchComp
        '
        Me.txt_SearchComp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoFormat
        Me.txt_SearchComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchComp.CustomInputTypeString = Nothing
        Me.txt_SearchComp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchComp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchComp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchComp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txt_SearchComp.IsValidated = False
        Me.txt_SearchComp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.Location = New System.Drawing.Point(36, 3)
        Me.txt_SearchComp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.MandatoryField = False
        Me.txt_SearchComp.MaxLength = 20
        Me.txt_SearchComp.Name = "txt_SearchComp"
        Me.txt_SearchComp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txt_SearchComp.RegularExpression = Nothing
        Me.txt_SearchComp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchComp.ShowMessage = True
        Me.txt_SearchComp.Size = New System.Drawing.Size(230, 22)
        Me.txt_SearchComp.TabIndex = 28
        '
        'chk_AllComp
        '
        Me.chk_AllComp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllComp.Checked = True
        Me.chk_AllComp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllComp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllComp.Location = New System.Drawing.Point(10, 31)
        Me.chk_AllComp.Name = "chk_AllComp"
        Me.chk_AllComp.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllComp.TabIndex = 18
        Me.chk_AllComp.UseVisualStyleBackColor = False
        '
        'dgv_Company
        '
        Me.dgv_Company.AllowUserToAddRows = False
        Me.dgv_Company.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Company.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_Company.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_Company.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_Company.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Company.GridDateFormat = Nothing
        Me.dgv_Company.Location = New System.Drawing.Point(-1, 27)
        Me.dgv_Company.Name = "dgv_Company"
        Me.dgv_Company.RowHeadersVisible = False
        Me.dgv_Company.Size = New System.Drawing.Size(892, 396)
        Me.dgv_Company.TabIndex = 17
        '
        'Pnl_Company
        '
        Me.Pnl_Company.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Company.Controls.Add(Me.Chk_PrintOptionComp)
        Me.Pnl_Company.Controls.Add(Me.ddl_CompAlign)
        Me.Pnl_Company.Controls.Add(Me.chk_CompNew_Page)
        Me.Pnl_Company.Controls.Add(Me.Lbl_CompAlign)
        Me.Pnl_Company.Controls.Add(Me.chk_CompAddress)
        Me.Pnl_Company.Location = New System.Drawing.Point(6, 344)
        Me.Pnl_Company.Name = "Pnl_Company"
        Me.Pnl_Company.Size = New System.Drawing.Size(138, 38)
        Me.Pnl_Company.TabIndex = 31
        Me.Pnl_Company.Visible = False
        '
        'Chk_PrintOptionComp
        '
        Me.Chk_PrintOptionComp.Appearance = System.Windows.Forms.Appearance.Button
        Me.Chk_PrintOptionComp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Chk_PrintOptionComp.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.Chk_PrintOptionComp.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Chk_PrintOptionComp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_PrintOptionComp.ForeColor = System.Drawing.Color.White
        Me.Chk_PrintOptionComp.Location = New System.Drawing.Point(0, 0)
        Me.Chk_PrintOptionComp.Name = "Chk_PrintOptionComp"
        Me.Chk_PrintOptionComp.Size = New System.Drawing.Size(135, 36)
        Me.Chk_PrintOptionComp.TabIndex = 34
        Me.Chk_PrintOptionComp.Text = "Print Option (>>)"
        Me.Chk_PrintOptionComp.UseVisualStyleBackColor = False
        '
        'ddl_CompAlign
        '
        Me.ddl_CompAlign.FormattingEnabled = True
        Me.ddl_CompAlign.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.ddl_CompAlign.Location = New System.Drawing.Point(595, 20)
        Me.ddl_CompAlign.Name = "ddl_CompAlign"
        Me.ddl_CompAlign.Size = New System.Drawing.Size(96, 22)
        Me.ddl_CompAlign.TabIndex = 32
        '
        'chk_CompNew_Page
        '
        Me.chk_CompNew_Page.AutoSize = True
        Me.chk_CompNew_Page.Location = New System.Drawing.Point(337, 1)
        Me.chk_CompNew_Page.Name = "chk_CompNew_Page"
        Me.chk_CompNew_Page.Size = New System.Drawing.Size(184, 18)
        Me.chk_CompNew_Page.TabIndex = 0
        Me.chk_CompNew_Page.Text = "Each Company on New Page"
        Me.chk_CompNew_Page.UseVisualStyleBackColor = True
        '
        'Lbl_CompAlign
        '
        Me.Lbl_CompAlign.AutoSize = True
        Me.Lbl_CompAlign.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_CompAlign.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CompAlign.ForeColor = System.Drawing.Color.Black
        Me.Lbl_CompAlign.Location = New System.Drawing.Point(591, 3)
        Me.Lbl_CompAlign.Name = "Lbl_CompAlign"
        Me.Lbl_CompAlign.Size = New System.Drawing.Size(119, 14)
        Me.Lbl_CompAlign.TabIndex = 31
        Me.Lbl_CompAlign.Text = "Horizontal Alignment"
        Me.Lbl_CompAlign.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_CompAddress
        '
        Me.chk_CompAddress.AutoSize = True
        Me.chk_CompAddress.Location = New System.Drawing.Point(337, 23)
        Me.chk_CompAddress.Name = "chk_CompAddress"
        Me.chk_CompAddress.Size = New System.Drawing.Size(172, 18)
        Me.chk_CompAddress.TabIndex = 1
        Me.chk_CompAddress.Text = "Print Communication Detail"
        Me.chk_CompAddress.UseVisualStyleBackColor = True
        '
        'btn_ClearComp
        '
        Me.btn_ClearComp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearComp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearComp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearComp.ForeColor = System.Drawing.Color.White
        Me.btn_ClearComp.Image = Global.talleNex.My.Resources.Resources.cross_script
        Me.btn_ClearComp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearComp.Location = New System.Drawing.Point(2, 3)
        Me.btn_ClearComp.Name = "btn_ClearComp"
        Me.btn_ClearComp.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearComp.TabIndex = 29
        Me.btn_ClearComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearComp.UseVisualStyleBackColor = False
        '
        'tp_Main
        '
        Me.tp_Main.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Main.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Main.Controls.Add(Me.ddl_Leave)
        Me.tp_Main.Controls.Add(Me.Label1)
        Me.tp_Main.Controls.Add(Me.chk_AllEmp)
        Me.tp_Main.Controls.Add(Me.txt_DispFields)
        Me.tp_Main.Controls.Add(Me.chk_AllField)
        Me.tp_Main.Controls.Add(Me.dgv_PrintOption)
        Me.tp_Main.Controls.Add(Me.ddl_PunchType)
        Me.tp_Main.Controls.Add(Me.ddl_MachineNo)
        Me.tp_Main.Controls.Add(Me.Lbl_MachineNo)
        Me.tp_Main.Controls.Add(Me.ddl_PunchFrom)
        Me.tp_Main.Controls.Add(Me.Lbl_PunchFrom)
        Me.tp_Main.Controls.Add(Me.Lbl_PunchType)
        Me.tp_Main.Controls.Add(Me.ddl_GroupBy)
        Me.tp_Main.Controls.Add(Me.Lbl_GroupBy)
        Me.tp_Main.Controls.Add(Me.ddl_FilterBy)
        Me.tp_Main.Controls.Add(Me.Lbl_FilterBy)
        Me.tp_Main.Location = New System.Drawing.Point(4, 23)
        Me.tp_Main.Name = "tp_Main"
        Me.tp_Main.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Main.Size = New System.Drawing.Size(892, 424)
        Me.tp_Main.TabIndex = 0
        Me.tp_Main.Text = " Report Selection"
        '
        'ddl_Leave
        '
        Me.ddl_Leave.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Leave.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Leave.BindedControl = CType(resources.GetObject("ddl_Leave.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Leave.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Leave.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Leave.ColumnNum = 2
        Me.ddl_Leave.ColumnWidth = "121;0"
        Me.ddl_Leave.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Leave.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Leave.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Leave.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Leave.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Leave.DisplayMember = "Text"
        Me.ddl_Leave.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Leave.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Leave.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Leave.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Leave.DropDownStyle = CustomComboBox.CustomDropDownStyle.Classic
        Me.ddl_Leave.DropDownWidth = 141
        Me.ddl_Leave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Leave.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Leave.GridLineHorizontal = False
        Me.ddl_Leave.GridLineVertical = False
        Me.ddl_Leave.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Leave.HighlightBorderOnMouseEvents = True
        Me.ddl_Leave.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Leave.Location = New System.Drawing.Point(422, 7)
        Me.ddl_Leave.ManagingFastMouseMoving = True
        Me.ddl_Leave.ManagingFastMouseMovingInterval = 30
        Me.ddl_Leave.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Leave.Name = "ddl_Leave"
        Me.ddl_Leave.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Leave.SelectedItem = Nothing
        Me.ddl_Leave.SelectedValue = Nothing
        Me.ddl_Leave.Size = New System.Drawing.Size(178, 23)
        Me.ddl_Leave.TabIndex = 46
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(347, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 14)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Leave Type"
        '
        'chk_AllEmp
        '
        Me.chk_AllEmp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmp.Checked = True
        Me.chk_AllEmp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmp.Location = New System.Drawing.Point(324, 10)
        Me.chk_AllEmp.Name = "chk_AllEmp"
        Me.chk_AllEmp.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllEmp.TabIndex = 26
        Me.chk_AllEmp.UseVisualStyleBackColor = False
        Me.chk_AllEmp.Visible = False
        '
        'txt_DispFields
        '
        Me.txt_DispFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_DispFields.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_DispFields.Location = New System.Drawing.Point(86, 363)
        Me.txt_DispFields.Multiline = True
        Me.txt_DispFields.Name = "txt_DispFields"
        Me.txt_DispFields.ReadOnly = True
        Me.txt_DispFields.Size = New System.Drawing.Size(36, 25)
        Me.txt_DispFields.TabIndex = 44
        Me.txt_DispFields.Visible = False
        '
        'chk_AllField
        '
        Me.chk_AllField.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_AllField.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllField.ForeColor = System.Drawing.Color.White
        Me.chk_AllField.Location = New System.Drawing.Point(131, 369)
        Me.chk_AllField.Name = "chk_AllField"
        Me.chk_AllField.Size = New System.Drawing.Size(17, 16)
        Me.chk_AllField.TabIndex = 43
        Me.chk_AllField.UseVisualStyleBackColor = False
        Me.chk_AllField.Visible = False
        '
        'dgv_PrintOption
        '
        Me.dgv_PrintOption.AllowUserToAddRows = False
        Me.dgv_PrintOption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_PrintOption.BackgroundColor = System.Drawing.Color.White
        Me.dgv_PrintOption.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_PrintOption.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_PrintOption.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_PrintOption.CellForeColor = System.Drawing.Color.Black
        Me.dgv_PrintOption.GridDateFormat = Nothing
        Me.dgv_PrintOption.Location = New System.Drawing.Point(129, 367)
        Me.dgv_PrintOption.Name = "dgv_PrintOption"
        Me.dgv_PrintOption.RowHeadersVisible = False
        Me.dgv_PrintOption.Size = New System.Drawing.Size(45, 20)
        Me.dgv_PrintOption.TabIndex = 42
        Me.dgv_PrintOption.Visible = False
        '
        'ddl_PunchType
        '
        Me.ddl_PunchType.BackColor = System.Drawing.Color.White
        Me.ddl_PunchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_PunchType.FormattingEnabled = True
        Me.ddl_PunchType.Location = New System.Drawing.Point(80, 54)
        Me.ddl_PunchType.Name = "ddl_PunchType"
        Me.ddl_PunchType.Size = New System.Drawing.Size(154, 22)
        Me.ddl_PunchType.TabIndex = 40
        '
        'ddl_MachineNo
        '
        Me.ddl_MachineNo.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_MachineNo.ArrowColor = System.Drawing.Color.Black
        Me.ddl_MachineNo.BindedControl = CType(resources.GetObject("ddl_MachineNo.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_MachineNo.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_MachineNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_MachineNo.ColumnNum = 2
        Me.ddl_MachineNo.ColumnWidth = "121;0"
        Me.ddl_MachineNo.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_MachineNo.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_MachineNo.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_MachineNo.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_MachineNo.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_MachineNo.DisplayMember = "Text"
        Me.ddl_MachineNo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_MachineNo.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_MachineNo.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_MachineNo.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_MachineNo.DropDownStyle = CustomComboBox.CustomDropDownStyle.Classic
        Me.ddl_MachineNo.DropDownWidth = 141
        Me.ddl_MachineNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_MachineNo.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_MachineNo.GridLineHorizontal = False
        Me.ddl_MachineNo.GridLineVertical = False
        Me.ddl_MachineNo.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_MachineNo.HighlightBorderOnMouseEvents = True
        Me.ddl_MachineNo.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_MachineNo.Location = New System.Drawing.Point(422, 30)
        Me.ddl_MachineNo.ManagingFastMouseMoving = True
        Me.ddl_MachineNo.ManagingFastMouseMovingInterval = 30
        Me.ddl_MachineNo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_MachineNo.Name = "ddl_MachineNo"
        Me.ddl_MachineNo.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_MachineNo.SelectedItem = Nothing
        Me.ddl_MachineNo.SelectedValue = Nothing
        Me.ddl_MachineNo.Size = New System.Drawing.Size(178, 23)
        Me.ddl_MachineNo.TabIndex = 38
        '
        'Lbl_MachineNo
        '
        Me.Lbl_MachineNo.AutoSize = True
        Me.Lbl_MachineNo.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_MachineNo.ForeColor = System.Drawing.Color.White
        Me.Lbl_MachineNo.Location = New System.Drawing.Point(347, 34)
        Me.Lbl_MachineNo.Name = "Lbl_MachineNo"
        Me.Lbl_MachineNo.Size = New System.Drawing.Size(69, 14)
        Me.Lbl_MachineNo.TabIndex = 37
        Me.Lbl_MachineNo.Text = "Att. Device"
        '
        'ddl_PunchFrom
        '
        Me.ddl_PunchFrom.BackColor = System.Drawing.Color.White
        Me.ddl_PunchFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_PunchFrom.FormattingEnabled = True
        Me.ddl_PunchFrom.Location = New System.Drawing.Point(422, 54)
        Me.ddl_PunchFrom.Name = "ddl_PunchFrom"
        Me.ddl_PunchFrom.Size = New System.Drawing.Size(178, 22)
        Me.ddl_PunchFrom.TabIndex = 36
        '
        'Lbl_PunchFrom
        '
        Me.Lbl_PunchFrom.AutoSize = True
        Me.Lbl_PunchFrom.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PunchFrom.ForeColor = System.Drawing.Color.White
        Me.Lbl_PunchFrom.Location = New System.Drawing.Point(347, 57)
        Me.Lbl_PunchFrom.Name = "Lbl_PunchFrom"
        Me.Lbl_PunchFrom.Size = New System.Drawing.Size(72, 14)
        Me.Lbl_PunchFrom.TabIndex = 35
        Me.Lbl_PunchFrom.Text = "Punch From"
        '
        'Lbl_PunchType
        '
        Me.Lbl_PunchType.AutoSize = True
        Me.Lbl_PunchType.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PunchType.ForeColor = System.Drawing.Color.White
        Me.Lbl_PunchType.Location = New System.Drawing.Point(5, 57)
        Me.Lbl_PunchType.Name = "Lbl_PunchType"
        Me.Lbl_PunchType.Size = New System.Drawing.Size(73, 14)
        Me.Lbl_PunchType.TabIndex = 34
        Me.Lbl_PunchType.Text = "Punch Type"
        '
        'ddl_GroupBy
        '
        Me.ddl_GroupBy.BackColor = System.Drawing.Color.White
        Me.ddl_GroupBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_GroupBy.FormattingEnabled = True
        Me.ddl_GroupBy.Location = New System.Drawing.Point(80, 31)
        Me.ddl_GroupBy.Name = "ddl_GroupBy"
        Me.ddl_GroupBy.Size = New System.Drawing.Size(154, 22)
        Me.ddl_GroupBy.TabIndex = 27
        '
        'Lbl_GroupBy
        '
        Me.Lbl_GroupBy.AutoSize = True
        Me.Lbl_GroupBy.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_GroupBy.ForeColor = System.Drawing.Color.White
        Me.Lbl_GroupBy.Location = New System.Drawing.Point(5, 34)
        Me.Lbl_GroupBy.Name = "Lbl_GroupBy"
        Me.Lbl_GroupBy.Size = New System.Drawing.Size(57, 14)
        Me.Lbl_GroupBy.TabIndex = 26
        Me.Lbl_GroupBy.Text = "Group By"
        '
        'ddl_FilterBy
        '
        Me.ddl_FilterBy.BackColor = System.Drawing.Color.White
        Me.ddl_FilterBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_FilterBy.FormattingEnabled = True
        Me.ddl_FilterBy.Location = New System.Drawing.Point(80, 8)
        Me.ddl_FilterBy.Name = "ddl_FilterBy"
        Me.ddl_FilterBy.Size = New System.Drawing.Size(154, 22)
        Me.ddl_FilterBy.TabIndex = 11
        '
        'Lbl_FilterBy
        '
        Me.Lbl_FilterBy.AutoSize = True
        Me.Lbl_FilterBy.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FilterBy.ForeColor = System.Drawing.Color.White
        Me.Lbl_FilterBy.Location = New System.Drawing.Point(5, 10)
        Me.Lbl_FilterBy.Name = "Lbl_FilterBy"
        Me.Lbl_FilterBy.Size = New System.Drawing.Size(50, 14)
        Me.Lbl_FilterBy.TabIndex = 10
        Me.Lbl_FilterBy.Text = "Filter By"
        '
        'TC_Filteration
        '
        Me.TC_Filteration.Controls.Add(Me.tp_Main)
        Me.TC_Filteration.Controls.Add(Me.tp_Company)
        Me.TC_Filteration.Controls.Add(Me.tp_Branch)
        Me.TC_Filteration.Controls.Add(Me.tp_Department)
        Me.TC_Filteration.Controls.Add(Me.tp_Designation)
        Me.TC_Filteration.Controls.Add(Me.tp_Grade)
        Me.TC_Filteration.Controls.Add(Me.tp_Shift)
        Me.TC_Filteration.Controls.Add(Me.tp_Employee)
        Me.TC_Filteration.Controls.Add(Me.tabReports)
        Me.TC_Filteration.Controls.Add(Me.tcTeam)
        Me.TC_Filteration.Location = New System.Drawing.Point(0, 99)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(900, 451)
        Me.TC_Filteration.TabIndex = 6
        '
        'tabReports
        '
        Me.tabReports.Controls.Add(Me.dgv_Report)
        Me.tabReports.Controls.Add(Me.chk_ExpandAll)
        Me.tabReports.Location = New System.Drawing.Point(4, 23)
        Me.tabReports.Name = "tabReports"
        Me.tabReports.Padding = New System.Windows.Forms.Padding(3)
        Me.tabReports.Size = New System.Drawing.Size(892, 424)
        Me.tabReports.TabIndex = 8
        Me.tabReports.Text = "Reports"
        Me.tabReports.UseVisualStyleBackColor = True
        '
        'dgv_Report
        '
        Me.dgv_Report.AllowUserToAddRows = False
        Me.dgv_Report.AllowUserToResizeRows = False
        Me.dgv_Report.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Report.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Report.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Report.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Report.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Report.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Report.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgv_Report.GridDateFormat = Nothing
        Me.dgv_Report.Location = New System.Drawing.Point(3, 29)
        Me.dgv_Report.Name = "dgv_Report"
        Me.dgv_Report.RowHeadersVisible = False
        Me.dgv_Report.Size = New System.Drawing.Size(886, 392)
        Me.dgv_Report.TabIndex = 26
        '
        'chk_ExpandAll
        '
        Me.chk_ExpandAll.AutoSize = True
        Me.chk_ExpandAll.Location = New System.Drawing.Point(10, 5)
        Me.chk_ExpandAll.Name = "chk_ExpandAll"
        Me.chk_ExpandAll.Size = New System.Drawing.Size(82, 18)
        Me.chk_ExpandAll.TabIndex = 25
        Me.chk_ExpandAll.Text = "Expand All"
        Me.chk_ExpandAll.UseVisualStyleBackColor = True
        '
        'tcTeam
        '
        Me.tcTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tcTeam.Controls.Add(Me.chkAllTeam)
        Me.tcTeam.Controls.Add(Me.lblSearchTeam)
        Me.tcTeam.Controls.Add(Me.txtTeamSearch)
        Me.tcTeam.Controls.Add(Me.btnClearTeam)
        Me.tcTeam.Controls.Add(Me.dgvTeam)
        Me.tcTeam.Location = New System.Drawing.Point(4, 23)
        Me.tcTeam.Name = "tcTeam"
        Me.tcTeam.Padding = New System.Windows.Forms.Padding(3)
        Me.tcTeam.Size = New System.Drawing.Size(892, 424)
        Me.tcTeam.TabIndex = 9
        Me.tcTeam.Text = "Team"
        '
        'chkAllTeam
        '
        Me.chkAllTeam.BackColor = System.Drawing.SystemColors.Control
        Me.chkAllTeam.Checked = True
        Me.chkAllTeam.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAllTeam.ForeColor = System.Drawing.Color.Black
        Me.chkAllTeam.Location = New System.Drawing.Point(10, 31)
        Me.chkAllTeam.Name = "chkAllTeam"
        Me.chkAllTeam.Size = New System.Drawing.Size(17, 19)
        Me.chkAllTeam.TabIndex = 36
        Me.chkAllTeam.UseVisualStyleBackColor = False
        '
        'lblSearchTeam
        '
        Me.lblSearchTeam.AutoSize = True
        Me.lblSearchTeam.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchTeam.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchTeam.ForeColor = System.Drawing.Color.White
        Me.lblSearchTeam.Location = New System.Drawing.Point(271, 5)
        Me.lblSearchTeam.Name = "lblSearchTeam"
        Me.lblSearchTeam.Size = New System.Drawing.Size(44, 14)
        Me.lblSearchTeam.TabIndex = 30
        Me.lblSearchTeam.Text = "Search"
        Me.lblSearchTeam.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTeamSearch
        '
        Me.txtTeamSearch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoFormat
        Me.txtTeamSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTeamSearch.CustomInputTypeString = Nothing
        Me.txtTeamSearch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtTeamSearch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtTeamSearch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtTeamSearch.ForeColor = System.Drawing.Color.Black
        Me.txtTeamSearch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txtTeamSearch.IsValidated = False
        Me.txtTeamSearch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtTeamSearch.Location = New System.Drawing.Point(35, 3)
        Me.txtTeamSearch.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTeamSearch.MandatoryField = False
        Me.txtTeamSearch.MaxLength = 20
        Me.txtTeamSearch.Name = "txtTeamSearch"
        Me.txtTeamSearch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txtTeamSearch.RegularExpression = Nothing
        Me.txtTeamSearch.RegularExpressionErrorMessage = Nothing
        Me.txtTeamSearch.ShowMessage = True
        Me.txtTeamSearch.Size = New System.Drawing.Size(230, 22)
        Me.txtTeamSearch.TabIndex = 28
        '
        'btnClearTeam
        '
        Me.btnClearTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClearTeam.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClearTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearTeam.ForeColor = System.Drawing.Color.White
        Me.btnClearTeam.Image = Global.talleNex.My.Resources.Resources.cross_script
        Me.btnClearTeam.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearTeam.Location = New System.Drawing.Point(3, 3)
        Me.btnClearTeam.Name = "btnClearTeam"
        Me.btnClearTeam.Size = New System.Drawing.Size(30, 22)
        Me.btnClearTeam.TabIndex = 29
        Me.btnClearTeam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearTeam.UseVisualStyleBackColor = False
        '
        'dgvTeam
        '
        Me.dgvTeam.AllowUserToAddRows = False
        Me.dgvTeam.BackgroundColor = System.Drawing.Color.White
        Me.dgvTeam.CellBackgroundColor = System.Drawing.Color.White
        Me.dgvTeam.CellEditColorAfter = System.Drawing.Color.White
        Me.dgvTeam.CellEditColorBegin = System.Drawing.Color.White
        Me.dgvTeam.CellForeColor = System.Drawing.Color.Black
        Me.dgvTeam.GridDateFormat = Nothing
        Me.dgvTeam.Location = New System.Drawing.Point(0, 27)
        Me.dgvTeam.Name = "dgvTeam"
        Me.dgvTeam.RowHeadersVisible = False
        Me.dgvTeam.Size = New System.Drawing.Size(892, 397)
        Me.dgvTeam.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 14)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Name"
        '
        'txtName
        '
        Me.txtName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoFormat
        Me.txtName.CustomInputTypeString = Nothing
        Me.txtName.DisabledBackColor = System.Drawing.Color.White
        Me.txtName.DisabledForeColor = System.Drawing.Color.Black
        Me.txtName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txtName.IsValidated = False
        Me.txtName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtName.Location = New System.Drawing.Point(105, 47)
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.MandatoryField = False
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txtName.RegularExpression = Nothing
        Me.txtName.RegularExpressionErrorMessage = Nothing
        Me.txtName.ShowMessage = True
        Me.txtName.Size = New System.Drawing.Size(210, 22)
        Me.txtName.TabIndex = 21
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(327, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 14)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Short Name"
        '
        'txtShortName
        '
        Me.txtShortName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoFormat
        Me.txtShortName.CustomInputTypeString = Nothing
        Me.txtShortName.DisabledBackColor = System.Drawing.Color.White
        Me.txtShortName.DisabledForeColor = System.Drawing.Color.Black
        Me.txtShortName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtShortName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.All
        Me.txtShortName.IsValidated = False
        Me.txtShortName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtShortName.Location = New System.Drawing.Point(401, 47)
        Me.txtShortName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtShortName.MandatoryField = False
        Me.txtShortName.MaxLength = 50
        Me.txtShortName.Name = "txtShortName"
        Me.txtShortName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NotApplicable
        Me.txtShortName.RegularExpression = Nothing
        Me.txtShortName.RegularExpressionErrorMessage = Nothing
        Me.txtShortName.ShowMessage = True
        Me.txtShortName.Size = New System.Drawing.Size(184, 22)
        Me.txtShortName.TabIndex = 23
        '
        'lblBranch
        '
        Me.lblBranch.AutoSize = True
        Me.lblBranch.Location = New System.Drawing.Point(591, 50)
        Me.lblBranch.Name = "lblBranch"
        Me.lblBranch.Size = New System.Drawing.Size(44, 14)
        Me.lblBranch.TabIndex = 47
        Me.lblBranch.Text = "Branch"
        '
        'rdNormal
        '
        Me.rdNormal.AutoSize = True
        Me.rdNormal.Checked = True
        Me.rdNormal.Location = New System.Drawing.Point(330, 75)
        Me.rdNormal.Name = "rdNormal"
        Me.rdNormal.Size = New System.Drawing.Size(62, 18)
        Me.rdNormal.TabIndex = 53
        Me.rdNormal.TabStop = True
        Me.rdNormal.Text = "Normal"
        Me.rdNormal.UseVisualStyleBackColor = True
        '
        'rdTeam
        '
        Me.rdTeam.AutoSize = True
        Me.rdTeam.Location = New System.Drawing.Point(401, 75)
        Me.rdTeam.Name = "rdTeam"
        Me.rdTeam.Size = New System.Drawing.Size(125, 18)
        Me.rdTeam.TabIndex = 54
        Me.rdTeam.Text = "Team Mangement"
        Me.rdTeam.UseVisualStyleBackColor = True
        '
        'frmReportScheduler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 550)
        Me.Controls.Add(Me.rdTeam)
        Me.Controls.Add(Me.rdNormal)
        Me.Controls.Add(Me.lblBranch)
        Me.Controls.Add(Me.ddlWeekDay)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtShortName)
        Me.Controls.Add(Me.ddl_Branch)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.TC_Filteration)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmReportScheduler"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReportScheduler"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.tp_Employee.ResumeLayout(False)
        Me.tp_Employee.PerformLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Shift.ResumeLayout(False)
        Me.tp_Shift.PerformLayout()
        CType(Me.dgv_Shift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_ShiftGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Grade.ResumeLayout(False)
        Me.tp_Grade.PerformLayout()
        CType(Me.dgv_Grade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Designation.ResumeLayout(False)
        Me.tp_Designation.PerformLayout()
        CType(Me.dgv_Designation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Department.ResumeLayout(False)
        Me.tp_Department.PerformLayout()
        CType(Me.dgv_Department, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Branch.ResumeLayout(False)
        Me.tp_Branch.PerformLayout()
        CType(Me.dgv_Branch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Company.ResumeLayout(False)
        Me.tp_Company.PerformLayout()
        CType(Me.dgv_Company, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl_Company.ResumeLayout(False)
        Me.Pnl_Company.PerformLayout()
        Me.tp_Main.ResumeLayout(False)
        Me.tp_Main.PerformLayout()
        CType(Me.dgv_PrintOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TC_Filteration.ResumeLayout(False)
        Me.tabReports.ResumeLayout(False)
        Me.tabReports.PerformLayout()
        CType(Me.dgv_Report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcTeam.ResumeLayout(False)
        Me.tcTeam.PerformLayout()
        CType(Me.dgvTeam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
