Partial Class Frm_EmpTransfer
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_EmpTransfer))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddl_text = New CustomComboBox()
        Me.ddl_company = New CustomComboBox()
        Me.lbl_company = New System.Windows.Forms.Label()
        Me.ddl_branch = New CustomComboBox()
        Me.lbl_branch = New System.Windows.Forms.Label()
        Me.ddl_department = New CustomComboBox()
        Me.lbl_department = New System.Windows.Forms.Label()
        Me.ddl_EmpGroup = New CustomComboBox()
        Me.lbl_empgroup = New System.Windows.Forms.Label()
        Me.lbl_text = New System.Windows.Forms.Label()
        Me.dgv_CurrentEmpList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ddl_newtext = New CustomComboBox()
        Me.dgv_NewEmpList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.dtp_ApplicableFrom = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Appfrom = New System.Windows.Forms.Label()
        Me.ddl_SelectText = New CustomComboBox()
        Me.chk_All = New System.Windows.Forms.CheckBox()
        Me.btn_ApplyAll = New System.Windows.Forms.Button()
        Me.ddl_CurrLeavegrp = New CustomComboBox()
        Me.ddl_NewLeavegrp = New CustomComboBox()
        Me.lbl_shift = New System.Windows.Forms.Label()
        Me.ddl_shift = New CustomComboBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_CurrentEmpList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_NewEmpList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(984, 34)
        Me.pnl_Header.TabIndex = 0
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
        Me.btn_Save.Location = New System.Drawing.Point(797, 1)
        Me.btn_Save.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(90, 30)
        Me.btn_Save.TabIndex = 1
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(87, 14)
        Me.lbl_Header.TabIndex = 7
        Me.lbl_Header.Text = "Emp Transfer"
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
        Me.btn_Exit.Location = New System.Drawing.Point(889, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(90, 30)
        Me.btn_Exit.TabIndex = 2
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(37, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 14)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "Change "
        '
        'ddl_text
        '
        Me.ddl_text.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_text.ArrowColor = System.Drawing.Color.Black
        Me.ddl_text.BindedControl = CType(resources.GetObject("ddl_text.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_text.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_text.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_text.ColumnNum = 1
        Me.ddl_text.ColumnWidth = "121"
        Me.ddl_text.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_text.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_text.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_text.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_text.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_text.DisplayMember = "Text"
        Me.ddl_text.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_text.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_text.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_text.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_text.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
        Me.ddl_text.DropDownWidth = 141
        Me.ddl_text.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_text.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_text.GridLineHorizontal = False
        Me.ddl_text.GridLineVertical = False
        Me.ddl_text.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_text.HighlightBorderOnMouseEvents = True
        Me.ddl_text.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_text.Location = New System.Drawing.Point(502, 42)
        Me.ddl_text.ManagingFastMouseMoving = True
        Me.ddl_text.ManagingFastMouseMovingInterval = 30
        Me.ddl_text.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_text.Name = "ddl_text"
        Me.ddl_text.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_text.SelectedItem = Nothing
        Me.ddl_text.SelectedValue = Nothing
        Me.ddl_text.Size = New System.Drawing.Size(159, 23)
        Me.ddl_text.TabIndex = 1
        '
        'ddl_company
        '
        Me.ddl_company.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_company.ArrowColor = System.Drawing.Color.Black
        Me.ddl_company.BindedControl = CType(resources.GetObject("ddl_company.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_company.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_company.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_company.ColumnNum = 1
        Me.ddl_company.ColumnWidth = "121"
        Me.ddl_company.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_company.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_company.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_company.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_company.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_company.DisplayMember = "Text"
        Me.ddl_company.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_company.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_company.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_company.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_company.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
        Me.ddl_company.DropDownWidth = 141
        Me.ddl_company.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_company.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_company.GridLineHorizontal = False
        Me.ddl_company.GridLineVertical = False
        Me.ddl_company.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_company.HighlightBorderOnMouseEvents = True
        Me.ddl_company.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_company.Location = New System.Drawing.Point(101, 80)
        Me.ddl_company.ManagingFastMouseMoving = True
        Me.ddl_company.ManagingFastMouseMovingInterval = 30
        Me.ddl_company.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_company.Name = "ddl_company"
        Me.ddl_company.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_company.SelectedItem = Nothing
        Me.ddl_company.SelectedValue = Nothing
        Me.ddl_company.Size = New System.Drawing.Size(159, 23)
        Me.ddl_company.TabIndex = 3
        '
        'lbl_company
        '
        Me.lbl_company.AutoSize = True
        Me.lbl_company.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_company.Location = New System.Drawing.Point(37, 84)
        Me.lbl_company.Name = "lbl_company"
        Me.lbl_company.Size = New System.Drawing.Size(57, 14)
        Me.lbl_company.TabIndex = 50
        Me.lbl_company.Text = "Company"
        '
        'ddl_branch
        '
        Me.ddl_branch.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_branch.ArrowColor = System.Drawing.Color.Black
        Me.ddl_branch.BindedControl = CType(resources.GetObject("ddl_branch.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_branch.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_branch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_branch.ColumnNum = 1
        Me.ddl_branch.ColumnWidth = "121"
        Me.ddl_branch.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_branch.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_branch.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_branch.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_branch.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_branch.DisplayMember = "Text"
        Me.ddl_branch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_branch.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_branch.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_branch.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
        Me.ddl_branch.DropDownWidth = 141
        Me.ddl_branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_branch.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_branch.GridLineHorizontal = False
        Me.ddl_branch.GridLineVertical = False
        Me.ddl_branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_branch.HighlightBorderOnMouseEvents = True
        Me.ddl_branch.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_branch.Location = New System.Drawing.Point(320, 80)
        Me.ddl_branch.ManagingFastMouseMoving = True
        Me.ddl_branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_branch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_branch.Name = "ddl_branch"
        Me.ddl_branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_branch.SelectedItem = Nothing
        Me.ddl_branch.SelectedValue = Nothing
        Me.ddl_branch.Size = New System.Drawing.Size(159, 23)
        Me.ddl_branch.TabIndex = 4
        '
        'lbl_branch
        '
        Me.lbl_branch.AutoSize = True
        Me.lbl_branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_branch.Location = New System.Drawing.Point(272, 84)
        Me.lbl_branch.Name = "lbl_branch"
        Me.lbl_branch.Size = New System.Drawing.Size(44, 14)
        Me.lbl_branch.TabIndex = 52
        Me.lbl_branch.Text = "Branch"
        '
        'ddl_department
        '
        Me.ddl_department.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_department.ArrowColor = System.Drawing.Color.Black
        Me.ddl_department.BindedControl = CType(resources.GetObject("ddl_department.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_department.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_department.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_department.ColumnNum = 1
        Me.ddl_department.ColumnWidth = "121"
        Me.ddl_department.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_department.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_department.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_department.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_department.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_department.DisplayMember = "Text"
        Me.ddl_department.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_department.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_department.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_department.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_department.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
        Me.ddl_department.DropDownWidth = 141
        Me.ddl_department.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_department.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_department.GridLineHorizontal = False
        Me.ddl_department.GridLineVertical = False
        Me.ddl_department.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_department.HighlightBorderOnMouseEvents = True
        Me.ddl_department.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_department.Location = New System.Drawing.Point(571, 81)
        Me.ddl_department.ManagingFastMouseMoving = True
        Me.ddl_department.ManagingFastMouseMovingInterval = 30
        Me.ddl_department.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_department.Name = "ddl_department"
        Me.ddl_department.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_department.SelectedItem = Nothing
        Me.ddl_department.SelectedValue = Nothing
        Me.ddl_department.Size = New System.Drawing.Size(159, 23)
        Me.ddl_department.TabIndex = 5
        '
        'lbl_department
        '
        Me.lbl_department.AutoSize = True
        Me.lbl_department.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_department.Location = New System.Drawing.Point(495, 85)
        Me.lbl_department.Name = "lbl_department"
        Me.lbl_department.Size = New System.Drawing.Size(73, 14)
        Me.lbl_department.TabIndex = 54
        Me.lbl_department.Text = "Department"
        '
        'ddl_EmpGroup
        '
        Me.ddl_EmpGroup.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_EmpGroup.ArrowColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.BindedControl = CType(resources.GetObject("ddl_EmpGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_EmpGroup.BorderStyle = CustomComboBox.TipiBordi.Flat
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
        Me.ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
        Me.ddl_EmpGroup.DropDownWidth = 141
        Me.ddl_EmpGroup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_EmpGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_EmpGroup.GridLineHorizontal = False
        Me.ddl_EmpGroup.GridLineVertical = False
        Me.ddl_EmpGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_EmpGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_EmpGroup.Location = New System.Drawing.Point(821, 81)
        Me.ddl_EmpGroup.ManagingFastMouseMoving = True
        Me.ddl_EmpGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_EmpGroup.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_EmpGroup.Name = "ddl_EmpGroup"
        Me.ddl_EmpGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.SelectedItem = Nothing
        Me.ddl_EmpGroup.SelectedValue = Nothing
        Me.ddl_EmpGroup.Size = New System.Drawing.Size(159, 23)
        Me.ddl_EmpGroup.TabIndex = 6
        '
        'lbl_empgroup
        '
        Me.lbl_empgroup.AutoSize = True
        Me.lbl_empgroup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_empgroup.Location = New System.Drawing.Point(749, 84)
        Me.lbl_empgroup.Name = "lbl_empgroup"
        Me.lbl_empgroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_empgroup.Size = New System.Drawing.Size(68, 14)
        Me.lbl_empgroup.TabIndex = 56
        Me.lbl_empgroup.Text = "Emp Group"
        '
        'lbl_text
        '
        Me.lbl_text.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_text.Location = New System.Drawing.Point(272, 46)
        Me.lbl_text.Name = "lbl_text"
        Me.lbl_text.Size = New System.Drawing.Size(226, 15)
        Me.lbl_text.TabIndex = 57
        Me.lbl_text.Text = "Current"
        Me.lbl_text.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dgv_CurrentEmpList
        '
        Me.dgv_CurrentEmpList.AllowUserToAddRows = False
        Me.dgv_CurrentEmpList.AllowUserToDeleteRows = False
        Me.dgv_CurrentEmpList.AllowUserToResizeRows = False
        Me.dgv_CurrentEmpList.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_CurrentEmpList.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgv_CurrentEmpList.CellEditColorAfter = System.Drawing.Color.Empty
        Me.dgv_CurrentEmpList.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_CurrentEmpList.CellForeColor = System.Drawing.Color.White
        Me.dgv_CurrentEmpList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_CurrentEmpList.GridDateFormat = Nothing
        Me.dgv_CurrentEmpList.Location = New System.Drawing.Point(3, 111)
        Me.dgv_CurrentEmpList.MultiSelect = False
        Me.dgv_CurrentEmpList.Name = "dgv_CurrentEmpList"
        Me.dgv_CurrentEmpList.RowHeadersVisible = False
        Me.dgv_CurrentEmpList.Size = New System.Drawing.Size(977, 223)
        Me.dgv_CurrentEmpList.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 348)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(181, 19)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "New"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ddl_newtext
        '
        Me.ddl_newtext.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_newtext.ArrowColor = System.Drawing.Color.Black
        Me.ddl_newtext.BindedControl = CType(resources.GetObject("ddl_newtext.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_newtext.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_newtext.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_newtext.ColumnNum = 1
        Me.ddl_newtext.ColumnWidth = "121"
        Me.ddl_newtext.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_newtext.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_newtext.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_newtext.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_newtext.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_newtext.DisplayMember = "Text"
        Me.ddl_newtext.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_newtext.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_newtext.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_newtext.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_newtext.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
        Me.ddl_newtext.DropDownWidth = 141
        Me.ddl_newtext.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_newtext.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_newtext.GridLineHorizontal = False
        Me.ddl_newtext.GridLineVertical = False
        Me.ddl_newtext.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_newtext.HighlightBorderOnMouseEvents = True
        Me.ddl_newtext.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_newtext.Location = New System.Drawing.Point(194, 345)
        Me.ddl_newtext.ManagingFastMouseMoving = True
        Me.ddl_newtext.ManagingFastMouseMovingInterval = 30
        Me.ddl_newtext.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_newtext.Name = "ddl_newtext"
        Me.ddl_newtext.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_newtext.SelectedItem = Nothing
        Me.ddl_newtext.SelectedValue = Nothing
        Me.ddl_newtext.Size = New System.Drawing.Size(159, 23)
        Me.ddl_newtext.TabIndex = 8
        '
        'dgv_NewEmpList
        '
        Me.dgv_NewEmpList.AllowUserToAddRows = False
        Me.dgv_NewEmpList.AllowUserToDeleteRows = False
        Me.dgv_NewEmpList.AllowUserToResizeRows = False
        Me.dgv_NewEmpList.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_NewEmpList.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgv_NewEmpList.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgv_NewEmpList.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgv_NewEmpList.CellForeColor = System.Drawing.Color.White
        Me.dgv_NewEmpList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_NewEmpList.GridDateFormat = Nothing
        Me.dgv_NewEmpList.Location = New System.Drawing.Point(3, 375)
        Me.dgv_NewEmpList.MultiSelect = False
        Me.dgv_NewEmpList.Name = "dgv_NewEmpList"
        Me.dgv_NewEmpList.RowHeadersVisible = False
        Me.dgv_NewEmpList.Size = New System.Drawing.Size(977, 219)
        Me.dgv_NewEmpList.TabIndex = 12
        '
        'dtp_ApplicableFrom
        '
        Me.dtp_ApplicableFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtp_ApplicableFrom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_ApplicableFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ApplicableFrom.Location = New System.Drawing.Point(465, 345)
        Me.dtp_ApplicableFrom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtp_ApplicableFrom.Name = "dtp_ApplicableFrom"
        Me.dtp_ApplicableFrom.Size = New System.Drawing.Size(103, 22)
        Me.dtp_ApplicableFrom.TabIndex = 9
        '
        'lbl_Appfrom
        '
        Me.lbl_Appfrom.AutoSize = True
        Me.lbl_Appfrom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Appfrom.Location = New System.Drawing.Point(367, 349)
        Me.lbl_Appfrom.Name = "lbl_Appfrom"
        Me.lbl_Appfrom.Size = New System.Drawing.Size(92, 14)
        Me.lbl_Appfrom.TabIndex = 66
        Me.lbl_Appfrom.Text = "Applicable From"
        '
        'ddl_SelectText
        '
        Me.ddl_SelectText.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_SelectText.ArrowColor = System.Drawing.Color.Black
        Me.ddl_SelectText.BindedControl = CType(resources.GetObject("ddl_SelectText.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_SelectText.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_SelectText.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_SelectText.ColumnNum = 1
        Me.ddl_SelectText.ColumnWidth = "121"
        Me.ddl_SelectText.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_SelectText.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_SelectText.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_SelectText.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_SelectText.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_SelectText.DisplayMember = "Text"
        Me.ddl_SelectText.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_SelectText.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_SelectText.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_SelectText.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_SelectText.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
        Me.ddl_SelectText.DropDownWidth = 141
        Me.ddl_SelectText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_SelectText.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_SelectText.GridLineHorizontal = False
        Me.ddl_SelectText.GridLineVertical = False
        Me.ddl_SelectText.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_SelectText.HighlightBorderOnMouseEvents = True
        Me.ddl_SelectText.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_SelectText.Location = New System.Drawing.Point(101, 42)
        Me.ddl_SelectText.ManagingFastMouseMoving = True
        Me.ddl_SelectText.ManagingFastMouseMovingInterval = 30
        Me.ddl_SelectText.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_SelectText.Name = "ddl_SelectText"
        Me.ddl_SelectText.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_SelectText.SelectedItem = Nothing
        Me.ddl_SelectText.SelectedValue = Nothing
        Me.ddl_SelectText.Size = New System.Drawing.Size(159, 23)
        Me.ddl_SelectText.TabIndex = 0
        '
        'chk_All
        '
        Me.chk_All.BackColor = System.Drawing.SystemColors.Control
        Me.chk_All.ForeColor = System.Drawing.Color.Black
        Me.chk_All.Location = New System.Drawing.Point(13, 112)
        Me.chk_All.Name = "chk_All"
        Me.chk_All.Size = New System.Drawing.Size(17, 19)
        Me.chk_All.TabIndex = 68
        Me.chk_All.UseVisualStyleBackColor = False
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
        Me.btn_ApplyAll.Location = New System.Drawing.Point(886, 338)
        Me.btn_ApplyAll.Name = "btn_ApplyAll"
        Me.btn_ApplyAll.Size = New System.Drawing.Size(93, 32)
        Me.btn_ApplyAll.TabIndex = 11
        Me.btn_ApplyAll.Text = "Apply All"
        Me.btn_ApplyAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ApplyAll.UseVisualStyleBackColor = False
        '
        'ddl_CurrLeavegrp
        '
        Me.ddl_CurrLeavegrp.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_CurrLeavegrp.ArrowColor = System.Drawing.Color.Black
        Me.ddl_CurrLeavegrp.BindedControl = CType(resources.GetObject("ddl_CurrLeavegrp.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_CurrLeavegrp.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_CurrLeavegrp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_CurrLeavegrp.ColumnNum = 3
        Me.ddl_CurrLeavegrp.ColumnWidth = "80; 50;0"
        Me.ddl_CurrLeavegrp.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_CurrLeavegrp.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_CurrLeavegrp.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_CurrLeavegrp.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_CurrLeavegrp.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_CurrLeavegrp.DisplayMember = "Text"
        Me.ddl_CurrLeavegrp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_CurrLeavegrp.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_CurrLeavegrp.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_CurrLeavegrp.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_CurrLeavegrp.DropDownHeight = 100
        Me.ddl_CurrLeavegrp.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
        Me.ddl_CurrLeavegrp.DropDownWidth = 200
        Me.ddl_CurrLeavegrp.GridLineColor = System.Drawing.Color.Black
        Me.ddl_CurrLeavegrp.GridLineHorizontal = True
        Me.ddl_CurrLeavegrp.GridLineVertical = True
        Me.ddl_CurrLeavegrp.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_CurrLeavegrp.HighlightBorderOnMouseEvents = True
        Me.ddl_CurrLeavegrp.IntegralHeight = False
        Me.ddl_CurrLeavegrp.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_CurrLeavegrp.Location = New System.Drawing.Point(681, 42)
        Me.ddl_CurrLeavegrp.ManagingFastMouseMoving = True
        Me.ddl_CurrLeavegrp.ManagingFastMouseMovingInterval = 30
        Me.ddl_CurrLeavegrp.Name = "ddl_CurrLeavegrp"
        Me.ddl_CurrLeavegrp.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_CurrLeavegrp.SelectedItem = Nothing
        Me.ddl_CurrLeavegrp.SelectedValue = Nothing
        Me.ddl_CurrLeavegrp.Size = New System.Drawing.Size(159, 23)
        Me.ddl_CurrLeavegrp.TabIndex = 2
        '
        'ddl_NewLeavegrp
        '
        Me.ddl_NewLeavegrp.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_NewLeavegrp.ArrowColor = System.Drawing.Color.Black
        Me.ddl_NewLeavegrp.BindedControl = CType(resources.GetObject("ddl_NewLeavegrp.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_NewLeavegrp.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_NewLeavegrp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_NewLeavegrp.ColumnNum = 3
        Me.ddl_NewLeavegrp.ColumnWidth = "80; 50;0"
        Me.ddl_NewLeavegrp.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_NewLeavegrp.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_NewLeavegrp.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_NewLeavegrp.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_NewLeavegrp.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_NewLeavegrp.DisplayMember = "Text"
        Me.ddl_NewLeavegrp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_NewLeavegrp.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_NewLeavegrp.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_NewLeavegrp.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_NewLeavegrp.DropDownHeight = 100
        Me.ddl_NewLeavegrp.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
        Me.ddl_NewLeavegrp.DropDownWidth = 200
        Me.ddl_NewLeavegrp.GridLineColor = System.Drawing.Color.Black
        Me.ddl_NewLeavegrp.GridLineHorizontal = True
        Me.ddl_NewLeavegrp.GridLineVertical = True
        Me.ddl_NewLeavegrp.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_NewLeavegrp.HighlightBorderOnMouseEvents = True
        Me.ddl_NewLeavegrp.IntegralHeight = False
        Me.ddl_NewLeavegrp.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_NewLeavegrp.Location = New System.Drawing.Point(594, 345)
        Me.ddl_NewLeavegrp.ManagingFastMouseMoving = True
        Me.ddl_NewLeavegrp.ManagingFastMouseMovingInterval = 30
        Me.ddl_NewLeavegrp.Name = "ddl_NewLeavegrp"
        Me.ddl_NewLeavegrp.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_NewLeavegrp.SelectedItem = Nothing
        Me.ddl_NewLeavegrp.SelectedValue = Nothing
        Me.ddl_NewLeavegrp.Size = New System.Drawing.Size(159, 23)
        Me.ddl_NewLeavegrp.TabIndex = 10
        '
        'lbl_shift
        '
        Me.lbl_shift.AutoSize = True
        Me.lbl_shift.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_shift.Location = New System.Drawing.Point(769, 349)
        Me.lbl_shift.Name = "lbl_shift"
        Me.lbl_shift.Size = New System.Drawing.Size(14, 14)
        Me.lbl_shift.TabIndex = 69
        Me.lbl_shift.Text = "S"
        '
        'ddl_shift
        '
        Me.ddl_shift.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_shift.ArrowColor = System.Drawing.Color.Black
        Me.ddl_shift.BindedControl = CType(resources.GetObject("ddl_shift.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_shift.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_shift.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_shift.ColumnNum = 1
        Me.ddl_shift.ColumnWidth = "121"
        Me.ddl_shift.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_shift.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_shift.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_shift.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_shift.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_shift.DisplayMember = "Text"
        Me.ddl_shift.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_shift.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_shift.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_shift.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_shift.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
        Me.ddl_shift.DropDownWidth = 141
        Me.ddl_shift.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_shift.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_shift.GridLineHorizontal = False
        Me.ddl_shift.GridLineVertical = False
        Me.ddl_shift.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_shift.HighlightBorderOnMouseEvents = True
        Me.ddl_shift.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_shift.Location = New System.Drawing.Point(789, 345)
        Me.ddl_shift.ManagingFastMouseMoving = True
        Me.ddl_shift.ManagingFastMouseMovingInterval = 30
        Me.ddl_shift.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_shift.Name = "ddl_shift"
        Me.ddl_shift.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_shift.SelectedItem = Nothing
        Me.ddl_shift.SelectedValue = Nothing
        Me.ddl_shift.Size = New System.Drawing.Size(94, 23)
        Me.ddl_shift.TabIndex = 70
        '
        'Frm_EmpTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 599)
        Me.Controls.Add(Me.ddl_shift)
        Me.Controls.Add(Me.lbl_shift)
        Me.Controls.Add(Me.ddl_NewLeavegrp)
        Me.Controls.Add(Me.ddl_CurrLeavegrp)
        Me.Controls.Add(Me.btn_ApplyAll)
        Me.Controls.Add(Me.chk_All)
        Me.Controls.Add(Me.ddl_SelectText)
        Me.Controls.Add(Me.dtp_ApplicableFrom)
        Me.Controls.Add(Me.lbl_Appfrom)
        Me.Controls.Add(Me.dgv_NewEmpList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddl_newtext)
        Me.Controls.Add(Me.dgv_CurrentEmpList)
        Me.Controls.Add(Me.lbl_text)
        Me.Controls.Add(Me.ddl_EmpGroup)
        Me.Controls.Add(Me.lbl_empgroup)
        Me.Controls.Add(Me.ddl_department)
        Me.Controls.Add(Me.lbl_department)
        Me.Controls.Add(Me.ddl_branch)
        Me.Controls.Add(Me.lbl_branch)
        Me.Controls.Add(Me.ddl_company)
        Me.Controls.Add(Me.lbl_company)
        Me.Controls.Add(Me.ddl_text)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_EmpTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_EmpTransfer"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_CurrentEmpList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_NewEmpList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
