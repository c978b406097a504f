<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoster_Master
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRoster_Master))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dgv_WeeklyII_Status = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ddl_Shift = New CustomComboBox()
        Me.ddl_ShiftGroup = New CustomComboBox()
        Me.txt_RosterName = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_EmpGroup = New CustomComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddl_I_Weekly = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ddl_II_Weekly = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtp_Start = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtp_End = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rbtn_Monthly = New System.Windows.Forms.RadioButton()
        Me.rbtn_Weekly = New System.Windows.Forms.RadioButton()
        Me.rbtn_daily = New System.Windows.Forms.RadioButton()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.dgv_RosterDetails = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chk_All = New System.Windows.Forms.CheckBox()
        Me.btn_ShiftMonthPre = New System.Windows.Forms.Button()
        Me.btn_ShiftMonthNext = New System.Windows.Forms.Button()
        Me.dtp_ShiftMonth = New CustomDateTimePicker()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv_WeeklyII_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_RosterDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.dgv_WeeklyII_Status)
        Me.GroupBox1.Controls.Add(Me.ddl_Shift)
        Me.GroupBox1.Controls.Add(Me.ddl_ShiftGroup)
        Me.GroupBox1.Controls.Add(Me.txt_RosterName)
        Me.GroupBox1.Controls.Add(Me.ddl_EmpGroup)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ddl_I_Weekly)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ddl_II_Weekly)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtp_Start)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dtp_End)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(865, 146)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(656, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 14)
        Me.Label11.TabIndex = 88
        Me.Label11.Text = "*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(272, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 14)
        Me.Label10.TabIndex = 241
        Me.Label10.Text = "*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(480, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 240
        Me.Label9.Text = "*"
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_WeeklyII_Status.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_WeeklyII_Status.GridDateFormat = Nothing
        Me.dgv_WeeklyII_Status.Location = New System.Drawing.Point(674, 5)
        Me.dgv_WeeklyII_Status.Name = "dgv_WeeklyII_Status"
        Me.dgv_WeeklyII_Status.RowHeadersVisible = False
        Me.dgv_WeeklyII_Status.RowTemplate.Height = 18
        Me.dgv_WeeklyII_Status.Size = New System.Drawing.Size(190, 138)
        Me.dgv_WeeklyII_Status.TabIndex = 239
        '
        'ddl_Shift
        '
        Me.ddl_Shift.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Shift.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Shift.BindedControl = CType(resources.GetObject("ddl_Shift.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Shift.BorderStyle = CustomComboBox.TipiBordi.ZUNO
        Me.ddl_Shift.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Shift.ColumnNum = 4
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
        Me.ddl_Shift.Location = New System.Drawing.Point(379, 60)
        Me.ddl_Shift.ManagingFastMouseMoving = True
        Me.ddl_Shift.ManagingFastMouseMovingInterval = 30
        Me.ddl_Shift.MaxLength = 100
        Me.ddl_Shift.Name = "ddl_Shift"
        Me.ddl_Shift.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Shift.SelectedItem = Nothing
        Me.ddl_Shift.SelectedValue = Nothing
        Me.ddl_Shift.Size = New System.Drawing.Size(294, 21)
        Me.ddl_Shift.TabIndex = 7
        '
        'ddl_ShiftGroup
        '
        Me.ddl_ShiftGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_ShiftGroup.ArrowColor = System.Drawing.Color.Green
        Me.ddl_ShiftGroup.BindedControl = CType(resources.GetObject("ddl_ShiftGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ShiftGroup.BorderStyle = CustomComboBox.TipiBordi.ZUNO
        Me.ddl_ShiftGroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShiftGroup.ColumnNum = 1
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
        Me.ddl_ShiftGroup.Location = New System.Drawing.Point(106, 59)
        Me.ddl_ShiftGroup.ManagingFastMouseMoving = True
        Me.ddl_ShiftGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShiftGroup.MaxLength = 100
        Me.ddl_ShiftGroup.Name = "ddl_ShiftGroup"
        Me.ddl_ShiftGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShiftGroup.SelectedItem = Nothing
        Me.ddl_ShiftGroup.SelectedValue = Nothing
        Me.ddl_ShiftGroup.Size = New System.Drawing.Size(167, 21)
        Me.ddl_ShiftGroup.TabIndex = 6
        '
        'txt_RosterName
        '
        Me.txt_RosterName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_RosterName.CustomInputTypeString = Nothing
        Me.txt_RosterName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_RosterName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_RosterName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_RosterName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_ALPHANUMERIC
        Me.txt_RosterName.IsValidated = False
        Me.txt_RosterName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_RosterName.Location = New System.Drawing.Point(106, 31)
        Me.txt_RosterName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_RosterName.MandatoryField = False
        Me.txt_RosterName.MaxLength = 30
        Me.txt_RosterName.Name = "txt_RosterName"
        Me.txt_RosterName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
        Me.txt_RosterName.RegularExpression = Nothing
        Me.txt_RosterName.RegularExpressionErrorMessage = Nothing
        Me.txt_RosterName.ShowMessage = True
        Me.txt_RosterName.Size = New System.Drawing.Size(167, 20)
        Me.txt_RosterName.TabIndex = 3
        '
        'ddl_EmpGroup
        '
        Me.ddl_EmpGroup.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_EmpGroup.ArrowColor = System.Drawing.Color.Green
        Me.ddl_EmpGroup.BindedControl = CType(resources.GetObject("ddl_EmpGroup.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_EmpGroup.BorderStyle = CustomComboBox.TipiBordi.ZUNO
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
        Me.ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_EmpGroup.DropDownWidth = 141
        Me.ddl_EmpGroup.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_EmpGroup.GridLineHorizontal = False
        Me.ddl_EmpGroup.GridLineVertical = False
        Me.ddl_EmpGroup.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_EmpGroup.HighlightBorderOnMouseEvents = True
        Me.ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.ddl_EmpGroup.Location = New System.Drawing.Point(106, 7)
        Me.ddl_EmpGroup.ManagingFastMouseMoving = True
        Me.ddl_EmpGroup.ManagingFastMouseMovingInterval = 30
        Me.ddl_EmpGroup.MaxLength = 100
        Me.ddl_EmpGroup.Name = "ddl_EmpGroup"
        Me.ddl_EmpGroup.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_EmpGroup.SelectedItem = Nothing
        Me.ddl_EmpGroup.SelectedValue = Nothing
        Me.ddl_EmpGroup.Size = New System.Drawing.Size(167, 21)
        Me.ddl_EmpGroup.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(1, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 14)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Employee Group"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 14)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Shift Roster Name"
        '
        'ddl_I_Weekly
        '
        Me.ddl_I_Weekly.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_I_Weekly.ForeColor = System.Drawing.Color.Black
        Me.ddl_I_Weekly.FormattingEnabled = True
        Me.ddl_I_Weekly.Items.AddRange(New Object() {"None", "Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.ddl_I_Weekly.Location = New System.Drawing.Point(379, 36)
        Me.ddl_I_Weekly.Name = "ddl_I_Weekly"
        Me.ddl_I_Weekly.Size = New System.Drawing.Size(100, 21)
        Me.ddl_I_Weekly.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(289, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 14)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Weekly Off-I"
        '
        'ddl_II_Weekly
        '
        Me.ddl_II_Weekly.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_II_Weekly.ForeColor = System.Drawing.Color.Black
        Me.ddl_II_Weekly.FormattingEnabled = True
        Me.ddl_II_Weekly.Items.AddRange(New Object() {"None", "Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.ddl_II_Weekly.Location = New System.Drawing.Point(574, 36)
        Me.ddl_II_Weekly.Name = "ddl_II_Weekly"
        Me.ddl_II_Weekly.Size = New System.Drawing.Size(99, 21)
        Me.ddl_II_Weekly.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(493, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 14)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Weekly Off-II"
        '
        'dtp_Start
        '
        Me.dtp_Start.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Start.Location = New System.Drawing.Point(379, 12)
        Me.dtp_Start.Name = "dtp_Start"
        Me.dtp_Start.Size = New System.Drawing.Size(100, 20)
        Me.dtp_Start.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(289, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 14)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Start Date"
        '
        'dtp_End
        '
        Me.dtp_End.CustomFormat = "dd/MM/yyyy"
        Me.dtp_End.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_End.Location = New System.Drawing.Point(573, 13)
        Me.dtp_End.Name = "dtp_End"
        Me.dtp_End.Size = New System.Drawing.Size(99, 20)
        Me.dtp_End.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(493, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 14)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "End Date"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(289, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 14)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Rotational Shift"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(1, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 14)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Shift Group"
        '
        'rbtn_Monthly
        '
        Me.rbtn_Monthly.AutoSize = True
        Me.rbtn_Monthly.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtn_Monthly.ForeColor = System.Drawing.Color.Black
        Me.rbtn_Monthly.Location = New System.Drawing.Point(570, 12)
        Me.rbtn_Monthly.Name = "rbtn_Monthly"
        Me.rbtn_Monthly.Size = New System.Drawing.Size(76, 18)
        Me.rbtn_Monthly.TabIndex = 46
        Me.rbtn_Monthly.TabStop = True
        Me.rbtn_Monthly.Text = "Monthly"
        Me.rbtn_Monthly.UseVisualStyleBackColor = True
        '
        'rbtn_Weekly
        '
        Me.rbtn_Weekly.AutoSize = True
        Me.rbtn_Weekly.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtn_Weekly.ForeColor = System.Drawing.Color.Black
        Me.rbtn_Weekly.Location = New System.Drawing.Point(336, 12)
        Me.rbtn_Weekly.Name = "rbtn_Weekly"
        Me.rbtn_Weekly.Size = New System.Drawing.Size(68, 18)
        Me.rbtn_Weekly.TabIndex = 45
        Me.rbtn_Weekly.TabStop = True
        Me.rbtn_Weekly.Text = "Weekly"
        Me.rbtn_Weekly.UseVisualStyleBackColor = True
        '
        'rbtn_daily
        '
        Me.rbtn_daily.AutoSize = True
        Me.rbtn_daily.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtn_daily.ForeColor = System.Drawing.Color.Black
        Me.rbtn_daily.Location = New System.Drawing.Point(114, 12)
        Me.rbtn_daily.Name = "rbtn_daily"
        Me.rbtn_daily.Size = New System.Drawing.Size(54, 18)
        Me.rbtn_daily.TabIndex = 44
        Me.rbtn_daily.TabStop = True
        Me.rbtn_daily.Text = "Daily"
        Me.rbtn_daily.UseVisualStyleBackColor = True
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(869, 33)
        Me.pnl_Header.TabIndex = 237
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(105, 19)
        Me.lbl_Header.TabIndex = 248
        Me.lbl_Header.Text = "Roster Master"
        '
        'btn_Exit
        '
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(786, 0)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Save
        '
        Me.btn_Save.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Save.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(704, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'dgv_RosterDetails
        '
        Me.dgv_RosterDetails.AllowUserToAddRows = False
        Me.dgv_RosterDetails.AllowUserToDeleteRows = False
        Me.dgv_RosterDetails.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_RosterDetails.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_RosterDetails.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_RosterDetails.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_RosterDetails.CellForeColor = System.Drawing.Color.Black
        Me.dgv_RosterDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_RosterDetails.GridDateFormat = Nothing
        Me.dgv_RosterDetails.Location = New System.Drawing.Point(1, 202)
        Me.dgv_RosterDetails.Name = "dgv_RosterDetails"
        Me.dgv_RosterDetails.RowHeadersVisible = False
        Me.dgv_RosterDetails.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv_RosterDetails.Size = New System.Drawing.Size(867, 318)
        Me.dgv_RosterDetails.TabIndex = 238
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtn_daily)
        Me.GroupBox2.Controls.Add(Me.rbtn_Monthly)
        Me.GroupBox2.Controls.Add(Me.rbtn_Weekly)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(2, 114)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(653, 34)
        Me.GroupBox2.TabIndex = 239
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Shift Rotational Type"
        '
        'chk_All
        '
        Me.chk_All.AutoSize = True
        Me.chk_All.BackColor = System.Drawing.Color.Transparent
        Me.chk_All.Location = New System.Drawing.Point(15, 204)
        Me.chk_All.Name = "chk_All"
        Me.chk_All.Size = New System.Drawing.Size(37, 17)
        Me.chk_All.TabIndex = 240
        Me.chk_All.Text = "All"
        Me.chk_All.UseVisualStyleBackColor = False
        '
        'btn_ShiftMonthPre
        '
        Me.btn_ShiftMonthPre.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ShiftMonthPre.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ShiftMonthPre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ShiftMonthPre.Location = New System.Drawing.Point(781, 179)
        Me.btn_ShiftMonthPre.Name = "btn_ShiftMonthPre"
        Me.btn_ShiftMonthPre.Size = New System.Drawing.Size(24, 21)
        Me.btn_ShiftMonthPre.TabIndex = 244
        Me.btn_ShiftMonthPre.Text = "<"
        Me.btn_ShiftMonthPre.UseVisualStyleBackColor = True
        '
        'btn_ShiftMonthNext
        '
        Me.btn_ShiftMonthNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ShiftMonthNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ShiftMonthNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ShiftMonthNext.Location = New System.Drawing.Point(805, 179)
        Me.btn_ShiftMonthNext.Name = "btn_ShiftMonthNext"
        Me.btn_ShiftMonthNext.Size = New System.Drawing.Size(24, 21)
        Me.btn_ShiftMonthNext.TabIndex = 243
        Me.btn_ShiftMonthNext.Text = ">"
        Me.btn_ShiftMonthNext.UseVisualStyleBackColor = True
        '
        'dtp_ShiftMonth
        '
        Me.dtp_ShiftMonth.CustomFormat = "MMM/yyyy"
        Me.dtp_ShiftMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ShiftMonth.Location = New System.Drawing.Point(699, 179)
        Me.dtp_ShiftMonth.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_ShiftMonth.Name = "dtp_ShiftMonth"
        Me.dtp_ShiftMonth.Size = New System.Drawing.Size(79, 20)
        Me.dtp_ShiftMonth.TabIndex = 242
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(658, 183)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(37, 13)
        Me.Label76.TabIndex = 241
        Me.Label76.Text = "Month"
        '
        'frmRoster_Master
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 521)
        Me.Controls.Add(Me.btn_ShiftMonthPre)
        Me.Controls.Add(Me.btn_ShiftMonthNext)
        Me.Controls.Add(Me.dtp_ShiftMonth)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.chk_All)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.dgv_RosterDetails)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmRoster_Master"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Roster Master"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv_WeeklyII_Status, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_RosterDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ddl_I_Weekly As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ddl_II_Weekly As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_Start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtp_End As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ddl_EmpGroup As CustomComboBox
    Friend WithEvents txt_RosterName As CustomTextBox.CustomTextBox
    Friend WithEvents ddl_Shift As CustomComboBox
    Friend WithEvents ddl_ShiftGroup As CustomComboBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents dgv_RosterDetails As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents rbtn_Monthly As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_Weekly As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_daily As System.Windows.Forms.RadioButton
    Friend WithEvents dgv_WeeklyII_Status As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents chk_All As System.Windows.Forms.CheckBox
    Friend WithEvents btn_ShiftMonthPre As System.Windows.Forms.Button
    Friend WithEvents btn_ShiftMonthNext As System.Windows.Forms.Button
    Friend WithEvents dtp_ShiftMonth As CustomDateTimePicker
    Friend WithEvents Label76 As System.Windows.Forms.Label
End Class
