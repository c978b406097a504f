<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ShiftReschedule
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ShiftReschedule))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.dgv_EmpList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_All = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ddl_Designation = New CustomComboBox()
        Me.lbl_designation = New System.Windows.Forms.Label()
        Me.ddl_department = New CustomComboBox()
        Me.lbl_department = New System.Windows.Forms.Label()
        Me.ddl_branch = New CustomComboBox()
        Me.lbl_branch = New System.Windows.Forms.Label()
        Me.ddl_company = New CustomComboBox()
        Me.lbl_company = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dtp_Start = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtp_End = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ddl_Shift = New CustomComboBox()
        Me.ddl_ShiftGroup = New CustomComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddl_I_Weekly = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ddl_II_Weekly = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgv_WeeklyII_Status = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgv_WeeklyII_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(900, 32)
        Me.pnl_Header.TabIndex = 1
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
        Me.btn_Save.Location = New System.Drawing.Point(734, 1)
        Me.btn_Save.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 28)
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
        Me.lbl_Header.Location = New System.Drawing.Point(1, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(110, 14)
        Me.lbl_Header.TabIndex = 7
        Me.lbl_Header.Text = "Shift Reschedule"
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
        Me.btn_Exit.Location = New System.Drawing.Point(816, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 28)
        Me.btn_Exit.TabIndex = 2
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'dgv_EmpList
        '
        Me.dgv_EmpList.AllowUserToAddRows = False
        Me.dgv_EmpList.AllowUserToDeleteRows = False
        Me.dgv_EmpList.AllowUserToResizeRows = False
        Me.dgv_EmpList.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpList.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_EmpList.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_EmpList.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_EmpList.CellForeColor = System.Drawing.Color.Black
        Me.dgv_EmpList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_EmpList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgv_EmpList.GridDateFormat = Nothing
        Me.dgv_EmpList.Location = New System.Drawing.Point(0, 35)
        Me.dgv_EmpList.MultiSelect = False
        Me.dgv_EmpList.Name = "dgv_EmpList"
        Me.dgv_EmpList.RowHeadersVisible = False
        Me.dgv_EmpList.Size = New System.Drawing.Size(892, 338)
        Me.dgv_EmpList.TabIndex = 247
        '
        'chk_All
        '
        Me.chk_All.BackColor = System.Drawing.Color.Black
        Me.chk_All.ForeColor = System.Drawing.Color.Black
        Me.chk_All.Location = New System.Drawing.Point(10, 39)
        Me.chk_All.Name = "chk_All"
        Me.chk_All.Size = New System.Drawing.Size(13, 14)
        Me.chk_All.TabIndex = 248
        Me.chk_All.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ddl_Designation)
        Me.Panel1.Controls.Add(Me.lbl_designation)
        Me.Panel1.Controls.Add(Me.ddl_department)
        Me.Panel1.Controls.Add(Me.lbl_department)
        Me.Panel1.Controls.Add(Me.ddl_branch)
        Me.Panel1.Controls.Add(Me.lbl_branch)
        Me.Panel1.Controls.Add(Me.ddl_company)
        Me.Panel1.Controls.Add(Me.lbl_company)
        Me.Panel1.Controls.Add(Me.chk_All)
        Me.Panel1.Controls.Add(Me.dgv_EmpList)
        Me.Panel1.ForeColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(3, 171)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(894, 375)
        Me.Panel1.TabIndex = 253
        '
        'ddl_Designation
        '
        Me.ddl_Designation.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Designation.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Designation.BindedControl = CType(resources.GetObject("ddl_Designation.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Designation.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Designation.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Designation.ColumnNum = CType(1, Long)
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
        Me.ddl_Designation.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Designation.DropDownWidth = 141
        Me.ddl_Designation.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Designation.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Designation.GridLineHorizontal = False
        Me.ddl_Designation.GridLineVertical = False
        Me.ddl_Designation.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Designation.HighlightBorderOnMouseEvents = True
        Me.ddl_Designation.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.ddl_Designation.Location = New System.Drawing.Point(739, 7)
        Me.ddl_Designation.ManagingFastMouseMoving = True
        Me.ddl_Designation.ManagingFastMouseMovingInterval = 30
        Me.ddl_Designation.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Designation.Name = "ddl_Designation"
        Me.ddl_Designation.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Designation.SelectedItem = Nothing
        Me.ddl_Designation.SelectedValue = Nothing
        Me.ddl_Designation.Size = New System.Drawing.Size(143, 23)
        Me.ddl_Designation.TabIndex = 255
        '
        'lbl_designation
        '
        Me.lbl_designation.AutoSize = True
        Me.lbl_designation.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_designation.Location = New System.Drawing.Point(666, 10)
        Me.lbl_designation.Name = "lbl_designation"
        Me.lbl_designation.Size = New System.Drawing.Size(70, 14)
        Me.lbl_designation.TabIndex = 256
        Me.lbl_designation.Text = "Designation"
        '
        'ddl_department
        '
        Me.ddl_department.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_department.ArrowColor = System.Drawing.Color.Black
        Me.ddl_department.BindedControl = CType(resources.GetObject("ddl_department.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_department.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_department.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_department.ColumnNum = CType(1, Long)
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
        Me.ddl_department.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_department.DropDownWidth = 141
        Me.ddl_department.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_department.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_department.GridLineHorizontal = False
        Me.ddl_department.GridLineVertical = False
        Me.ddl_department.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_department.HighlightBorderOnMouseEvents = True
        Me.ddl_department.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.ddl_department.Location = New System.Drawing.Point(515, 7)
        Me.ddl_department.ManagingFastMouseMoving = True
        Me.ddl_department.ManagingFastMouseMovingInterval = 30
        Me.ddl_department.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_department.Name = "ddl_department"
        Me.ddl_department.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_department.SelectedItem = Nothing
        Me.ddl_department.SelectedValue = Nothing
        Me.ddl_department.Size = New System.Drawing.Size(143, 23)
        Me.ddl_department.TabIndex = 251
        '
        'lbl_department
        '
        Me.lbl_department.AutoSize = True
        Me.lbl_department.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_department.Location = New System.Drawing.Point(440, 10)
        Me.lbl_department.Name = "lbl_department"
        Me.lbl_department.Size = New System.Drawing.Size(73, 14)
        Me.lbl_department.TabIndex = 254
        Me.lbl_department.Text = "Department"
        '
        'ddl_branch
        '
        Me.ddl_branch.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_branch.ArrowColor = System.Drawing.Color.Black
        Me.ddl_branch.BindedControl = CType(resources.GetObject("ddl_branch.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_branch.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_branch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_branch.ColumnNum = CType(1, Long)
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
        Me.ddl_branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_branch.DropDownWidth = 141
        Me.ddl_branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_branch.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_branch.GridLineHorizontal = False
        Me.ddl_branch.GridLineVertical = False
        Me.ddl_branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_branch.HighlightBorderOnMouseEvents = True
        Me.ddl_branch.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.ddl_branch.Location = New System.Drawing.Point(277, 7)
        Me.ddl_branch.ManagingFastMouseMoving = True
        Me.ddl_branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_branch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_branch.Name = "ddl_branch"
        Me.ddl_branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_branch.SelectedItem = Nothing
        Me.ddl_branch.SelectedValue = Nothing
        Me.ddl_branch.Size = New System.Drawing.Size(143, 23)
        Me.ddl_branch.TabIndex = 250
        '
        'lbl_branch
        '
        Me.lbl_branch.AutoSize = True
        Me.lbl_branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_branch.Location = New System.Drawing.Point(230, 10)
        Me.lbl_branch.Name = "lbl_branch"
        Me.lbl_branch.Size = New System.Drawing.Size(44, 14)
        Me.lbl_branch.TabIndex = 253
        Me.lbl_branch.Text = "Branch"
        '
        'ddl_company
        '
        Me.ddl_company.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_company.ArrowColor = System.Drawing.Color.Black
        Me.ddl_company.BindedControl = CType(resources.GetObject("ddl_company.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_company.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_company.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_company.ColumnNum = CType(1, Long)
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
        Me.ddl_company.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_company.DropDownWidth = 141
        Me.ddl_company.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_company.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_company.GridLineHorizontal = False
        Me.ddl_company.GridLineVertical = False
        Me.ddl_company.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_company.HighlightBorderOnMouseEvents = True
        Me.ddl_company.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.ddl_company.Location = New System.Drawing.Point(72, 7)
        Me.ddl_company.ManagingFastMouseMoving = True
        Me.ddl_company.ManagingFastMouseMovingInterval = 30
        Me.ddl_company.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_company.Name = "ddl_company"
        Me.ddl_company.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_company.SelectedItem = Nothing
        Me.ddl_company.SelectedValue = Nothing
        Me.ddl_company.Size = New System.Drawing.Size(143, 23)
        Me.ddl_company.TabIndex = 249
        '
        'lbl_company
        '
        Me.lbl_company.AutoSize = True
        Me.lbl_company.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_company.Location = New System.Drawing.Point(12, 10)
        Me.lbl_company.Name = "lbl_company"
        Me.lbl_company.Size = New System.Drawing.Size(57, 14)
        Me.lbl_company.TabIndex = 252
        Me.lbl_company.Text = "Company"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.dtp_Start)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.dtp_End)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.ddl_Shift)
        Me.Panel2.Controls.Add(Me.ddl_ShiftGroup)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.ddl_I_Weekly)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.ddl_II_Weekly)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.ForeColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(2, 34)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(697, 131)
        Me.Panel2.TabIndex = 254
        '
        'dtp_Start
        '
        Me.dtp_Start.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Start.Location = New System.Drawing.Point(92, 43)
        Me.dtp_Start.Name = "dtp_Start"
        Me.dtp_Start.Size = New System.Drawing.Size(100, 22)
        Me.dtp_Start.TabIndex = 262
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 14)
        Me.Label3.TabIndex = 264
        Me.Label3.Text = "Start Date"
        '
        'dtp_End
        '
        Me.dtp_End.CustomFormat = "dd/MM/yyyy"
        Me.dtp_End.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_End.Location = New System.Drawing.Point(399, 43)
        Me.dtp_End.Name = "dtp_End"
        Me.dtp_End.Size = New System.Drawing.Size(99, 22)
        Me.dtp_End.TabIndex = 263
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(314, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 14)
        Me.Label4.TabIndex = 265
        Me.Label4.Text = "End Date"
        '
        'ddl_Shift
        '
        Me.ddl_Shift.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Shift.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Shift.BindedControl = CType(resources.GetObject("ddl_Shift.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Shift.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Shift.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Shift.ColumnNum = CType(4, Long)
        Me.ddl_Shift.ColumnWidth = "100;0;70;70"
        Me.ddl_Shift.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Shift.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Shift.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Shift.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Shift.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Shift.DisplayMember = "Text"
        Me.ddl_Shift.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Shift.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Shift.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Shift.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Shift.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Shift.DropDownWidth = 260
        Me.ddl_Shift.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Shift.GridLineHorizontal = False
        Me.ddl_Shift.GridLineVertical = False
        Me.ddl_Shift.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Shift.HighlightBorderOnMouseEvents = True
        Me.ddl_Shift.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.ddl_Shift.Location = New System.Drawing.Point(399, 12)
        Me.ddl_Shift.ManagingFastMouseMoving = True
        Me.ddl_Shift.ManagingFastMouseMovingInterval = 30
        Me.ddl_Shift.MaxLength = 100
        Me.ddl_Shift.Name = "ddl_Shift"
        Me.ddl_Shift.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Shift.SelectedItem = Nothing
        Me.ddl_Shift.SelectedValue = Nothing
        Me.ddl_Shift.Size = New System.Drawing.Size(225, 23)
        Me.ddl_Shift.TabIndex = 259
        '
        'ddl_ShiftGroup
        '
        Me.ddl_ShiftGroup.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ShiftGroup.ArrowColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.BindedControl = CType(resources.GetObject("ddl_ShiftGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ShiftGroup.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_ShiftGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftGroup.ColumnNum = CType(1, Long)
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
        Me.ddl_ShiftGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_ShiftGroup.DropDownWidth = 141
        Me.ddl_ShiftGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ShiftGroup.GridLineHorizontal = False
        Me.ddl_ShiftGroup.GridLineVertical = False
        Me.ddl_ShiftGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ShiftGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_ShiftGroup.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.ddl_ShiftGroup.Location = New System.Drawing.Point(92, 11)
        Me.ddl_ShiftGroup.ManagingFastMouseMoving = True
        Me.ddl_ShiftGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftGroup.MaxLength = 100
        Me.ddl_ShiftGroup.Name = "ddl_ShiftGroup"
        Me.ddl_ShiftGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.SelectedItem = Nothing
        Me.ddl_ShiftGroup.SelectedValue = Nothing
        Me.ddl_ShiftGroup.Size = New System.Drawing.Size(203, 23)
        Me.ddl_ShiftGroup.TabIndex = 258
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(314, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 14)
        Me.Label7.TabIndex = 261
        Me.Label7.Text = "Shift Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 14)
        Me.Label6.TabIndex = 260
        Me.Label6.Text = "Shift Group"
        '
        'ddl_I_Weekly
        '
        Me.ddl_I_Weekly.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_I_Weekly.ForeColor = System.Drawing.Color.Black
        Me.ddl_I_Weekly.FormattingEnabled = True
        Me.ddl_I_Weekly.Items.AddRange(New Object() {"None", "Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.ddl_I_Weekly.Location = New System.Drawing.Point(92, 74)
        Me.ddl_I_Weekly.Name = "ddl_I_Weekly"
        Me.ddl_I_Weekly.Size = New System.Drawing.Size(100, 22)
        Me.ddl_I_Weekly.TabIndex = 253
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 14)
        Me.Label1.TabIndex = 255
        Me.Label1.Text = "Weekly Off-I"
        '
        'ddl_II_Weekly
        '
        Me.ddl_II_Weekly.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_II_Weekly.ForeColor = System.Drawing.Color.Black
        Me.ddl_II_Weekly.FormattingEnabled = True
        Me.ddl_II_Weekly.Items.AddRange(New Object() {"None", "Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.ddl_II_Weekly.Location = New System.Drawing.Point(399, 74)
        Me.ddl_II_Weekly.Name = "ddl_II_Weekly"
        Me.ddl_II_Weekly.Size = New System.Drawing.Size(93, 22)
        Me.ddl_II_Weekly.TabIndex = 254
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(314, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 14)
        Me.Label2.TabIndex = 256
        Me.Label2.Text = "Weekly Off-II"
        '
        'dgv_WeeklyII_Status
        '
        Me.dgv_WeeklyII_Status.AllowUserToAddRows = False
        Me.dgv_WeeklyII_Status.AllowUserToDeleteRows = False
        Me.dgv_WeeklyII_Status.AllowUserToResizeRows = False
        Me.dgv_WeeklyII_Status.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.CellForeColor = System.Drawing.Color.Black
        Me.dgv_WeeklyII_Status.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_WeeklyII_Status.GridDateFormat = Nothing
        Me.dgv_WeeklyII_Status.Location = New System.Drawing.Point(701, 34)
        Me.dgv_WeeklyII_Status.Name = "dgv_WeeklyII_Status"
        Me.dgv_WeeklyII_Status.RowHeadersVisible = False
        Me.dgv_WeeklyII_Status.RowTemplate.Height = 18
        Me.dgv_WeeklyII_Status.Size = New System.Drawing.Size(196, 131)
        Me.dgv_WeeklyII_Status.TabIndex = 257
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'frm_ShiftReschedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 550)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.dgv_WeeklyII_Status)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_ShiftReschedule"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_ShiftReschedule"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_EmpList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgv_WeeklyII_Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents dgv_EmpList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_All As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ddl_Designation As CustomComboBox
    Friend WithEvents lbl_designation As System.Windows.Forms.Label
    Friend WithEvents ddl_department As CustomComboBox
    Friend WithEvents lbl_department As System.Windows.Forms.Label
    Friend WithEvents ddl_branch As CustomComboBox
    Friend WithEvents lbl_branch As System.Windows.Forms.Label
    Friend WithEvents ddl_company As CustomComboBox
    Friend WithEvents lbl_company As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dtp_Start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtp_End As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ddl_Shift As CustomComboBox
    Friend WithEvents ddl_ShiftGroup As CustomComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dgv_WeeklyII_Status As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ddl_I_Weekly As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ddl_II_Weekly As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
End Class
