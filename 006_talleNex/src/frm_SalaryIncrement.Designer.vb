Partial Class frm_SalaryIncrement
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SalaryIncrement))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.btn_Process = New System.Windows.Forms.Button
        Me.Lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.chk_AllTabs = New System.Windows.Forms.CheckBox
        Me.btn_Save = New System.Windows.Forms.Button
        Me.TC_Filteration = New System.Windows.Forms.TabControl
        Me.tp_Company = New System.Windows.Forms.TabPage
        Me.Lbl_SearchComp = New System.Windows.Forms.Label
        Me.btn_ClearComp = New System.Windows.Forms.Button
        Me.txt_SearchComp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllComp = New System.Windows.Forms.CheckBox
        Me.dgv_Company = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Branch = New System.Windows.Forms.TabPage
        Me.chk_AllBranch = New System.Windows.Forms.CheckBox
        Me.Lbl_SearchBranch = New System.Windows.Forms.Label
        Me.btn_ClearBranch = New System.Windows.Forms.Button
        Me.txt_SearchBranch = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_Branch = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Department = New System.Windows.Forms.TabPage
        Me.Lbl_SearchDept = New System.Windows.Forms.Label
        Me.btn_ClarDept = New System.Windows.Forms.Button
        Me.txt_SearchDept = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllDept = New System.Windows.Forms.CheckBox
        Me.dgv_Department = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Designation = New System.Windows.Forms.TabPage
        Me.Lbl_SearchDesig = New System.Windows.Forms.Label
        Me.btn_ClearDesig = New System.Windows.Forms.Button
        Me.txt_SearchDesig = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllDesig = New System.Windows.Forms.CheckBox
        Me.dgv_Designation = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Grade = New System.Windows.Forms.TabPage
        Me.Lbl_SearchGrade = New System.Windows.Forms.Label
        Me.btn_ClearGrade = New System.Windows.Forms.Button
        Me.txt_SearchGrade = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllGrade = New System.Windows.Forms.CheckBox
        Me.dgv_Grade = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Shift = New System.Windows.Forms.TabPage
        Me.btn_ClearShift = New System.Windows.Forms.Button
        Me.txt_SearchShift = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllShift = New System.Windows.Forms.CheckBox
        Me.dgv_Shift = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearShiftGroup = New System.Windows.Forms.Button
        Me.txt_SearchShiftGroup = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllShiftGroup = New System.Windows.Forms.CheckBox
        Me.dgv_ShiftGroup = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_EmpGrp = New System.Windows.Forms.TabPage
        Me.lbl_SearchEmpGrp = New System.Windows.Forms.Label
        Me.btn_ClearEmpGrp = New System.Windows.Forms.Button
        Me.txt_SearchEmpGrp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllEmpGrp = New System.Windows.Forms.CheckBox
        Me.dgv_EmpGrp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_PayGrp = New System.Windows.Forms.TabPage
        Me.lbl_SearchPayGrp = New System.Windows.Forms.Label
        Me.btn_ClearPayGrp = New System.Windows.Forms.Button
        Me.txt_SearchPayGrp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllPayGrp = New System.Windows.Forms.CheckBox
        Me.dgv_PayGrp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Employee = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.ddl_IncrementType = New CustomComboBox
        Me.dtp_Paid_Month = New System.Windows.Forms.DateTimePicker
        Me.Lbl_FromDate = New System.Windows.Forms.Label
        Me.Lbl_DateTill = New System.Windows.Forms.Label
        Me.dtp_Appl_Month = New System.Windows.Forms.DateTimePicker
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn_Clear = New System.Windows.Forms.Button
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Search = New System.Windows.Forms.Label
        Me.lbl_No_of_Emp = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgv_EmpWiseAlw = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgv_Alw_Ded_Heads = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_AllEmp = New System.Windows.Forms.CheckBox
        Me.dgv_EmpList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.TC_Filteration.SuspendLayout()
        Me.tp_Company.SuspendLayout()
        CType(Me.dgv_Company, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Branch.SuspendLayout()
        CType(Me.dgv_Branch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Department.SuspendLayout()
        CType(Me.dgv_Department, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Designation.SuspendLayout()
        CType(Me.dgv_Designation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Grade.SuspendLayout()
        CType(Me.dgv_Grade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Shift.SuspendLayout()
        CType(Me.dgv_Shift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_ShiftGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_EmpGrp.SuspendLayout()
        CType(Me.dgv_EmpGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_PayGrp.SuspendLayout()
        CType(Me.dgv_PayGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Employee.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgv_EmpWiseAlw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv_Alw_Ded_Heads, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'pnl_Header
        Me.pnl_Header.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.pnl_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Process)
        Me.pnl_Header.Controls.Add(Me.Lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.chk_AllTabs)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(971, 39)
        Me.pnl_Header.TabIndex = 4
        'btn_Process
        Me.btn_Process.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Process.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Process.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Process.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Process.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Process.ForeColor = System.Drawing.Color.White
        Me.btn_Process.Image = My.Resources.Resources.Save_icon
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.Location = New System.Drawing.Point(700, 2)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(91, 32)
        Me.btn_Process.TabIndex = 46
        Me.btn_Process.Text = "Process"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.UseVisualStyleBackColor = False
        'Lbl_Header
        Me.Lbl_Header.AutoSize = True
        Me.Lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Header.ForeColor = System.Drawing.Color.White
        Me.Lbl_Header.Location = New System.Drawing.Point(6, 8)
        Me.Lbl_Header.Name = "Lbl_Header"
        Me.Lbl_Header.Size = New System.Drawing.Size(81, 19)
        Me.Lbl_Header.TabIndex = 12
        Me.Lbl_Header.Text = "Increment"
        'btn_Exit
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(885, 2)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(83, 32)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        'chk_AllTabs
        Me.chk_AllTabs.AutoSize = True
        Me.chk_AllTabs.Checked = True
        Me.chk_AllTabs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllTabs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AllTabs.ForeColor = System.Drawing.Color.LimeGreen
        Me.chk_AllTabs.Location = New System.Drawing.Point(510, 8)
        Me.chk_AllTabs.Name = "chk_AllTabs"
        Me.chk_AllTabs.Size = New System.Drawing.Size(112, 18)
        Me.chk_AllTabs.TabIndex = 45
        Me.chk_AllTabs.Text = "Show All Tabs"
        Me.chk_AllTabs.UseVisualStyleBackColor = True
        'btn_Save
        Me.btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Save.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(793, 2)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(90, 32)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        'TC_Filteration
        Me.TC_Filteration.Controls.Add(Me.tp_Company)
        Me.TC_Filteration.Controls.Add(Me.tp_Branch)
        Me.TC_Filteration.Controls.Add(Me.tp_Department)
        Me.TC_Filteration.Controls.Add(Me.tp_Designation)
        Me.TC_Filteration.Controls.Add(Me.tp_Grade)
        Me.TC_Filteration.Controls.Add(Me.tp_Shift)
        Me.TC_Filteration.Controls.Add(Me.tp_EmpGrp)
        Me.TC_Filteration.Controls.Add(Me.tp_PayGrp)
        Me.TC_Filteration.Controls.Add(Me.tp_Employee)
        Me.TC_Filteration.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TC_Filteration.ItemSize = New System.Drawing.Size(107, 25)
        Me.TC_Filteration.Location = New System.Drawing.Point(0, 38)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(972, 660)
        Me.TC_Filteration.TabIndex = 45
        'tp_Company
        Me.tp_Company.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Company.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Company.Controls.Add(Me.Lbl_SearchComp)
        Me.tp_Company.Controls.Add(Me.btn_ClearComp)
        Me.tp_Company.Controls.Add(Me.txt_SearchComp)
        Me.tp_Company.Controls.Add(Me.chk_AllComp)
        Me.tp_Company.Controls.Add(Me.dgv_Company)
        Me.tp_Company.ForeColor = System.Drawing.Color.Black
        Me.tp_Company.Location = New System.Drawing.Point(4, 29)
        Me.tp_Company.Name = "tp_Company"
        Me.tp_Company.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Company.Size = New System.Drawing.Size(964, 627)
        Me.tp_Company.TabIndex = 1
        Me.tp_Company.Text = " Company    "
        Me.tp_Company.ToolTipText = "Select Company"
        'Lbl_SearchComp
        Me.Lbl_SearchComp.AutoSize = True
        Me.Lbl_SearchComp.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchComp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchComp.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchComp.Location = New System.Drawing.Point(222, 10)
        Me.Lbl_SearchComp.Name = "Lbl_SearchComp"
        Me.Lbl_SearchComp.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchComp.TabIndex = 30
        Me.Lbl_SearchComp.Text = "Search"
        Me.Lbl_SearchComp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btn_ClearComp
        Me.btn_ClearComp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearComp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearComp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearComp.ForeColor = System.Drawing.Color.White
        Me.btn_ClearComp.Image = My.Resources.Resources.cross_script
        Me.btn_ClearComp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearComp.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearComp.Name = "btn_ClearComp"
        Me.btn_ClearComp.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearComp.TabIndex = 29
        Me.btn_ClearComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearComp.UseVisualStyleBackColor = False
        'txt_SearchComp
        Me.txt_SearchComp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchComp.CustomInputTypeString = Nothing
        Me.txt_SearchComp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchComp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchComp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchComp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NOSPECIALCHARALLOW
        Me.txt_SearchComp.IsValidated = False
        Me.txt_SearchComp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.Location = New System.Drawing.Point(34, 5)
        Me.txt_SearchComp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.MandatoryField = False
        Me.txt_SearchComp.MaxLength = 20
        Me.txt_SearchComp.Name = "txt_SearchComp"
        Me.txt_SearchComp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Precision_2
        Me.txt_SearchComp.RegularExpression = Nothing
        Me.txt_SearchComp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchComp.ShowMessage = True
        Me.txt_SearchComp.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchComp.TabIndex = 28
        'chk_AllComp
        Me.chk_AllComp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllComp.Checked = True
        Me.chk_AllComp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllComp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllComp.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllComp.Name = "chk_AllComp"
        Me.chk_AllComp.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllComp.TabIndex = 18
        Me.chk_AllComp.UseVisualStyleBackColor = False
        'dgv_Company
        Me.dgv_Company.AllowUserToAddRows = False
        Me.dgv_Company.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_Company.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Company.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Company.GridDateFormat = Nothing
        Me.dgv_Company.Location = New System.Drawing.Point(-1, 34)
        Me.dgv_Company.Name = "dgv_Company"
        Me.dgv_Company.RowHeadersVisible = False
        Me.dgv_Company.Size = New System.Drawing.Size(964, 593)
        Me.dgv_Company.TabIndex = 17
        'tp_Branch
        Me.tp_Branch.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Branch.Controls.Add(Me.chk_AllBranch)
        Me.tp_Branch.Controls.Add(Me.Lbl_SearchBranch)
        Me.tp_Branch.Controls.Add(Me.btn_ClearBranch)
        Me.tp_Branch.Controls.Add(Me.txt_SearchBranch)
        Me.tp_Branch.Controls.Add(Me.dgv_Branch)
        Me.tp_Branch.Location = New System.Drawing.Point(4, 29)
        Me.tp_Branch.Name = "tp_Branch"
        Me.tp_Branch.Size = New System.Drawing.Size(964, 627)
        Me.tp_Branch.TabIndex = 10
        Me.tp_Branch.Text = "  Branch   "
        'chk_AllBranch
        Me.chk_AllBranch.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllBranch.Checked = True
        Me.chk_AllBranch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllBranch.ForeColor = System.Drawing.Color.Black
        Me.chk_AllBranch.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllBranch.Name = "chk_AllBranch"
        Me.chk_AllBranch.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllBranch.TabIndex = 37
        Me.chk_AllBranch.UseVisualStyleBackColor = False
        'Lbl_SearchBranch
        Me.Lbl_SearchBranch.AutoSize = True
        Me.Lbl_SearchBranch.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchBranch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchBranch.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchBranch.Location = New System.Drawing.Point(225, 9)
        Me.Lbl_SearchBranch.Name = "Lbl_SearchBranch"
        Me.Lbl_SearchBranch.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchBranch.TabIndex = 36
        Me.Lbl_SearchBranch.Text = "Search"
        Me.Lbl_SearchBranch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btn_ClearBranch
        Me.btn_ClearBranch.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearBranch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearBranch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearBranch.ForeColor = System.Drawing.Color.White
        Me.btn_ClearBranch.Image = My.Resources.Resources.cross_script
        Me.btn_ClearBranch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearBranch.Location = New System.Drawing.Point(6, 6)
        Me.btn_ClearBranch.Name = "btn_ClearBranch"
        Me.btn_ClearBranch.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearBranch.TabIndex = 35
        Me.btn_ClearBranch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearBranch.UseVisualStyleBackColor = False
        'txt_SearchBranch
        Me.txt_SearchBranch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchBranch.CustomInputTypeString = Nothing
        Me.txt_SearchBranch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchBranch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchBranch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchBranch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NOSPECIALCHARALLOW
        Me.txt_SearchBranch.IsValidated = False
        Me.txt_SearchBranch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.Location = New System.Drawing.Point(37, 5)
        Me.txt_SearchBranch.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.MandatoryField = False
        Me.txt_SearchBranch.MaxLength = 20
        Me.txt_SearchBranch.Name = "txt_SearchBranch"
        Me.txt_SearchBranch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Precision_2
        Me.txt_SearchBranch.RegularExpression = Nothing
        Me.txt_SearchBranch.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchBranch.ShowMessage = True
        Me.txt_SearchBranch.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchBranch.TabIndex = 34
        'dgv_Branch
        Me.dgv_Branch.AllowUserToAddRows = False
        Me.dgv_Branch.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Branch.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_Branch.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_Branch.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_Branch.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Branch.GridDateFormat = Nothing
        Me.dgv_Branch.Location = New System.Drawing.Point(-1, 34)
        Me.dgv_Branch.Name = "dgv_Branch"
        Me.dgv_Branch.RowHeadersVisible = False
        Me.dgv_Branch.Size = New System.Drawing.Size(964, 593)
        Me.dgv_Branch.TabIndex = 16
        'tp_Department
        Me.tp_Department.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Department.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Department.Controls.Add(Me.Lbl_SearchDept)
        Me.tp_Department.Controls.Add(Me.btn_ClarDept)
        Me.tp_Department.Controls.Add(Me.txt_SearchDept)
        Me.tp_Department.Controls.Add(Me.chk_AllDept)
        Me.tp_Department.Controls.Add(Me.dgv_Department)
        Me.tp_Department.Location = New System.Drawing.Point(4, 29)
        Me.tp_Department.Name = "tp_Department"
        Me.tp_Department.Size = New System.Drawing.Size(964, 627)
        Me.tp_Department.TabIndex = 3
        Me.tp_Department.Text = " Department     "
        Me.tp_Department.ToolTipText = "Select Department"
        'Lbl_SearchDept
        Me.Lbl_SearchDept.AutoSize = True
        Me.Lbl_SearchDept.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchDept.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchDept.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchDept.Location = New System.Drawing.Point(222, 10)
        Me.Lbl_SearchDept.Name = "Lbl_SearchDept"
        Me.Lbl_SearchDept.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchDept.TabIndex = 33
        Me.Lbl_SearchDept.Text = "Search"
        Me.Lbl_SearchDept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btn_ClarDept
        Me.btn_ClarDept.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClarDept.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClarDept.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClarDept.ForeColor = System.Drawing.Color.White
        Me.btn_ClarDept.Image = My.Resources.Resources.cross_script
        Me.btn_ClarDept.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClarDept.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClarDept.Name = "btn_ClarDept"
        Me.btn_ClarDept.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClarDept.TabIndex = 32
        Me.btn_ClarDept.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClarDept.UseVisualStyleBackColor = False
        'txt_SearchDept
        Me.txt_SearchDept.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDept.CustomInputTypeString = Nothing
        Me.txt_SearchDept.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDept.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDept.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDept.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NOSPECIALCHARALLOW
        Me.txt_SearchDept.IsValidated = False
        Me.txt_SearchDept.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.Location = New System.Drawing.Point(34, 5)
        Me.txt_SearchDept.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.MandatoryField = False
        Me.txt_SearchDept.MaxLength = 20
        Me.txt_SearchDept.Name = "txt_SearchDept"
        Me.txt_SearchDept.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Precision_2
        Me.txt_SearchDept.RegularExpression = Nothing
        Me.txt_SearchDept.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchDept.ShowMessage = True
        Me.txt_SearchDept.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchDept.TabIndex = 31
        'chk_AllDept
        Me.chk_AllDept.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllDept.Checked = True
        Me.chk_AllDept.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllDept.ForeColor = System.Drawing.Color.Black
        Me.chk_AllDept.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllDept.Name = "chk_AllDept"
        Me.chk_AllDept.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllDept.TabIndex = 17
        Me.chk_AllDept.UseVisualStyleBackColor = False
        'dgv_Department
        Me.dgv_Department.AllowUserToAddRows = False
        Me.dgv_Department.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Department.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Department.GridDateFormat = Nothing
        Me.dgv_Department.Location = New System.Drawing.Point(-1, 34)
        Me.dgv_Department.Name = "dgv_Department"
        Me.dgv_Department.RowHeadersVisible = False
        Me.dgv_Department.Size = New System.Drawing.Size(964, 593)
        Me.dgv_Department.TabIndex = 16
        'tp_Designation
        Me.tp_Designation.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Designation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Designation.Controls.Add(Me.Lbl_SearchDesig)
        Me.tp_Designation.Controls.Add(Me.btn_ClearDesig)
        Me.tp_Designation.Controls.Add(Me.txt_SearchDesig)
        Me.tp_Designation.Controls.Add(Me.chk_AllDesig)
        Me.tp_Designation.Controls.Add(Me.dgv_Designation)
        Me.tp_Designation.Location = New System.Drawing.Point(4, 29)
        Me.tp_Designation.Name = "tp_Designation"
        Me.tp_Designation.Size = New System.Drawing.Size(964, 627)
        Me.tp_Designation.TabIndex = 4
        Me.tp_Designation.Text = " Designation  "
        Me.tp_Designation.ToolTipText = "Select Designation"
        'Lbl_SearchDesig
        Me.Lbl_SearchDesig.AutoSize = True
        Me.Lbl_SearchDesig.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchDesig.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchDesig.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchDesig.Location = New System.Drawing.Point(222, 10)
        Me.Lbl_SearchDesig.Name = "Lbl_SearchDesig"
        Me.Lbl_SearchDesig.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchDesig.TabIndex = 38
        Me.Lbl_SearchDesig.Text = "Search"
        Me.Lbl_SearchDesig.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btn_ClearDesig
        Me.btn_ClearDesig.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearDesig.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearDesig.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearDesig.ForeColor = System.Drawing.Color.White
        Me.btn_ClearDesig.Image = My.Resources.Resources.cross_script
        Me.btn_ClearDesig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearDesig.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearDesig.Name = "btn_ClearDesig"
        Me.btn_ClearDesig.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearDesig.TabIndex = 37
        Me.btn_ClearDesig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearDesig.UseVisualStyleBackColor = False
        'txt_SearchDesig
        Me.txt_SearchDesig.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchDesig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDesig.CustomInputTypeString = Nothing
        Me.txt_SearchDesig.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDesig.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDesig.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDesig.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NOSPECIALCHARALLOW
        Me.txt_SearchDesig.IsValidated = False
        Me.txt_SearchDesig.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.Location = New System.Drawing.Point(34, 5)
        Me.txt_SearchDesig.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.MandatoryField = False
        Me.txt_SearchDesig.MaxLength = 20
        Me.txt_SearchDesig.Name = "txt_SearchDesig"
        Me.txt_SearchDesig.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Precision_2
        Me.txt_SearchDesig.RegularExpression = Nothing
        Me.txt_SearchDesig.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchDesig.ShowMessage = True
        Me.txt_SearchDesig.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchDesig.TabIndex = 36
        'chk_AllDesig
        Me.chk_AllDesig.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllDesig.Checked = True
        Me.chk_AllDesig.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllDesig.ForeColor = System.Drawing.Color.Black
        Me.chk_AllDesig.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllDesig.Name = "chk_AllDesig"
        Me.chk_AllDesig.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllDesig.TabIndex = 35
        Me.chk_AllDesig.UseVisualStyleBackColor = False
        'dgv_Designation
        Me.dgv_Designation.AllowUserToAddRows = False
        Me.dgv_Designation.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Designation.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Designation.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Designation.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Designation.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Designation.GridDateFormat = Nothing
        Me.dgv_Designation.Location = New System.Drawing.Point(-1, 34)
        Me.dgv_Designation.Name = "dgv_Designation"
        Me.dgv_Designation.RowHeadersVisible = False
        Me.dgv_Designation.Size = New System.Drawing.Size(964, 593)
        Me.dgv_Designation.TabIndex = 34
        'tp_Grade
        Me.tp_Grade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Grade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Grade.Controls.Add(Me.Lbl_SearchGrade)
        Me.tp_Grade.Controls.Add(Me.btn_ClearGrade)
        Me.tp_Grade.Controls.Add(Me.txt_SearchGrade)
        Me.tp_Grade.Controls.Add(Me.chk_AllGrade)
        Me.tp_Grade.Controls.Add(Me.dgv_Grade)
        Me.tp_Grade.Location = New System.Drawing.Point(4, 29)
        Me.tp_Grade.Name = "tp_Grade"
        Me.tp_Grade.Size = New System.Drawing.Size(964, 627)
        Me.tp_Grade.TabIndex = 5
        Me.tp_Grade.Text = " Grade   "
        Me.tp_Grade.ToolTipText = "Select Grade"
        'Lbl_SearchGrade
        Me.Lbl_SearchGrade.AutoSize = True
        Me.Lbl_SearchGrade.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchGrade.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchGrade.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchGrade.Location = New System.Drawing.Point(222, 10)
        Me.Lbl_SearchGrade.Name = "Lbl_SearchGrade"
        Me.Lbl_SearchGrade.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchGrade.TabIndex = 38
        Me.Lbl_SearchGrade.Text = "Search"
        Me.Lbl_SearchGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btn_ClearGrade
        Me.btn_ClearGrade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearGrade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearGrade.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearGrade.ForeColor = System.Drawing.Color.White
        Me.btn_ClearGrade.Image = My.Resources.Resources.cross_script
        Me.btn_ClearGrade.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearGrade.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearGrade.Name = "btn_ClearGrade"
        Me.btn_ClearGrade.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearGrade.TabIndex = 37
        Me.btn_ClearGrade.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearGrade.UseVisualStyleBackColor = False
        'txt_SearchGrade
        Me.txt_SearchGrade.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchGrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchGrade.CustomInputTypeString = Nothing
        Me.txt_SearchGrade.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchGrade.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchGrade.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchGrade.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NOSPECIALCHARALLOW
        Me.txt_SearchGrade.IsValidated = False
        Me.txt_SearchGrade.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.Location = New System.Drawing.Point(34, 5)
        Me.txt_SearchGrade.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.MandatoryField = False
        Me.txt_SearchGrade.MaxLength = 20
        Me.txt_SearchGrade.Name = "txt_SearchGrade"
        Me.txt_SearchGrade.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Precision_2
        Me.txt_SearchGrade.RegularExpression = Nothing
        Me.txt_SearchGrade.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchGrade.ShowMessage = True
        Me.txt_SearchGrade.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchGrade.TabIndex = 36
        'chk_AllGrade
        Me.chk_AllGrade.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllGrade.Checked = True
        Me.chk_AllGrade.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllGrade.ForeColor = System.Drawing.Color.Black
        Me.chk_AllGrade.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllGrade.Name = "chk_AllGrade"
        Me.chk_AllGrade.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllGrade.TabIndex = 35
        Me.chk_AllGrade.UseVisualStyleBackColor = False
        'dgv_Grade
        Me.dgv_Grade.AllowUserToAddRows = False
        Me.dgv_Grade.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_Grade.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Grade.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Grade.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Grade.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Grade.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Grade.GridDateFormat = Nothing
        Me.dgv_Grade.Location = New System.Drawing.Point(-1, 34)
        Me.dgv_Grade.Name = "dgv_Grade"
        Me.dgv_Grade.RowHeadersVisible = False
        Me.dgv_Grade.Size = New System.Drawing.Size(964, 593)
        Me.dgv_Grade.TabIndex = 34
        'tp_Shift
        Me.tp_Shift.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Shift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        Me.tp_Shift.Size = New System.Drawing.Size(964, 627)
        Me.tp_Shift.TabIndex = 6
        Me.tp_Shift.Text = " Shift   "
        Me.tp_Shift.ToolTipText = "Select Shift & Shift Group"
        'btn_ClearShift
        Me.btn_ClearShift.BackColor = System.Drawing.Color.Transparent
        Me.btn_ClearShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearShift.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearShift.ForeColor = System.Drawing.Color.White
        Me.btn_ClearShift.Image = My.Resources.Resources.cross_script
        Me.btn_ClearShift.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearShift.Location = New System.Drawing.Point(404, 6)
        Me.btn_ClearShift.Name = "btn_ClearShift"
        Me.btn_ClearShift.Size = New System.Drawing.Size(29, 22)
        Me.btn_ClearShift.TabIndex = 42
        Me.btn_ClearShift.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShift.UseVisualStyleBackColor = False
        'txt_SearchShift
        Me.txt_SearchShift.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchShift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShift.CustomInputTypeString = Nothing
        Me.txt_SearchShift.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShift.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShift.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShift.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NOSPECIALCHARALLOW
        Me.txt_SearchShift.IsValidated = False
        Me.txt_SearchShift.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.Location = New System.Drawing.Point(435, 5)
        Me.txt_SearchShift.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.MandatoryField = False
        Me.txt_SearchShift.MaxLength = 20
        Me.txt_SearchShift.Name = "txt_SearchShift"
        Me.txt_SearchShift.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Precision_2
        Me.txt_SearchShift.RegularExpression = Nothing
        Me.txt_SearchShift.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShift.ShowMessage = True
        Me.txt_SearchShift.Size = New System.Drawing.Size(168, 22)
        Me.txt_SearchShift.TabIndex = 41
        'chk_AllShift
        Me.chk_AllShift.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShift.Checked = True
        Me.chk_AllShift.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShift.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShift.Location = New System.Drawing.Point(406, 38)
        Me.chk_AllShift.Name = "chk_AllShift"
        Me.chk_AllShift.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllShift.TabIndex = 40
        Me.chk_AllShift.UseVisualStyleBackColor = False
        'dgv_Shift
        Me.dgv_Shift.AllowUserToAddRows = False
        Me.dgv_Shift.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Shift.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Shift.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Shift.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Shift.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Shift.GridDateFormat = Nothing
        Me.dgv_Shift.Location = New System.Drawing.Point(393, 34)
        Me.dgv_Shift.Name = "dgv_Shift"
        Me.dgv_Shift.RowHeadersVisible = False
        Me.dgv_Shift.Size = New System.Drawing.Size(570, 594)
        Me.dgv_Shift.TabIndex = 39
        'btn_ClearShiftGroup
        Me.btn_ClearShiftGroup.BackColor = System.Drawing.Color.Transparent
        Me.btn_ClearShiftGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearShiftGroup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearShiftGroup.ForeColor = System.Drawing.Color.White
        Me.btn_ClearShiftGroup.Image = My.Resources.Resources.cross_script
        Me.btn_ClearShiftGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearShiftGroup.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearShiftGroup.Name = "btn_ClearShiftGroup"
        Me.btn_ClearShiftGroup.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearShiftGroup.TabIndex = 37
        Me.btn_ClearShiftGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShiftGroup.UseVisualStyleBackColor = False
        'txt_SearchShiftGroup
        Me.txt_SearchShiftGroup.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchShiftGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShiftGroup.CustomInputTypeString = Nothing
        Me.txt_SearchShiftGroup.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShiftGroup.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShiftGroup.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShiftGroup.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NOSPECIALCHARALLOW
        Me.txt_SearchShiftGroup.IsValidated = False
        Me.txt_SearchShiftGroup.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.Location = New System.Drawing.Point(34, 5)
        Me.txt_SearchShiftGroup.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.MandatoryField = False
        Me.txt_SearchShiftGroup.MaxLength = 20
        Me.txt_SearchShiftGroup.Name = "txt_SearchShiftGroup"
        Me.txt_SearchShiftGroup.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Precision_2
        Me.txt_SearchShiftGroup.RegularExpression = Nothing
        Me.txt_SearchShiftGroup.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShiftGroup.ShowMessage = True
        Me.txt_SearchShiftGroup.Size = New System.Drawing.Size(169, 22)
        Me.txt_SearchShiftGroup.TabIndex = 36
        'chk_AllShiftGroup
        Me.chk_AllShiftGroup.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShiftGroup.Checked = True
        Me.chk_AllShiftGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShiftGroup.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllShiftGroup.Name = "chk_AllShiftGroup"
        Me.chk_AllShiftGroup.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllShiftGroup.TabIndex = 35
        Me.chk_AllShiftGroup.UseVisualStyleBackColor = False
        'dgv_ShiftGroup
        Me.dgv_ShiftGroup.AllowUserToAddRows = False
        Me.dgv_ShiftGroup.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ShiftGroup.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ShiftGroup.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_ShiftGroup.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_ShiftGroup.CellForeColor = System.Drawing.Color.Black
        Me.dgv_ShiftGroup.GridDateFormat = Nothing
        Me.dgv_ShiftGroup.Location = New System.Drawing.Point(-1, 34)
        Me.dgv_ShiftGroup.Name = "dgv_ShiftGroup"
        Me.dgv_ShiftGroup.RowHeadersVisible = False
        Me.dgv_ShiftGroup.Size = New System.Drawing.Size(395, 592)
        Me.dgv_ShiftGroup.TabIndex = 34
        'tp_EmpGrp
        Me.tp_EmpGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_EmpGrp.Controls.Add(Me.lbl_SearchEmpGrp)
        Me.tp_EmpGrp.Controls.Add(Me.btn_ClearEmpGrp)
        Me.tp_EmpGrp.Controls.Add(Me.txt_SearchEmpGrp)
        Me.tp_EmpGrp.Controls.Add(Me.chk_AllEmpGrp)
        Me.tp_EmpGrp.Controls.Add(Me.dgv_EmpGrp)
        Me.tp_EmpGrp.Location = New System.Drawing.Point(4, 29)
        Me.tp_EmpGrp.Name = "tp_EmpGrp"
        Me.tp_EmpGrp.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_EmpGrp.Size = New System.Drawing.Size(964, 627)
        Me.tp_EmpGrp.TabIndex = 8
        Me.tp_EmpGrp.Text = " Emp Group   "
        Me.tp_EmpGrp.ToolTipText = "Select Employee Group"
        'lbl_SearchEmpGrp
        Me.lbl_SearchEmpGrp.AutoSize = True
        Me.lbl_SearchEmpGrp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchEmpGrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchEmpGrp.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchEmpGrp.Location = New System.Drawing.Point(218, 10)
        Me.lbl_SearchEmpGrp.Name = "lbl_SearchEmpGrp"
        Me.lbl_SearchEmpGrp.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchEmpGrp.TabIndex = 48
        Me.lbl_SearchEmpGrp.Text = "Search"
        Me.lbl_SearchEmpGrp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btn_ClearEmpGrp
        Me.btn_ClearEmpGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearEmpGrp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearEmpGrp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearEmpGrp.ForeColor = System.Drawing.Color.White
        Me.btn_ClearEmpGrp.Image = My.Resources.Resources.cross_script
        Me.btn_ClearEmpGrp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearEmpGrp.Location = New System.Drawing.Point(2, 6)
        Me.btn_ClearEmpGrp.Name = "btn_ClearEmpGrp"
        Me.btn_ClearEmpGrp.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearEmpGrp.TabIndex = 47
        Me.btn_ClearEmpGrp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearEmpGrp.UseVisualStyleBackColor = False
        'txt_SearchEmpGrp
        Me.txt_SearchEmpGrp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchEmpGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchEmpGrp.CustomInputTypeString = Nothing
        Me.txt_SearchEmpGrp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchEmpGrp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchEmpGrp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchEmpGrp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NOSPECIALCHARALLOW
        Me.txt_SearchEmpGrp.IsValidated = False
        Me.txt_SearchEmpGrp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.Location = New System.Drawing.Point(34, 5)
        Me.txt_SearchEmpGrp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.MandatoryField = False
        Me.txt_SearchEmpGrp.MaxLength = 20
        Me.txt_SearchEmpGrp.Name = "txt_SearchEmpGrp"
        Me.txt_SearchEmpGrp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Precision_2
        Me.txt_SearchEmpGrp.RegularExpression = Nothing
        Me.txt_SearchEmpGrp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchEmpGrp.ShowMessage = True
        Me.txt_SearchEmpGrp.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchEmpGrp.TabIndex = 46
        'chk_AllEmpGrp
        Me.chk_AllEmpGrp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmpGrp.Checked = True
        Me.chk_AllEmpGrp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmpGrp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmpGrp.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllEmpGrp.Name = "chk_AllEmpGrp"
        Me.chk_AllEmpGrp.Size = New System.Drawing.Size(17, 20)
        Me.chk_AllEmpGrp.TabIndex = 45
        Me.chk_AllEmpGrp.UseVisualStyleBackColor = False
        'dgv_EmpGrp
        Me.dgv_EmpGrp.AllowUserToAddRows = False
        Me.dgv_EmpGrp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_EmpGrp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpGrp.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpGrp.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_EmpGrp.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_EmpGrp.CellForeColor = System.Drawing.Color.Black
        Me.dgv_EmpGrp.GridDateFormat = Nothing
        Me.dgv_EmpGrp.Location = New System.Drawing.Point(-1, 34)
        Me.dgv_EmpGrp.Name = "dgv_EmpGrp"
        Me.dgv_EmpGrp.RowHeadersVisible = False
        Me.dgv_EmpGrp.Size = New System.Drawing.Size(964, 593)
        Me.dgv_EmpGrp.TabIndex = 44
        'tp_PayGrp
        Me.tp_PayGrp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_PayGrp.Controls.Add(Me.lbl_SearchPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.btn_ClearPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.txt_SearchPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.chk_AllPayGrp)
        Me.tp_PayGrp.Controls.Add(Me.dgv_PayGrp)
        Me.tp_PayGrp.Location = New System.Drawing.Point(4, 29)
        Me.tp_PayGrp.Name = "tp_PayGrp"
        Me.tp_PayGrp.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_PayGrp.Size = New System.Drawing.Size(964, 627)
        Me.tp_PayGrp.TabIndex = 9
        Me.tp_PayGrp.Text = " Pay Group   "
        Me.tp_PayGrp.ToolTipText = "Select Pay Group"
        'lbl_SearchPayGrp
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
        'btn_ClearPayGrp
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
        'txt_SearchPayGrp
        Me.txt_SearchPayGrp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchPayGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchPayGrp.CustomInputTypeString = Nothing
        Me.txt_SearchPayGrp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchPayGrp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchPayGrp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchPayGrp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NOSPECIALCHARALLOW
        Me.txt_SearchPayGrp.IsValidated = False
        Me.txt_SearchPayGrp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.Location = New System.Drawing.Point(34, 5)
        Me.txt_SearchPayGrp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchPayGrp.MandatoryField = False
        Me.txt_SearchPayGrp.MaxLength = 20
        Me.txt_SearchPayGrp.Name = "txt_SearchPayGrp"
        Me.txt_SearchPayGrp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Precision_2
        Me.txt_SearchPayGrp.RegularExpression = Nothing
        Me.txt_SearchPayGrp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchPayGrp.ShowMessage = True
        Me.txt_SearchPayGrp.Size = New System.Drawing.Size(184, 22)
        Me.txt_SearchPayGrp.TabIndex = 46
        'chk_AllPayGrp
        Me.chk_AllPayGrp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllPayGrp.Checked = True
        Me.chk_AllPayGrp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllPayGrp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllPayGrp.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllPayGrp.Name = "chk_AllPayGrp"
        Me.chk_AllPayGrp.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllPayGrp.TabIndex = 45
        Me.chk_AllPayGrp.UseVisualStyleBackColor = False
        'dgv_PayGrp
        Me.dgv_PayGrp.AllowUserToAddRows = False
        Me.dgv_PayGrp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellForeColor = System.Drawing.Color.Black
        Me.dgv_PayGrp.GridDateFormat = Nothing
        Me.dgv_PayGrp.Location = New System.Drawing.Point(-1, 34)
        Me.dgv_PayGrp.Name = "dgv_PayGrp"
        Me.dgv_PayGrp.RowHeadersVisible = False
        Me.dgv_PayGrp.Size = New System.Drawing.Size(964, 593)
        Me.dgv_PayGrp.TabIndex = 44
        'tp_Employee
        Me.tp_Employee.BackColor = System.Drawing.SystemColors.Control
        Me.tp_Employee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Employee.Controls.Add(Me.Panel2)
        Me.tp_Employee.Controls.Add(Me.Panel1)
        Me.tp_Employee.Controls.Add(Me.GroupBox2)
        Me.tp_Employee.Controls.Add(Me.GroupBox1)
        Me.tp_Employee.Controls.Add(Me.chk_AllEmp)
        Me.tp_Employee.Controls.Add(Me.dgv_EmpList)
        Me.tp_Employee.Location = New System.Drawing.Point(4, 29)
        Me.tp_Employee.Name = "tp_Employee"
        Me.tp_Employee.Size = New System.Drawing.Size(964, 627)
        Me.tp_Employee.TabIndex = 7
        Me.tp_Employee.Text = " Employee        "
        Me.tp_Employee.ToolTipText = "Select Employee"
        'Panel2
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.ddl_IncrementType)
        Me.Panel2.Controls.Add(Me.dtp_Paid_Month)
        Me.Panel2.Controls.Add(Me.Lbl_FromDate)
        Me.Panel2.Controls.Add(Me.Lbl_DateTill)
        Me.Panel2.Controls.Add(Me.dtp_Appl_Month)
        Me.Panel2.Location = New System.Drawing.Point(0, 285)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(960, 33)
        Me.Panel2.TabIndex = 59
        'Label2
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(10, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 14)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Increment Type"
        'ddl_IncrementType
        Me.ddl_IncrementType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_IncrementType.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_IncrementType.ArrowColor = System.Drawing.Color.Black
        Me.ddl_IncrementType.BindedControl = CType(resources.GetObject("ddl_IncrementType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_IncrementType.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_IncrementType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_IncrementType.ColumnNum = 2
        Me.ddl_IncrementType.ColumnWidth = "121;0"
        Me.ddl_IncrementType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_IncrementType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_IncrementType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_IncrementType.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_IncrementType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_IncrementType.DisplayMember = "Text"
        Me.ddl_IncrementType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_IncrementType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_IncrementType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_IncrementType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_IncrementType.DropDownStyle = CustomComboBox.CustomDropDownStyle.BaseCombo
        Me.ddl_IncrementType.DropDownWidth = 141
        Me.ddl_IncrementType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_IncrementType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_IncrementType.GridLineHorizontal = False
        Me.ddl_IncrementType.GridLineVertical = False
        Me.ddl_IncrementType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_IncrementType.HighlightBorderOnMouseEvents = True
        Me.ddl_IncrementType.LoadingType = CustomComboBox.CaricamentoCombo.StringLoading
        Me.ddl_IncrementType.Location = New System.Drawing.Point(129, 4)
        Me.ddl_IncrementType.ManagingFastMouseMoving = True
        Me.ddl_IncrementType.ManagingFastMouseMovingInterval = 30
        Me.ddl_IncrementType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_IncrementType.Name = "ddl_IncrementType"
        Me.ddl_IncrementType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_IncrementType.SelectedItem = Nothing
        Me.ddl_IncrementType.SelectedValue = Nothing
        Me.ddl_IncrementType.Size = New System.Drawing.Size(245, 23)
        Me.ddl_IncrementType.TabIndex = 49
        'dtp_Paid_Month
        Me.dtp_Paid_Month.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_Paid_Month.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Paid_Month.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Paid_Month.Location = New System.Drawing.Point(793, 4)
        Me.dtp_Paid_Month.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Paid_Month.Name = "dtp_Paid_Month"
        Me.dtp_Paid_Month.Size = New System.Drawing.Size(121, 22)
        Me.dtp_Paid_Month.TabIndex = 52
        Me.dtp_Paid_Month.TabStop = False
        'Lbl_FromDate
        Me.Lbl_FromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_FromDate.AutoSize = True
        Me.Lbl_FromDate.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FromDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FromDate.ForeColor = System.Drawing.Color.White
        Me.Lbl_FromDate.Location = New System.Drawing.Point(443, 8)
        Me.Lbl_FromDate.Name = "Lbl_FromDate"
        Me.Lbl_FromDate.Size = New System.Drawing.Size(100, 14)
        Me.Lbl_FromDate.TabIndex = 47
        Me.Lbl_FromDate.Text = "Applicable Month"
        'Lbl_DateTill
        Me.Lbl_DateTill.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_DateTill.AutoSize = True
        Me.Lbl_DateTill.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_DateTill.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DateTill.ForeColor = System.Drawing.Color.White
        Me.Lbl_DateTill.Location = New System.Drawing.Point(707, 9)
        Me.Lbl_DateTill.Name = "Lbl_DateTill"
        Me.Lbl_DateTill.Size = New System.Drawing.Size(68, 14)
        Me.Lbl_DateTill.TabIndex = 48
        Me.Lbl_DateTill.Text = "Paid Month"
        'dtp_Appl_Month
        Me.dtp_Appl_Month.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_Appl_Month.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Appl_Month.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Appl_Month.Location = New System.Drawing.Point(567, 4)
        Me.dtp_Appl_Month.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Appl_Month.Name = "dtp_Appl_Month"
        Me.dtp_Appl_Month.Size = New System.Drawing.Size(121, 22)
        Me.dtp_Appl_Month.TabIndex = 50
        Me.dtp_Appl_Month.Value = New Date(2015, 8, 22, 14, 44, 31, 0)
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btn_Clear)
        Me.Panel1.Controls.Add(Me.txt_Search)
        Me.Panel1.Controls.Add(Me.lbl_Search)
        Me.Panel1.Controls.Add(Me.lbl_No_of_Emp)
        Me.Panel1.Location = New System.Drawing.Point(-1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(962, 30)
        Me.Panel1.TabIndex = 58
        'btn_Clear
        Me.btn_Clear.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(5, 5)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(30, 22)
        Me.btn_Clear.TabIndex = 25
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        'txt_Search
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NOSPECIALCHARALLOW
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(42, 3)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Precision_2
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(173, 22)
        Me.txt_Search.TabIndex = 24
        'lbl_Search
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(223, 9)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(44, 14)
        Me.lbl_Search.TabIndex = 27
        Me.lbl_Search.Text = "Search"
        Me.lbl_Search.TextAlign = System.Drawing.ContentAlignment.TopRight
        'lbl_No_of_Emp
        Me.lbl_No_of_Emp.AutoSize = True
        Me.lbl_No_of_Emp.ForeColor = System.Drawing.Color.White
        Me.lbl_No_of_Emp.Location = New System.Drawing.Point(588, 9)
        Me.lbl_No_of_Emp.Name = "lbl_No_of_Emp"
        Me.lbl_No_of_Emp.Size = New System.Drawing.Size(42, 14)
        Me.lbl_No_of_Emp.TabIndex = 55
        Me.lbl_No_of_Emp.Text = "Label3"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.dgv_EmpWiseAlw)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(2, 320)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(488, 304)
        Me.GroupBox2.TabIndex = 57
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Employee's Pay Scale"
        'dgv_EmpWiseAlw
        Me.dgv_EmpWiseAlw.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgv_EmpWiseAlw.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_EmpWiseAlw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_EmpWiseAlw.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpWiseAlw.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpWiseAlw.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_EmpWiseAlw.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_EmpWiseAlw.CellForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_EmpWiseAlw.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_EmpWiseAlw.GridDateFormat = Nothing
        Me.dgv_EmpWiseAlw.Location = New System.Drawing.Point(5, 15)
        Me.dgv_EmpWiseAlw.Name = "dgv_EmpWiseAlw"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_EmpWiseAlw.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_EmpWiseAlw.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgv_EmpWiseAlw.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv_EmpWiseAlw.Size = New System.Drawing.Size(477, 284)
        Me.dgv_EmpWiseAlw.TabIndex = 47
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.dgv_Alw_Ded_Heads)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(491, 320)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(465, 304)
        Me.GroupBox1.TabIndex = 56
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter Increment Rate"
        'dgv_Alw_Ded_Heads
        Me.dgv_Alw_Ded_Heads.AllowUserToAddRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgv_Alw_Ded_Heads.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_Alw_Ded_Heads.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_Alw_Ded_Heads.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Alw_Ded_Heads.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Alw_Ded_Heads.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Alw_Ded_Heads.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Alw_Ded_Heads.CellForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Alw_Ded_Heads.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv_Alw_Ded_Heads.GridDateFormat = Nothing
        Me.dgv_Alw_Ded_Heads.Location = New System.Drawing.Point(6, 15)
        Me.dgv_Alw_Ded_Heads.Name = "dgv_Alw_Ded_Heads"
        Me.dgv_Alw_Ded_Heads.RowHeadersVisible = False
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgv_Alw_Ded_Heads.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgv_Alw_Ded_Heads.Size = New System.Drawing.Size(454, 284)
        Me.dgv_Alw_Ded_Heads.TabIndex = 48
        'chk_AllEmp
        Me.chk_AllEmp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmp.Checked = True
        Me.chk_AllEmp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmp.Location = New System.Drawing.Point(10, 35)
        Me.chk_AllEmp.Name = "chk_AllEmp"
        Me.chk_AllEmp.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllEmp.TabIndex = 54
        Me.chk_AllEmp.UseVisualStyleBackColor = False
        'dgv_EmpList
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
        Me.dgv_EmpList.Location = New System.Drawing.Point(-1, 31)
        Me.dgv_EmpList.Name = "dgv_EmpList"
        Me.dgv_EmpList.RowHeadersVisible = False
        Me.dgv_EmpList.Size = New System.Drawing.Size(962, 254)
        Me.dgv_EmpList.TabIndex = 23
        'frm_SalaryIncrement
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(971, 697)
        Me.Controls.Add(Me.TC_Filteration)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_SalaryIncrement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_SalaryIncrement"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.TC_Filteration.ResumeLayout(False)
        Me.tp_Company.ResumeLayout(False)
        Me.tp_Company.PerformLayout()
        CType(Me.dgv_Company, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Branch.ResumeLayout(False)
        Me.tp_Branch.PerformLayout()
        CType(Me.dgv_Branch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Department.ResumeLayout(False)
        Me.tp_Department.PerformLayout()
        CType(Me.dgv_Department, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Designation.ResumeLayout(False)
        Me.tp_Designation.PerformLayout()
        CType(Me.dgv_Designation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Grade.ResumeLayout(False)
        Me.tp_Grade.PerformLayout()
        CType(Me.dgv_Grade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Shift.ResumeLayout(False)
        Me.tp_Shift.PerformLayout()
        CType(Me.dgv_Shift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_ShiftGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_EmpGrp.ResumeLayout(False)
        Me.tp_EmpGrp.PerformLayout()
        CType(Me.dgv_EmpGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_PayGrp.ResumeLayout(False)
        Me.tp_PayGrp.PerformLayout()
        CType(Me.dgv_PayGrp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Employee.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgv_EmpWiseAlw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgv_Alw_Ded_Heads, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
