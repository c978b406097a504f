Partial Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BulkUpdateEmp))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_EmpStatus = New System.Windows.Forms.Label()
        Me.ddl_EmpStatus = New System.Windows.Forms.ComboBox()
        Me.btn_SaveAll = New System.Windows.Forms.Button()
        Me.Lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.pnl_SearchEmp = New System.Windows.Forms.Panel()
        Me.Lbl_SelectShift = New System.Windows.Forms.Label()
        Me.ddl_BulkGrpFld = New CustomComboBox()
        Me.ddl_FieldNameOfGroup = New CustomComboBox()
        Me.ddl_GroupFieldDetail = New CustomComboBox()
        Me.btn_ApplyAll = New System.Windows.Forms.Button()
        Me.dtp_FieldDate = New System.Windows.Forms.DateTimePicker()
        Me.ddl_GroupField = New CustomComboBox()
        Me.Lbl_FieldName = New System.Windows.Forms.Label()
        Me.TC_Filteration = New System.Windows.Forms.TabControl()
        Me.tp_Company = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchComp = New System.Windows.Forms.Label()
        Me.txt_SearchComp = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllComp = New System.Windows.Forms.CheckBox()
        Me.dgv_Company = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearComp = New System.Windows.Forms.Button()
        Me.tp_Branch = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchBranch = New System.Windows.Forms.Label()
        Me.txt_SearchBranch = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllBranch = New System.Windows.Forms.CheckBox()
        Me.dgv_Branch = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearBranch = New System.Windows.Forms.Button()
        Me.tp_Department = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchDept = New System.Windows.Forms.Label()
        Me.txt_SearchDept = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllDept = New System.Windows.Forms.CheckBox()
        Me.dgv_Department = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClarDept = New System.Windows.Forms.Button()
        Me.tp_Designation = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchDesig = New System.Windows.Forms.Label()
        Me.txt_SearchDesig = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllDesig = New System.Windows.Forms.CheckBox()
        Me.dgv_Designation = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearDesig = New System.Windows.Forms.Button()
        Me.tp_Grade = New System.Windows.Forms.TabPage()
        Me.Lbl_SearchGrade = New System.Windows.Forms.Label()
        Me.txt_SearchGrade = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllGrade = New System.Windows.Forms.CheckBox()
        Me.dgv_Grade = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearGrade = New System.Windows.Forms.Button()
        Me.tp_Shift = New System.Windows.Forms.TabPage()
        Me.btn_ClearShift = New System.Windows.Forms.Button()
        Me.txt_SearchShift = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllShift = New System.Windows.Forms.CheckBox()
        Me.dgv_Shift = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearShiftGroup = New System.Windows.Forms.Button()
        Me.txt_SearchShiftGroup = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_AllShiftGroup = New System.Windows.Forms.CheckBox()
        Me.dgv_ShiftGroup = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_Employee = New System.Windows.Forms.TabPage()
        Me.lblNoOfEmp = New System.Windows.Forms.Label()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.chk_AllEmp = New System.Windows.Forms.CheckBox()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_EmpList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.tp_Employee_Group = New System.Windows.Forms.TabPage()
        Me.lblNoOfEmp_Group = New System.Windows.Forms.Label()
        Me.lbl_SearchEmpGrp = New System.Windows.Forms.Label()
        Me.txt_SearchEmpGrp = New CustomTextBox.CustomTextBox(Me.components)
        Me.btn_ClearEmpGroup = New System.Windows.Forms.Button()
        Me.chk_AllEmployeeGroup = New System.Windows.Forms.CheckBox()
        Me.dgv_EmpListGroup = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tp_EmployeeDemo = New System.Windows.Forms.TabPage()
        Me.rbtn_General_Info = New System.Windows.Forms.RadioButton()
        Me.rbtn_EmpGroupInfo = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Timer_VidoHelp = New System.Windows.Forms.Timer(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.pnl_SearchEmp.SuspendLayout()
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
        Me.tp_Employee.SuspendLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_Employee_Group.SuspendLayout()
        CType(Me.dgv_EmpListGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_EmpStatus)
        Me.pnl_Header.Controls.Add(Me.ddl_EmpStatus)
        Me.pnl_Header.Controls.Add(Me.btn_SaveAll)
        Me.pnl_Header.Controls.Add(Me.Lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(930, 36)
        Me.pnl_Header.TabIndex = 3
        '
        'lbl_EmpStatus
        '
        Me.lbl_EmpStatus.AutoSize = True
        Me.lbl_EmpStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EmpStatus.ForeColor = System.Drawing.Color.White
        Me.lbl_EmpStatus.Location = New System.Drawing.Point(345, 10)
        Me.lbl_EmpStatus.Name = "lbl_EmpStatus"
        Me.lbl_EmpStatus.Size = New System.Drawing.Size(99, 14)
        Me.lbl_EmpStatus.TabIndex = 31
        Me.lbl_EmpStatus.Text = "Employee Status"
        '
        'ddl_EmpStatus
        '
        Me.ddl_EmpStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_EmpStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_EmpStatus.FormattingEnabled = True
        Me.ddl_EmpStatus.Items.AddRange(New Object() {"All", "Working", "Left"})
        Me.ddl_EmpStatus.Location = New System.Drawing.Point(449, 6)
        Me.ddl_EmpStatus.Name = "ddl_EmpStatus"
        Me.ddl_EmpStatus.Size = New System.Drawing.Size(110, 23)
        Me.ddl_EmpStatus.TabIndex = 30
        '
        'btn_SaveAll
        '
        Me.btn_SaveAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SaveAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SaveAll.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SaveAll.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SaveAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SaveAll.ForeColor = System.Drawing.Color.White
        Me.btn_SaveAll.Image = My.Resources.Resources.Save_icon
        Me.btn_SaveAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SaveAll.Location = New System.Drawing.Point(743, 1)
        Me.btn_SaveAll.Name = "btn_SaveAll"
        Me.btn_SaveAll.Size = New System.Drawing.Size(90, 30)
        Me.btn_SaveAll.TabIndex = 10
        Me.btn_SaveAll.Text = "Save"
        Me.btn_SaveAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_SaveAll.UseVisualStyleBackColor = False
        Me.btn_SaveAll.Visible = False
        '
        'Lbl_Header
        '
        Me.Lbl_Header.AutoSize = True
        Me.Lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Header.ForeColor = System.Drawing.Color.White
        Me.Lbl_Header.Location = New System.Drawing.Point(6, 10)
        Me.Lbl_Header.Name = "Lbl_Header"
        Me.Lbl_Header.Size = New System.Drawing.Size(85, 16)
        Me.Lbl_Header.TabIndex = 12
        Me.Lbl_Header.Text = "Bulk Updation"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(835, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(90, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'pnl_SearchEmp
        '
        Me.pnl_SearchEmp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_SearchEmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_SearchEmp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_SearchEmp.Controls.Add(Me.Lbl_SelectShift)
        Me.pnl_SearchEmp.Controls.Add(Me.ddl_BulkGrpFld)
        Me.pnl_SearchEmp.Controls.Add(Me.ddl_FieldNameOfGroup)
        Me.pnl_SearchEmp.Controls.Add(Me.ddl_GroupFieldDetail)
        Me.pnl_SearchEmp.Controls.Add(Me.btn_ApplyAll)
        Me.pnl_SearchEmp.Controls.Add(Me.dtp_FieldDate)
        Me.pnl_SearchEmp.Controls.Add(Me.ddl_GroupField)
        Me.pnl_SearchEmp.Controls.Add(Me.Lbl_FieldName)
        Me.pnl_SearchEmp.Location = New System.Drawing.Point(1, 66)
        Me.pnl_SearchEmp.Name = "pnl_SearchEmp"
        Me.pnl_SearchEmp.Size = New System.Drawing.Size(929, 73)
        Me.pnl_SearchEmp.TabIndex = 4
        '
        'Lbl_SelectShift
        '
        Me.Lbl_SelectShift.AutoSize = True
        Me.Lbl_SelectShift.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SelectShift.ForeColor = System.Drawing.Color.White
        Me.Lbl_SelectShift.Location = New System.Drawing.Point(35, 43)
        Me.Lbl_SelectShift.Name = "Lbl_SelectShift"
        Me.Lbl_SelectShift.Size = New System.Drawing.Size(70, 14)
        Me.Lbl_SelectShift.TabIndex = 12
        Me.Lbl_SelectShift.Text = "Select Shift"
        Me.Lbl_SelectShift.Visible = False
        '
        'ddl_BulkGrpFld
        '
        Me.ddl_BulkGrpFld.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_BulkGrpFld.ArrowColor = System.Drawing.Color.Black
        Me.ddl_BulkGrpFld.BindedControl = CType(resources.GetObject("ddl_BulkGrpFld.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_BulkGrpFld.BorderStyle = CustomComboBox.TipiBordi.Piatto
        Me.ddl_BulkGrpFld.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_BulkGrpFld.ColumnNum = 2
        Me.ddl_BulkGrpFld.ColumnWidth = "121;0"
        Me.ddl_BulkGrpFld.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_BulkGrpFld.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_BulkGrpFld.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_BulkGrpFld.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_BulkGrpFld.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_BulkGrpFld.DisplayMember = "Text"
        Me.ddl_BulkGrpFld.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_BulkGrpFld.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_BulkGrpFld.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_BulkGrpFld.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_BulkGrpFld.DropDownStyle = CustomComboBox.CustomDropDownStyle.Flat
        Me.ddl_BulkGrpFld.DropDownWidth = 141
        Me.ddl_BulkGrpFld.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_BulkGrpFld.GridLineHorizontal = False
        Me.ddl_BulkGrpFld.GridLineVertical = False
        Me.ddl_BulkGrpFld.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_BulkGrpFld.HighlightBorderOnMouseEvents = True
        Me.ddl_BulkGrpFld.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_BulkGrpFld.Location = New System.Drawing.Point(166, 37)
        Me.ddl_BulkGrpFld.ManagingFastMouseMoving = True
        Me.ddl_BulkGrpFld.ManagingFastMouseMovingInterval = 30
        Me.ddl_BulkGrpFld.Name = "ddl_BulkGrpFld"
        Me.ddl_BulkGrpFld.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_BulkGrpFld.SelectedItem = Nothing
        Me.ddl_BulkGrpFld.SelectedValue = Nothing
        Me.ddl_BulkGrpFld.Size = New System.Drawing.Size(199, 23)
        Me.ddl_BulkGrpFld.TabIndex = 11
        Me.ddl_BulkGrpFld.Visible = False
        '
        'ddl_FieldNameOfGroup
        '
        Me.ddl_FieldNameOfGroup.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_FieldNameOfGroup.ArrowColor = System.Drawing.Color.Black
        Me.ddl_FieldNameOfGroup.BindedControl = CType(resources.GetObject("ddl_FieldNameOfGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_FieldNameOfGroup.BorderStyle = CustomComboBox.TipiBordi.Piatto
        Me.ddl_FieldNameOfGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_FieldNameOfGroup.ColumnNum = 1
        Me.ddl_FieldNameOfGroup.ColumnWidth = "121"
        Me.ddl_FieldNameOfGroup.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_FieldNameOfGroup.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_FieldNameOfGroup.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_FieldNameOfGroup.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_FieldNameOfGroup.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_FieldNameOfGroup.DisplayMember = "Text"
        Me.ddl_FieldNameOfGroup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_FieldNameOfGroup.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_FieldNameOfGroup.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_FieldNameOfGroup.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_FieldNameOfGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.Flat
        Me.ddl_FieldNameOfGroup.DropDownWidth = 260
        Me.ddl_FieldNameOfGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_FieldNameOfGroup.GridLineHorizontal = False
        Me.ddl_FieldNameOfGroup.GridLineVertical = False
        Me.ddl_FieldNameOfGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_FieldNameOfGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_FieldNameOfGroup.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_FieldNameOfGroup.Location = New System.Drawing.Point(374, 37)
        Me.ddl_FieldNameOfGroup.ManagingFastMouseMoving = True
        Me.ddl_FieldNameOfGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_FieldNameOfGroup.Name = "ddl_FieldNameOfGroup"
        Me.ddl_FieldNameOfGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_FieldNameOfGroup.SelectedItem = Nothing
        Me.ddl_FieldNameOfGroup.SelectedValue = Nothing
        Me.ddl_FieldNameOfGroup.Size = New System.Drawing.Size(199, 23)
        Me.ddl_FieldNameOfGroup.TabIndex = 9
        Me.ddl_FieldNameOfGroup.Visible = False
        '
        'ddl_GroupFieldDetail
        '
        Me.ddl_GroupFieldDetail.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_GroupFieldDetail.ArrowColor = System.Drawing.Color.Black
        Me.ddl_GroupFieldDetail.BindedControl = CType(resources.GetObject("ddl_GroupFieldDetail.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_GroupFieldDetail.BorderStyle = CustomComboBox.TipiBordi.Piatto
        Me.ddl_GroupFieldDetail.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_GroupFieldDetail.ColumnNum = 1
        Me.ddl_GroupFieldDetail.ColumnWidth = "121"
        Me.ddl_GroupFieldDetail.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_GroupFieldDetail.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_GroupFieldDetail.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_GroupFieldDetail.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_GroupFieldDetail.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_GroupFieldDetail.DisplayMember = "Text"
        Me.ddl_GroupFieldDetail.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_GroupFieldDetail.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_GroupFieldDetail.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_GroupFieldDetail.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_GroupFieldDetail.DropDownStyle = CustomComboBox.CustomDropDownStyle.Flat
        Me.ddl_GroupFieldDetail.DropDownWidth = 141
        Me.ddl_GroupFieldDetail.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_GroupFieldDetail.GridLineHorizontal = False
        Me.ddl_GroupFieldDetail.GridLineVertical = False
        Me.ddl_GroupFieldDetail.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_GroupFieldDetail.HighlightBorderOnMouseEvents = True
        Me.ddl_GroupFieldDetail.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_GroupFieldDetail.Location = New System.Drawing.Point(373, 12)
        Me.ddl_GroupFieldDetail.ManagingFastMouseMoving = True
        Me.ddl_GroupFieldDetail.ManagingFastMouseMovingInterval = 30
        Me.ddl_GroupFieldDetail.Name = "ddl_GroupFieldDetail"
        Me.ddl_GroupFieldDetail.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_GroupFieldDetail.SelectedItem = Nothing
        Me.ddl_GroupFieldDetail.SelectedValue = Nothing
        Me.ddl_GroupFieldDetail.Size = New System.Drawing.Size(199, 23)
        Me.ddl_GroupFieldDetail.TabIndex = 7
        Me.ddl_GroupFieldDetail.Visible = False
        '
        'btn_ApplyAll
        '
        Me.btn_ApplyAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ApplyAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ApplyAll.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ApplyAll.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ApplyAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ApplyAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ApplyAll.ForeColor = System.Drawing.Color.White
        Me.btn_ApplyAll.Image = My.Resources.Resources.ok_1
        Me.btn_ApplyAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ApplyAll.Location = New System.Drawing.Point(820, 36)
        Me.btn_ApplyAll.Name = "btn_ApplyAll"
        Me.btn_ApplyAll.Size = New System.Drawing.Size(105, 32)
        Me.btn_ApplyAll.TabIndex = 6
        Me.btn_ApplyAll.Text = "Apply All"
        Me.btn_ApplyAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ApplyAll.UseVisualStyleBackColor = False
        Me.btn_ApplyAll.Visible = False
        '
        'dtp_FieldDate
        '
        Me.dtp_FieldDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_FieldDate.CustomFormat = "dd/MM/yyyy"
        Me.dtp_FieldDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_FieldDate.Location = New System.Drawing.Point(577, 13)
        Me.dtp_FieldDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_FieldDate.Name = "dtp_FieldDate"
        Me.dtp_FieldDate.Size = New System.Drawing.Size(112, 22)
        Me.dtp_FieldDate.TabIndex = 5
        Me.dtp_FieldDate.Visible = False
        '
        'ddl_GroupField
        '
        Me.ddl_GroupField.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_GroupField.ArrowColor = System.Drawing.Color.Black
        Me.ddl_GroupField.BindedControl = CType(resources.GetObject("ddl_GroupField.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_GroupField.BorderStyle = CustomComboBox.TipiBordi.Piatto
        Me.ddl_GroupField.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_GroupField.ColumnNum = 2
        Me.ddl_GroupField.ColumnWidth = "121;0"
        Me.ddl_GroupField.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_GroupField.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_GroupField.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_GroupField.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_GroupField.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_GroupField.DisplayMember = "Text"
        Me.ddl_GroupField.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_GroupField.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_GroupField.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_GroupField.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_GroupField.DropDownStyle = CustomComboBox.CustomDropDownStyle.Flat
        Me.ddl_GroupField.DropDownWidth = 141
        Me.ddl_GroupField.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_GroupField.GridLineHorizontal = False
        Me.ddl_GroupField.GridLineVertical = False
        Me.ddl_GroupField.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_GroupField.HighlightBorderOnMouseEvents = True
        Me.ddl_GroupField.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_GroupField.Location = New System.Drawing.Point(166, 12)
        Me.ddl_GroupField.ManagingFastMouseMoving = True
        Me.ddl_GroupField.ManagingFastMouseMovingInterval = 30
        Me.ddl_GroupField.Name = "ddl_GroupField"
        Me.ddl_GroupField.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_GroupField.SelectedItem = Nothing
        Me.ddl_GroupField.SelectedValue = Nothing
        Me.ddl_GroupField.Size = New System.Drawing.Size(199, 23)
        Me.ddl_GroupField.TabIndex = 1
        Me.ddl_GroupField.Visible = False
        '
        'Lbl_FieldName
        '
        Me.Lbl_FieldName.AutoSize = True
        Me.Lbl_FieldName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FieldName.ForeColor = System.Drawing.Color.White
        Me.Lbl_FieldName.Location = New System.Drawing.Point(35, 15)
        Me.Lbl_FieldName.Name = "Lbl_FieldName"
        Me.Lbl_FieldName.Size = New System.Drawing.Size(104, 14)
        Me.Lbl_FieldName.TabIndex = 0
        Me.Lbl_FieldName.Text = "Select Field Name"
        Me.Lbl_FieldName.Visible = False
        '
        'TC_Filteration
        '
        Me.TC_Filteration.Controls.Add(Me.tp_Company)
        Me.TC_Filteration.Controls.Add(Me.tp_Branch)
        Me.TC_Filteration.Controls.Add(Me.tp_Department)
        Me.TC_Filteration.Controls.Add(Me.tp_Designation)
        Me.TC_Filteration.Controls.Add(Me.tp_Grade)
        Me.TC_Filteration.Controls.Add(Me.tp_Shift)
        Me.TC_Filteration.Controls.Add(Me.tp_Employee)
        Me.TC_Filteration.Controls.Add(Me.tp_Employee_Group)
        Me.TC_Filteration.Location = New System.Drawing.Point(1, 141)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(927, 458)
        Me.TC_Filteration.TabIndex = 7
        '
        'tp_Company
        '
        Me.tp_Company.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Company.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Company.Controls.Add(Me.Lbl_SearchComp)
        Me.tp_Company.Controls.Add(Me.txt_SearchComp)
        Me.tp_Company.Controls.Add(Me.chk_AllComp)
        Me.tp_Company.Controls.Add(Me.dgv_Company)
        Me.tp_Company.Controls.Add(Me.btn_ClearComp)
        Me.tp_Company.Location = New System.Drawing.Point(4, 23)
        Me.tp_Company.Name = "tp_Company"
        Me.tp_Company.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Company.Size = New System.Drawing.Size(919, 431)
        Me.tp_Company.TabIndex = 1
        Me.tp_Company.Text = " Company        "
        Me.tp_Company.ToolTipText = "Select Company"
        '
        'Lbl_SearchComp
        '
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
        '
        'txt_SearchComp
        '
        Me.txt_SearchComp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchComp.CustomInputTypeString = Nothing
        Me.txt_SearchComp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchComp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchComp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchComp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_SearchComp.IsValidated = False
        Me.txt_SearchComp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.Location = New System.Drawing.Point(34, 6)
        Me.txt_SearchComp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchComp.MandatoryField = False
        Me.txt_SearchComp.MaxLength = 20
        Me.txt_SearchComp.Name = "txt_SearchComp"
        Me.txt_SearchComp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SearchComp.RegularExpression = Nothing
        Me.txt_SearchComp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchComp.ShowMessage = True
        Me.txt_SearchComp.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchComp.TabIndex = 28
        '
        'chk_AllComp
        '
        Me.chk_AllComp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllComp.Checked = True
        Me.chk_AllComp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllComp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllComp.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllComp.Name = "chk_AllComp"
        Me.chk_AllComp.Size = New System.Drawing.Size(17, 19)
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
        Me.dgv_Company.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Company.GridDateFormat = Nothing
        Me.dgv_Company.Location = New System.Drawing.Point(-1, 33)
        Me.dgv_Company.Name = "dgv_Company"
        Me.dgv_Company.RowHeadersVisible = False
        Me.dgv_Company.Size = New System.Drawing.Size(919, 397)
        Me.dgv_Company.TabIndex = 17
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
        Me.btn_ClearComp.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearComp.TabIndex = 29
        Me.btn_ClearComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearComp.UseVisualStyleBackColor = False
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
        Me.tp_Branch.Size = New System.Drawing.Size(919, 431)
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
        Me.Lbl_SearchBranch.Location = New System.Drawing.Point(222, 10)
        Me.Lbl_SearchBranch.Name = "Lbl_SearchBranch"
        Me.Lbl_SearchBranch.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchBranch.TabIndex = 33
        Me.Lbl_SearchBranch.Text = "Search"
        Me.Lbl_SearchBranch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_SearchBranch
        '
        Me.txt_SearchBranch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchBranch.CustomInputTypeString = Nothing
        Me.txt_SearchBranch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchBranch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchBranch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchBranch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_SearchBranch.IsValidated = False
        Me.txt_SearchBranch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.Location = New System.Drawing.Point(34, 6)
        Me.txt_SearchBranch.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchBranch.MandatoryField = False
        Me.txt_SearchBranch.MaxLength = 20
        Me.txt_SearchBranch.Name = "txt_SearchBranch"
        Me.txt_SearchBranch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SearchBranch.RegularExpression = Nothing
        Me.txt_SearchBranch.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchBranch.ShowMessage = True
        Me.txt_SearchBranch.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchBranch.TabIndex = 31
        '
        'chk_AllBranch
        '
        Me.chk_AllBranch.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllBranch.Checked = True
        Me.chk_AllBranch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllBranch.ForeColor = System.Drawing.Color.Black
        Me.chk_AllBranch.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllBranch.Name = "chk_AllBranch"
        Me.chk_AllBranch.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllBranch.TabIndex = 16
        Me.chk_AllBranch.UseVisualStyleBackColor = False
        '
        'dgv_Branch
        '
        Me.dgv_Branch.AllowUserToAddRows = False
        Me.dgv_Branch.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Branch.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Branch.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Branch.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Branch.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Branch.GridDateFormat = Nothing
        Me.dgv_Branch.Location = New System.Drawing.Point(-1, 33)
        Me.dgv_Branch.Name = "dgv_Branch"
        Me.dgv_Branch.RowHeadersVisible = False
        Me.dgv_Branch.Size = New System.Drawing.Size(919, 400)
        Me.dgv_Branch.TabIndex = 15
        '
        'btn_ClearBranch
        '
        Me.btn_ClearBranch.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearBranch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearBranch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearBranch.ForeColor = System.Drawing.Color.White
        Me.btn_ClearBranch.Image = My.Resources.Resources.cross_script
        Me.btn_ClearBranch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearBranch.Location = New System.Drawing.Point(2, 8)
        Me.btn_ClearBranch.Name = "btn_ClearBranch"
        Me.btn_ClearBranch.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearBranch.TabIndex = 32
        Me.btn_ClearBranch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearBranch.UseVisualStyleBackColor = False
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
        Me.tp_Department.Size = New System.Drawing.Size(919, 431)
        Me.tp_Department.TabIndex = 3
        Me.tp_Department.Text = " Department    "
        Me.tp_Department.ToolTipText = "Select Department"
        '
        'Lbl_SearchDept
        '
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
        '
        'txt_SearchDept
        '
        Me.txt_SearchDept.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDept.CustomInputTypeString = Nothing
        Me.txt_SearchDept.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDept.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDept.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDept.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_SearchDept.IsValidated = False
        Me.txt_SearchDept.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.Location = New System.Drawing.Point(34, 6)
        Me.txt_SearchDept.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDept.MandatoryField = False
        Me.txt_SearchDept.MaxLength = 20
        Me.txt_SearchDept.Name = "txt_SearchDept"
        Me.txt_SearchDept.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SearchDept.RegularExpression = Nothing
        Me.txt_SearchDept.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchDept.ShowMessage = True
        Me.txt_SearchDept.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchDept.TabIndex = 31
        '
        'chk_AllDept
        '
        Me.chk_AllDept.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllDept.Checked = True
        Me.chk_AllDept.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllDept.ForeColor = System.Drawing.Color.Black
        Me.chk_AllDept.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllDept.Name = "chk_AllDept"
        Me.chk_AllDept.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllDept.TabIndex = 17
        Me.chk_AllDept.UseVisualStyleBackColor = False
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
        Me.dgv_Department.Location = New System.Drawing.Point(-1, 33)
        Me.dgv_Department.Name = "dgv_Department"
        Me.dgv_Department.RowHeadersVisible = False
        Me.dgv_Department.Size = New System.Drawing.Size(919, 397)
        Me.dgv_Department.TabIndex = 16
        '
        'btn_ClarDept
        '
        Me.btn_ClarDept.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClarDept.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClarDept.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClarDept.ForeColor = System.Drawing.Color.White
        Me.btn_ClarDept.Image = My.Resources.Resources.cross_script
        Me.btn_ClarDept.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClarDept.Location = New System.Drawing.Point(2, 8)
        Me.btn_ClarDept.Name = "btn_ClarDept"
        Me.btn_ClarDept.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClarDept.TabIndex = 32
        Me.btn_ClarDept.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClarDept.UseVisualStyleBackColor = False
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
        Me.tp_Designation.Size = New System.Drawing.Size(919, 431)
        Me.tp_Designation.TabIndex = 4
        Me.tp_Designation.Text = " Designation    "
        Me.tp_Designation.ToolTipText = "Select Designation"
        '
        'Lbl_SearchDesig
        '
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
        '
        'txt_SearchDesig
        '
        Me.txt_SearchDesig.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchDesig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchDesig.CustomInputTypeString = Nothing
        Me.txt_SearchDesig.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchDesig.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchDesig.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchDesig.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_SearchDesig.IsValidated = False
        Me.txt_SearchDesig.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.Location = New System.Drawing.Point(34, 6)
        Me.txt_SearchDesig.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchDesig.MandatoryField = False
        Me.txt_SearchDesig.MaxLength = 20
        Me.txt_SearchDesig.Name = "txt_SearchDesig"
        Me.txt_SearchDesig.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SearchDesig.RegularExpression = Nothing
        Me.txt_SearchDesig.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchDesig.ShowMessage = True
        Me.txt_SearchDesig.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchDesig.TabIndex = 36
        '
        'chk_AllDesig
        '
        Me.chk_AllDesig.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllDesig.Checked = True
        Me.chk_AllDesig.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllDesig.ForeColor = System.Drawing.Color.Black
        Me.chk_AllDesig.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllDesig.Name = "chk_AllDesig"
        Me.chk_AllDesig.Size = New System.Drawing.Size(17, 19)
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
        Me.dgv_Designation.Location = New System.Drawing.Point(-1, 33)
        Me.dgv_Designation.Name = "dgv_Designation"
        Me.dgv_Designation.RowHeadersVisible = False
        Me.dgv_Designation.Size = New System.Drawing.Size(918, 397)
        Me.dgv_Designation.TabIndex = 34
        '
        'btn_ClearDesig
        '
        Me.btn_ClearDesig.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearDesig.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearDesig.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearDesig.ForeColor = System.Drawing.Color.White
        Me.btn_ClearDesig.Image = My.Resources.Resources.cross_script
        Me.btn_ClearDesig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearDesig.Location = New System.Drawing.Point(2, 8)
        Me.btn_ClearDesig.Name = "btn_ClearDesig"
        Me.btn_ClearDesig.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearDesig.TabIndex = 37
        Me.btn_ClearDesig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearDesig.UseVisualStyleBackColor = False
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
        Me.tp_Grade.Size = New System.Drawing.Size(919, 431)
        Me.tp_Grade.TabIndex = 5
        Me.tp_Grade.Text = " Grade           "
        Me.tp_Grade.ToolTipText = "Select Grade"
        '
        'Lbl_SearchGrade
        '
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
        '
        'txt_SearchGrade
        '
        Me.txt_SearchGrade.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchGrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchGrade.CustomInputTypeString = Nothing
        Me.txt_SearchGrade.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchGrade.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchGrade.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchGrade.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_SearchGrade.IsValidated = False
        Me.txt_SearchGrade.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.Location = New System.Drawing.Point(34, 6)
        Me.txt_SearchGrade.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchGrade.MandatoryField = False
        Me.txt_SearchGrade.MaxLength = 20
        Me.txt_SearchGrade.Name = "txt_SearchGrade"
        Me.txt_SearchGrade.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SearchGrade.RegularExpression = Nothing
        Me.txt_SearchGrade.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchGrade.ShowMessage = True
        Me.txt_SearchGrade.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchGrade.TabIndex = 36
        '
        'chk_AllGrade
        '
        Me.chk_AllGrade.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllGrade.Checked = True
        Me.chk_AllGrade.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllGrade.ForeColor = System.Drawing.Color.Black
        Me.chk_AllGrade.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllGrade.Name = "chk_AllGrade"
        Me.chk_AllGrade.Size = New System.Drawing.Size(17, 19)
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
        Me.dgv_Grade.Location = New System.Drawing.Point(-1, 33)
        Me.dgv_Grade.Name = "dgv_Grade"
        Me.dgv_Grade.RowHeadersVisible = False
        Me.dgv_Grade.Size = New System.Drawing.Size(918, 397)
        Me.dgv_Grade.TabIndex = 34
        '
        'btn_ClearGrade
        '
        Me.btn_ClearGrade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearGrade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearGrade.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearGrade.ForeColor = System.Drawing.Color.White
        Me.btn_ClearGrade.Image = My.Resources.Resources.cross_script
        Me.btn_ClearGrade.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearGrade.Location = New System.Drawing.Point(2, 8)
        Me.btn_ClearGrade.Name = "btn_ClearGrade"
        Me.btn_ClearGrade.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearGrade.TabIndex = 37
        Me.btn_ClearGrade.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearGrade.UseVisualStyleBackColor = False
        '
        'tp_Shift
        '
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
        Me.tp_Shift.Location = New System.Drawing.Point(4, 23)
        Me.tp_Shift.Name = "tp_Shift"
        Me.tp_Shift.Size = New System.Drawing.Size(919, 431)
        Me.tp_Shift.TabIndex = 6
        Me.tp_Shift.Text = " Shift         "
        Me.tp_Shift.ToolTipText = "Select Shift & Shift Group"
        '
        'btn_ClearShift
        '
        Me.btn_ClearShift.BackColor = System.Drawing.Color.Black
        Me.btn_ClearShift.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearShift.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearShift.ForeColor = System.Drawing.Color.White
        Me.btn_ClearShift.Image = My.Resources.Resources.cross_script
        Me.btn_ClearShift.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearShift.Location = New System.Drawing.Point(709, 8)
        Me.btn_ClearShift.Name = "btn_ClearShift"
        Me.btn_ClearShift.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearShift.TabIndex = 42
        Me.btn_ClearShift.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShift.UseVisualStyleBackColor = False
        '
        'txt_SearchShift
        '
        Me.txt_SearchShift.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchShift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShift.CustomInputTypeString = Nothing
        Me.txt_SearchShift.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShift.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShift.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShift.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_SearchShift.IsValidated = False
        Me.txt_SearchShift.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.Location = New System.Drawing.Point(741, 6)
        Me.txt_SearchShift.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShift.MandatoryField = False
        Me.txt_SearchShift.MaxLength = 20
        Me.txt_SearchShift.Name = "txt_SearchShift"
        Me.txt_SearchShift.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SearchShift.RegularExpression = Nothing
        Me.txt_SearchShift.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShift.ShowMessage = True
        Me.txt_SearchShift.Size = New System.Drawing.Size(169, 22)
        Me.txt_SearchShift.TabIndex = 41
        '
        'chk_AllShift
        '
        Me.chk_AllShift.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShift.Checked = True
        Me.chk_AllShift.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShift.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShift.Location = New System.Drawing.Point(483, 38)
        Me.chk_AllShift.Name = "chk_AllShift"
        Me.chk_AllShift.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllShift.TabIndex = 40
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
        Me.dgv_Shift.Location = New System.Drawing.Point(471, 33)
        Me.dgv_Shift.Name = "dgv_Shift"
        Me.dgv_Shift.RowHeadersVisible = False
        Me.dgv_Shift.Size = New System.Drawing.Size(446, 397)
        Me.dgv_Shift.TabIndex = 39
        '
        'btn_ClearShiftGroup
        '
        Me.btn_ClearShiftGroup.BackColor = System.Drawing.Color.Black
        Me.btn_ClearShiftGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearShiftGroup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearShiftGroup.ForeColor = System.Drawing.Color.White
        Me.btn_ClearShiftGroup.Image = My.Resources.Resources.cross_script
        Me.btn_ClearShiftGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearShiftGroup.Location = New System.Drawing.Point(2, 8)
        Me.btn_ClearShiftGroup.Name = "btn_ClearShiftGroup"
        Me.btn_ClearShiftGroup.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearShiftGroup.TabIndex = 37
        Me.btn_ClearShiftGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearShiftGroup.UseVisualStyleBackColor = False
        '
        'txt_SearchShiftGroup
        '
        Me.txt_SearchShiftGroup.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchShiftGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchShiftGroup.CustomInputTypeString = Nothing
        Me.txt_SearchShiftGroup.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchShiftGroup.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchShiftGroup.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchShiftGroup.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_SearchShiftGroup.IsValidated = False
        Me.txt_SearchShiftGroup.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.Location = New System.Drawing.Point(34, 6)
        Me.txt_SearchShiftGroup.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchShiftGroup.MandatoryField = False
        Me.txt_SearchShiftGroup.MaxLength = 20
        Me.txt_SearchShiftGroup.Name = "txt_SearchShiftGroup"
        Me.txt_SearchShiftGroup.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SearchShiftGroup.RegularExpression = Nothing
        Me.txt_SearchShiftGroup.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchShiftGroup.ShowMessage = True
        Me.txt_SearchShiftGroup.Size = New System.Drawing.Size(169, 22)
        Me.txt_SearchShiftGroup.TabIndex = 36
        '
        'chk_AllShiftGroup
        '
        Me.chk_AllShiftGroup.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllShiftGroup.Checked = True
        Me.chk_AllShiftGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllShiftGroup.ForeColor = System.Drawing.Color.Black
        Me.chk_AllShiftGroup.Location = New System.Drawing.Point(10, 38)
        Me.chk_AllShiftGroup.Name = "chk_AllShiftGroup"
        Me.chk_AllShiftGroup.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllShiftGroup.TabIndex = 35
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
        Me.dgv_ShiftGroup.Location = New System.Drawing.Point(-1, 33)
        Me.dgv_ShiftGroup.Name = "dgv_ShiftGroup"
        Me.dgv_ShiftGroup.RowHeadersVisible = False
        Me.dgv_ShiftGroup.Size = New System.Drawing.Size(474, 397)
        Me.dgv_ShiftGroup.TabIndex = 34
        '
        'tp_Employee
        '
        Me.tp_Employee.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Employee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Employee.Controls.Add(Me.lblNoOfEmp)
        Me.tp_Employee.Controls.Add(Me.lbl_Search)
        Me.tp_Employee.Controls.Add(Me.chk_AllEmp)
        Me.tp_Employee.Controls.Add(Me.txt_Search)
        Me.tp_Employee.Controls.Add(Me.dgv_EmpList)
        Me.tp_Employee.Controls.Add(Me.btn_Clear)
        Me.tp_Employee.Location = New System.Drawing.Point(4, 23)
        Me.tp_Employee.Name = "tp_Employee"
        Me.tp_Employee.Size = New System.Drawing.Size(919, 431)
        Me.tp_Employee.TabIndex = 7
        Me.tp_Employee.Text = "Emp General Info"
        Me.tp_Employee.ToolTipText = "Select Employee"
        '
        'lblNoOfEmp
        '
        Me.lblNoOfEmp.AutoSize = True
        Me.lblNoOfEmp.BackColor = System.Drawing.Color.Transparent
        Me.lblNoOfEmp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOfEmp.ForeColor = System.Drawing.Color.White
        Me.lblNoOfEmp.Location = New System.Drawing.Point(677, 9)
        Me.lblNoOfEmp.Name = "lblNoOfEmp"
        Me.lblNoOfEmp.Size = New System.Drawing.Size(58, 14)
        Me.lblNoOfEmp.TabIndex = 29
        Me.lblNoOfEmp.Text = "Tot_Emp"
        Me.lblNoOfEmp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.White
        Me.lbl_Search.Location = New System.Drawing.Point(210, 11)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(44, 14)
        Me.lbl_Search.TabIndex = 27
        Me.lbl_Search.Text = "Search"
        Me.lbl_Search.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chk_AllEmp
        '
        Me.chk_AllEmp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmp.Checked = True
        Me.chk_AllEmp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmp.Location = New System.Drawing.Point(341, 11)
        Me.chk_AllEmp.Name = "chk_AllEmp"
        Me.chk_AllEmp.Size = New System.Drawing.Size(15, 16)
        Me.chk_AllEmp.TabIndex = 26
        Me.chk_AllEmp.UseVisualStyleBackColor = False
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(34, 6)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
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
        Me.dgv_EmpList.Location = New System.Drawing.Point(-1, 33)
        Me.dgv_EmpList.Name = "dgv_EmpList"
        Me.dgv_EmpList.RowHeadersVisible = False
        Me.dgv_EmpList.Size = New System.Drawing.Size(919, 398)
        Me.dgv_EmpList.TabIndex = 23
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(2, 8)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(30, 22)
        Me.btn_Clear.TabIndex = 25
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'tp_Employee_Group
        '
        Me.tp_Employee_Group.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_Employee_Group.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_Employee_Group.Controls.Add(Me.lblNoOfEmp_Group)
        Me.tp_Employee_Group.Controls.Add(Me.lbl_SearchEmpGrp)
        Me.tp_Employee_Group.Controls.Add(Me.txt_SearchEmpGrp)
        Me.tp_Employee_Group.Controls.Add(Me.btn_ClearEmpGroup)
        Me.tp_Employee_Group.Controls.Add(Me.chk_AllEmployeeGroup)
        Me.tp_Employee_Group.Controls.Add(Me.dgv_EmpListGroup)
        Me.tp_Employee_Group.Location = New System.Drawing.Point(4, 23)
        Me.tp_Employee_Group.Name = "tp_Employee_Group"
        Me.tp_Employee_Group.Size = New System.Drawing.Size(919, 431)
        Me.tp_Employee_Group.TabIndex = 8
        Me.tp_Employee_Group.Text = "Emp Group Info"
        Me.tp_Employee_Group.ToolTipText = "Select For Bulk Group Update"
        '
        'lblNoOfEmp_Group
        '
        Me.lblNoOfEmp_Group.AutoSize = True
        Me.lblNoOfEmp_Group.BackColor = System.Drawing.Color.Transparent
        Me.lblNoOfEmp_Group.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOfEmp_Group.ForeColor = System.Drawing.Color.White
        Me.lblNoOfEmp_Group.Location = New System.Drawing.Point(677, 9)
        Me.lblNoOfEmp_Group.Name = "lblNoOfEmp_Group"
        Me.lblNoOfEmp_Group.Size = New System.Drawing.Size(58, 14)
        Me.lblNoOfEmp_Group.TabIndex = 42
        Me.lblNoOfEmp_Group.Text = "Tot_Emp"
        Me.lblNoOfEmp_Group.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_SearchEmpGrp
        '
        Me.lbl_SearchEmpGrp.AutoSize = True
        Me.lbl_SearchEmpGrp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SearchEmpGrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SearchEmpGrp.ForeColor = System.Drawing.Color.White
        Me.lbl_SearchEmpGrp.Location = New System.Drawing.Point(223, 9)
        Me.lbl_SearchEmpGrp.Name = "lbl_SearchEmpGrp"
        Me.lbl_SearchEmpGrp.Size = New System.Drawing.Size(44, 14)
        Me.lbl_SearchEmpGrp.TabIndex = 41
        Me.lbl_SearchEmpGrp.Text = "Search"
        Me.lbl_SearchEmpGrp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_SearchEmpGrp
        '
        Me.txt_SearchEmpGrp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_SearchEmpGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchEmpGrp.CustomInputTypeString = Nothing
        Me.txt_SearchEmpGrp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchEmpGrp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchEmpGrp.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchEmpGrp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_SearchEmpGrp.IsValidated = False
        Me.txt_SearchEmpGrp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.Location = New System.Drawing.Point(38, 7)
        Me.txt_SearchEmpGrp.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchEmpGrp.MandatoryField = False
        Me.txt_SearchEmpGrp.MaxLength = 20
        Me.txt_SearchEmpGrp.Name = "txt_SearchEmpGrp"
        Me.txt_SearchEmpGrp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_SearchEmpGrp.RegularExpression = Nothing
        Me.txt_SearchEmpGrp.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchEmpGrp.ShowMessage = True
        Me.txt_SearchEmpGrp.Size = New System.Drawing.Size(180, 22)
        Me.txt_SearchEmpGrp.TabIndex = 39
        '
        'btn_ClearEmpGroup
        '
        Me.btn_ClearEmpGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearEmpGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearEmpGroup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearEmpGroup.ForeColor = System.Drawing.Color.White
        Me.btn_ClearEmpGroup.Image = My.Resources.Resources.cross_script
        Me.btn_ClearEmpGroup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearEmpGroup.Location = New System.Drawing.Point(7, 8)
        Me.btn_ClearEmpGroup.Name = "btn_ClearEmpGroup"
        Me.btn_ClearEmpGroup.Size = New System.Drawing.Size(30, 22)
        Me.btn_ClearEmpGroup.TabIndex = 40
        Me.btn_ClearEmpGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearEmpGroup.UseVisualStyleBackColor = False
        '
        'chk_AllEmployeeGroup
        '
        Me.chk_AllEmployeeGroup.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmployeeGroup.Checked = True
        Me.chk_AllEmployeeGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmployeeGroup.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmployeeGroup.Location = New System.Drawing.Point(367, 8)
        Me.chk_AllEmployeeGroup.Name = "chk_AllEmployeeGroup"
        Me.chk_AllEmployeeGroup.Size = New System.Drawing.Size(15, 17)
        Me.chk_AllEmployeeGroup.TabIndex = 37
        Me.chk_AllEmployeeGroup.UseVisualStyleBackColor = False
        '
        'dgv_EmpListGroup
        '
        Me.dgv_EmpListGroup.AllowUserToAddRows = False
        Me.dgv_EmpListGroup.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpListGroup.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpListGroup.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_EmpListGroup.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_EmpListGroup.CellForeColor = System.Drawing.Color.Black
        Me.dgv_EmpListGroup.GridDateFormat = Nothing
        Me.dgv_EmpListGroup.Location = New System.Drawing.Point(-1, 33)
        Me.dgv_EmpListGroup.Name = "dgv_EmpListGroup"
        Me.dgv_EmpListGroup.RowHeadersVisible = False
        Me.dgv_EmpListGroup.Size = New System.Drawing.Size(919, 397)
        Me.dgv_EmpListGroup.TabIndex = 36
        '
        'tp_EmployeeDemo
        '
        Me.tp_EmployeeDemo.Location = New System.Drawing.Point(4, 22)
        Me.tp_EmployeeDemo.Name = "tp_EmployeeDemo"
        Me.tp_EmployeeDemo.Size = New System.Drawing.Size(673, 372)
        Me.tp_EmployeeDemo.TabIndex = 8
        Me.tp_EmployeeDemo.Text = "EmpDemo"
        Me.tp_EmployeeDemo.ToolTipText = "Demo"
        Me.tp_EmployeeDemo.UseVisualStyleBackColor = True
        '
        'rbtn_General_Info
        '
        Me.rbtn_General_Info.AutoSize = True
        Me.rbtn_General_Info.Checked = True
        Me.rbtn_General_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtn_General_Info.ForeColor = System.Drawing.Color.White
        Me.rbtn_General_Info.Location = New System.Drawing.Point(8, 3)
        Me.rbtn_General_Info.Name = "rbtn_General_Info"
        Me.rbtn_General_Info.Size = New System.Drawing.Size(193, 19)
        Me.rbtn_General_Info.TabIndex = 13
        Me.rbtn_General_Info.TabStop = True
        Me.rbtn_General_Info.Text = "Update Employee General Info"
        Me.rbtn_General_Info.UseVisualStyleBackColor = True
        '
        'rbtn_EmpGroupInfo
        '
        Me.rbtn_EmpGroupInfo.AutoSize = True
        Me.rbtn_EmpGroupInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtn_EmpGroupInfo.ForeColor = System.Drawing.Color.White
        Me.rbtn_EmpGroupInfo.Location = New System.Drawing.Point(261, 3)
        Me.rbtn_EmpGroupInfo.Name = "rbtn_EmpGroupInfo"
        Me.rbtn_EmpGroupInfo.Size = New System.Drawing.Size(183, 19)
        Me.rbtn_EmpGroupInfo.TabIndex = 14
        Me.rbtn_EmpGroupInfo.TabStop = True
        Me.rbtn_EmpGroupInfo.Text = "Update Employee Group Info"
        Me.rbtn_EmpGroupInfo.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbtn_EmpGroupInfo)
        Me.Panel1.Controls.Add(Me.rbtn_General_Info)
        Me.Panel1.Location = New System.Drawing.Point(1, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(930, 28)
        Me.Panel1.TabIndex = 8
        '
        'Timer_VidoHelp
        '
        Me.Timer_VidoHelp.Enabled = True
        Me.Timer_VidoHelp.Interval = 700
        '
        'frm_BulkUpdateEmp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(930, 600)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnl_SearchEmp)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.TC_Filteration)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_BulkUpdateEmp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_EmpReportMaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.pnl_SearchEmp.ResumeLayout(False)
        Me.pnl_SearchEmp.PerformLayout()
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
        Me.tp_Employee.ResumeLayout(False)
        Me.tp_Employee.PerformLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_Employee_Group.ResumeLayout(False)
        Me.tp_Employee_Group.PerformLayout()
        CType(Me.dgv_EmpListGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


End Class
