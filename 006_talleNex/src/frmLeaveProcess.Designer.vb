<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeaveProcess
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLeaveProcess))
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.btn_Save = New System.Windows.Forms.Button
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_LeaveGroup = New System.Windows.Forms.Label
        Me.ddl_LeaveGroup = New CustomComboBox
        Me.lbl_Group = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ddl_EmpGroup = New CustomComboBox
        Me.ddl_Company = New CustomComboBox
        Me.ddl_Department = New CustomComboBox
        Me.ddl_Location = New CustomComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dtp_ApplicableDate = New CustomDateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.btn_Clear = New System.Windows.Forms.Button
        Me.lbl_Search = New System.Windows.Forms.Label
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.DgvMain = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_AllEmp = New System.Windows.Forms.CheckBox
        Me.pnl_Header.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btnExit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(955, 36)
        Me.pnl_Header.TabIndex = 7
        '
        'btn_Save
        '
        Me.btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Save.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(788, 1)
        Me.btn_Save.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 251
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(7, 11)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(129, 14)
        Me.lbl_Header.TabIndex = 250
        Me.lbl_Header.Text = "Leave carry forward"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(872, 1)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl_LeaveGroup)
        Me.Panel2.Controls.Add(Me.ddl_LeaveGroup)
        Me.Panel2.Controls.Add(Me.lbl_Group)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.ddl_EmpGroup)
        Me.Panel2.Controls.Add(Me.ddl_Company)
        Me.Panel2.Controls.Add(Me.ddl_Department)
        Me.Panel2.Controls.Add(Me.ddl_Location)
        Me.Panel2.Location = New System.Drawing.Point(5, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(947, 31)
        Me.Panel2.TabIndex = 25
        '
        'lbl_LeaveGroup
        '
        Me.lbl_LeaveGroup.AutoSize = True
        Me.lbl_LeaveGroup.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.lbl_LeaveGroup.ForeColor = System.Drawing.Color.Black
        Me.lbl_LeaveGroup.Location = New System.Drawing.Point(703, 7)
        Me.lbl_LeaveGroup.Name = "lbl_LeaveGroup"
        Me.lbl_LeaveGroup.Size = New System.Drawing.Size(79, 16)
        Me.lbl_LeaveGroup.TabIndex = 32
        Me.lbl_LeaveGroup.Text = "Leave Group"
        '
        'ddl_LeaveGroup
        '
        Me.ddl_LeaveGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_LeaveGroup.ArrowColor = System.Drawing.Color.Green
        Me.ddl_LeaveGroup.BindedControl = CType(resources.GetObject("ddl_LeaveGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_LeaveGroup.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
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
        Me.ddl_LeaveGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDown
        Me.ddl_LeaveGroup.DropDownWidth = 141
        Me.ddl_LeaveGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_LeaveGroup.GridLineHorizontal = False
        Me.ddl_LeaveGroup.GridLineVertical = False
        Me.ddl_LeaveGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_LeaveGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_LeaveGroup.LoadingType = CustomComboBox.CaricamentoCombo.Otherform
        Me.ddl_LeaveGroup.Location = New System.Drawing.Point(783, 4)
        Me.ddl_LeaveGroup.ManagingFastMouseMoving = True
        Me.ddl_LeaveGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_LeaveGroup.Name = "ddl_LeaveGroup"
        Me.ddl_LeaveGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_LeaveGroup.SelectedItem = Nothing
        Me.ddl_LeaveGroup.SelectedValue = Nothing
        Me.ddl_LeaveGroup.Size = New System.Drawing.Size(159, 23)
        Me.ddl_LeaveGroup.TabIndex = 31
        '
        'lbl_Group
        '
        Me.lbl_Group.AutoSize = True
        Me.lbl_Group.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.lbl_Group.ForeColor = System.Drawing.Color.Black
        Me.lbl_Group.Location = New System.Drawing.Point(542, 7)
        Me.lbl_Group.Name = "lbl_Group"
        Me.lbl_Group.Size = New System.Drawing.Size(42, 16)
        Me.lbl_Group.TabIndex = 30
        Me.lbl_Group.Text = "Group"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(350, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Department"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(182, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 16)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Branch"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(2, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 16)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Company"
        '
        'ddl_EmpGroup
        '
        Me.ddl_EmpGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_EmpGroup.ArrowColor = System.Drawing.Color.Green
        Me.ddl_EmpGroup.BindedControl = CType(resources.GetObject("ddl_EmpGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_EmpGroup.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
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
        Me.ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDown
        Me.ddl_EmpGroup.DropDownWidth = 141
        Me.ddl_EmpGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_EmpGroup.GridLineHorizontal = False
        Me.ddl_EmpGroup.GridLineVertical = False
        Me.ddl_EmpGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_EmpGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.Otherform
        Me.ddl_EmpGroup.Location = New System.Drawing.Point(585, 4)
        Me.ddl_EmpGroup.ManagingFastMouseMoving = True
        Me.ddl_EmpGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_EmpGroup.Name = "ddl_EmpGroup"
        Me.ddl_EmpGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.SelectedItem = Nothing
        Me.ddl_EmpGroup.SelectedValue = Nothing
        Me.ddl_EmpGroup.Size = New System.Drawing.Size(110, 23)
        Me.ddl_EmpGroup.TabIndex = 27
        '
        'ddl_Company
        '
        Me.ddl_Company.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Company.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Company.BindedControl = CType(resources.GetObject("ddl_Company.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Company.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Company.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Company.ColumnNum = 1
        Me.ddl_Company.ColumnWidth = "121"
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
        Me.ddl_Company.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDown
        Me.ddl_Company.DropDownWidth = 141
        Me.ddl_Company.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Company.GridLineHorizontal = False
        Me.ddl_Company.GridLineVertical = False
        Me.ddl_Company.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Company.HighlightBorderOnMouseEvents = True
        Me.ddl_Company.LoadingType = CustomComboBox.CaricamentoCombo.Otherform
        Me.ddl_Company.Location = New System.Drawing.Point(63, 4)
        Me.ddl_Company.ManagingFastMouseMoving = True
        Me.ddl_Company.ManagingFastMouseMovingInterval = 30
        Me.ddl_Company.Name = "ddl_Company"
        Me.ddl_Company.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Company.SelectedItem = Nothing
        Me.ddl_Company.SelectedValue = Nothing
        Me.ddl_Company.Size = New System.Drawing.Size(110, 23)
        Me.ddl_Company.TabIndex = 26
        '
        'ddl_Department
        '
        Me.ddl_Department.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Department.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Department.BindedControl = CType(resources.GetObject("ddl_Department.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Department.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Department.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Department.ColumnNum = 1
        Me.ddl_Department.ColumnWidth = "121"
        Me.ddl_Department.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Department.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Department.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Department.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Department.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Department.DisplayMember = "Text"
        Me.ddl_Department.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Department.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Department.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Department.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Department.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDown
        Me.ddl_Department.DropDownWidth = 141
        Me.ddl_Department.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Department.GridLineHorizontal = False
        Me.ddl_Department.GridLineVertical = False
        Me.ddl_Department.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Department.HighlightBorderOnMouseEvents = True
        Me.ddl_Department.LoadingType = CustomComboBox.CaricamentoCombo.Otherform
        Me.ddl_Department.Location = New System.Drawing.Point(426, 4)
        Me.ddl_Department.ManagingFastMouseMoving = True
        Me.ddl_Department.ManagingFastMouseMovingInterval = 30
        Me.ddl_Department.Name = "ddl_Department"
        Me.ddl_Department.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Department.SelectedItem = Nothing
        Me.ddl_Department.SelectedValue = Nothing
        Me.ddl_Department.Size = New System.Drawing.Size(110, 23)
        Me.ddl_Department.TabIndex = 25
        '
        'ddl_Location
        '
        Me.ddl_Location.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Location.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Location.BindedControl = CType(resources.GetObject("ddl_Location.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Location.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Location.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Location.ColumnNum = 1
        Me.ddl_Location.ColumnWidth = "121"
        Me.ddl_Location.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Location.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Location.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Location.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Location.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Location.DisplayMember = "Text"
        Me.ddl_Location.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Location.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Location.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Location.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Location.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDown
        Me.ddl_Location.DropDownWidth = 141
        Me.ddl_Location.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Location.GridLineHorizontal = False
        Me.ddl_Location.GridLineVertical = False
        Me.ddl_Location.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Location.HighlightBorderOnMouseEvents = True
        Me.ddl_Location.LoadingType = CustomComboBox.CaricamentoCombo.Otherform
        Me.ddl_Location.Location = New System.Drawing.Point(230, 4)
        Me.ddl_Location.ManagingFastMouseMoving = True
        Me.ddl_Location.ManagingFastMouseMovingInterval = 30
        Me.ddl_Location.Name = "ddl_Location"
        Me.ddl_Location.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Location.SelectedItem = Nothing
        Me.ddl_Location.SelectedValue = Nothing
        Me.ddl_Location.Size = New System.Drawing.Size(110, 23)
        Me.ddl_Location.TabIndex = 24
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.dtp_ApplicableDate)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.btn_Clear)
        Me.Panel1.Controls.Add(Me.lbl_Search)
        Me.Panel1.Controls.Add(Me.txt_Search)
        Me.Panel1.Location = New System.Drawing.Point(5, 73)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(947, 29)
        Me.Panel1.TabIndex = 26
        '
        'dtp_ApplicableDate
        '
        Me.dtp_ApplicableDate.CustomFormat = "MMM/yyyy"
        Me.dtp_ApplicableDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ApplicableDate.Location = New System.Drawing.Point(848, 1)
        Me.dtp_ApplicableDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_ApplicableDate.Name = "dtp_ApplicableDate"
        Me.dtp_ApplicableDate.Size = New System.Drawing.Size(92, 22)
        Me.dtp_ApplicableDate.TabIndex = 31
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(650, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(194, 16)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Leave carry forward from month"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.Black
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(2, 2)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(35, 24)
        Me.btn_Clear.TabIndex = 20
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbl_Search.Location = New System.Drawing.Point(278, 5)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(53, 14)
        Me.lbl_Search.TabIndex = 19
        Me.lbl_Search.Text = "Location"
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_FORMAT_NO_AUTOFORMAT
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_TYPE_GENERALIZED
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(47, 2)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PREC_NORMAL
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(229, 22)
        Me.txt_Search.TabIndex = 14
        '
        'DgvMain
        '
        Me.DgvMain.AllowUserToAddRows = False
        Me.DgvMain.AllowUserToDeleteRows = False
        Me.DgvMain.AllowUserToResizeRows = False
        Me.DgvMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvMain.BackgroundColor = System.Drawing.Color.SeaShell
        Me.DgvMain.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.DgvMain.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.DgvMain.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.DgvMain.CellForeColor = System.Drawing.Color.Black
        Me.DgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMain.GridDateFormat = Nothing
        Me.DgvMain.Location = New System.Drawing.Point(2, 106)
        Me.DgvMain.Name = "DgvMain"
        Me.DgvMain.RowHeadersVisible = False
        Me.DgvMain.Size = New System.Drawing.Size(951, 443)
        Me.DgvMain.TabIndex = 27
        '
        'chk_AllEmp
        '
        Me.chk_AllEmp.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AllEmp.Checked = True
        Me.chk_AllEmp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AllEmp.ForeColor = System.Drawing.Color.Black
        Me.chk_AllEmp.Location = New System.Drawing.Point(8, 109)
        Me.chk_AllEmp.Name = "chk_AllEmp"
        Me.chk_AllEmp.Size = New System.Drawing.Size(17, 19)
        Me.chk_AllEmp.TabIndex = 36
        Me.chk_AllEmp.UseVisualStyleBackColor = False
        '
        'frmLeaveProcess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(955, 550)
        Me.Controls.Add(Me.chk_AllEmp)
        Me.Controls.Add(Me.DgvMain)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmLeaveProcess"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmTeamassign"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Group As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ddl_EmpGroup As CustomComboBox
    Friend WithEvents ddl_Company As CustomComboBox
    Friend WithEvents ddl_Department As CustomComboBox
    Friend WithEvents ddl_Location As CustomComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents DgvMain As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_LeaveGroup As System.Windows.Forms.Label
    Friend WithEvents ddl_LeaveGroup As CustomComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtp_ApplicableDate As CustomDateTimePicker
End Class
