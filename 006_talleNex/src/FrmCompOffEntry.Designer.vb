<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCompOffEntry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCompOffEntry))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Lbl_EmpName = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddl_ApprovedBy = New CustomComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_reason = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtRemark = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ddl_Year = New CustomComboBox()
        Me.ddl_month = New CustomComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dgv_CompoffBalance = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.dtpfromCon = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpToDateCon = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dgv_CompoffTaken = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_Consumed = New System.Windows.Forms.Button()
        Me.CMS_taken_leave = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.rbtn_CompoffOT = New System.Windows.Forms.RadioButton()
        Me.rbtn_CompoffAtt = New System.Windows.Forms.RadioButton()
        Me.lbl_BackupEmp = New System.Windows.Forms.Label()
        Me.ddl_BackupEmp = New CustomComboBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_CompoffBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_CompoffTaken, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_taken_leave.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.Lbl_EmpName)
        Me.pnl_Header.Controls.Add(Me.Label11)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1096, 33)
        Me.pnl_Header.TabIndex = 15
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(4, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(98, 14)
        Me.lbl_Header.TabIndex = 245
        Me.lbl_Header.Text = "CompOff Entry"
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
        Me.btn_Exit.Location = New System.Drawing.Point(1014, 1)
        Me.btn_Exit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 2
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
        Me.btn_Save.Location = New System.Drawing.Point(932, 1)
        Me.btn_Save.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 1
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Lbl_EmpName
        '
        Me.Lbl_EmpName.AutoSize = True
        Me.Lbl_EmpName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EmpName.ForeColor = System.Drawing.Color.Yellow
        Me.Lbl_EmpName.Location = New System.Drawing.Point(390, 9)
        Me.Lbl_EmpName.Name = "Lbl_EmpName"
        Me.Lbl_EmpName.Size = New System.Drawing.Size(33, 14)
        Me.Lbl_EmpName.TabIndex = 28
        Me.Lbl_EmpName.Text = "Emp"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(255, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(137, 14)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Selected Employee  : "
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(96, 44)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(110, 22)
        Me.dtpFrom.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 14)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "From Date"
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(417, 43)
        Me.dtpTo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(114, 22)
        Me.dtpTo.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(350, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 14)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "To Date"
        '
        'ddl_ApprovedBy
        '
        Me.ddl_ApprovedBy.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ApprovedBy.ArrowColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.BindedControl = CType(resources.GetObject("ddl_ApprovedBy.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ApprovedBy.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_ApprovedBy.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ApprovedBy.ColumnNum = 1
        Me.ddl_ApprovedBy.ColumnWidth = "121"
        Me.ddl_ApprovedBy.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ApprovedBy.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ApprovedBy.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ApprovedBy.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.DisplayMember = "Text"
        Me.ddl_ApprovedBy.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ApprovedBy.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ApprovedBy.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ApprovedBy.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_ApprovedBy.DropDownWidth = 141
        Me.ddl_ApprovedBy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_ApprovedBy.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ApprovedBy.GridLineHorizontal = False
        Me.ddl_ApprovedBy.GridLineVertical = False
        Me.ddl_ApprovedBy.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ApprovedBy.HighlightBorderOnMouseEvents = True
        Me.ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.StringheSQL
        Me.ddl_ApprovedBy.Location = New System.Drawing.Point(96, 70)
        Me.ddl_ApprovedBy.ManagingFastMouseMoving = True
        Me.ddl_ApprovedBy.ManagingFastMouseMovingInterval = 30
        Me.ddl_ApprovedBy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_ApprovedBy.Name = "ddl_ApprovedBy"
        Me.ddl_ApprovedBy.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.SelectedItem = Nothing
        Me.ddl_ApprovedBy.SelectedValue = Nothing
        Me.ddl_ApprovedBy.Size = New System.Drawing.Size(436, 23)
        Me.ddl_ApprovedBy.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 14)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Approved By"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 14)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Reason"
        '
        'txt_reason
        '
        Me.txt_reason.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.OnLeave
        Me.txt_reason.CustomInputTypeString = Nothing
        Me.txt_reason.DisabledBackColor = System.Drawing.Color.White
        Me.txt_reason.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_reason.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_reason.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_reason.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.UpperAmericanAlphabetsOnly
        Me.txt_reason.IsValidated = False
        Me.txt_reason.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_reason.Location = New System.Drawing.Point(95, 99)
        Me.txt_reason.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_reason.MandatoryField = False
        Me.txt_reason.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_reason.MaxLength = 100
        Me.txt_reason.Name = "txt_reason"
        Me.txt_reason.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NoLimit
        Me.txt_reason.RegularExpression = Nothing
        Me.txt_reason.RegularExpressionErrorMessage = Nothing
        Me.txt_reason.ShowMessage = True
        Me.txt_reason.Size = New System.Drawing.Size(437, 22)
        Me.txt_reason.TabIndex = 3
        '
        'txtRemark
        '
        Me.txtRemark.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.OnLeave
        Me.txtRemark.CustomInputTypeString = Nothing
        Me.txtRemark.DisabledBackColor = System.Drawing.Color.White
        Me.txtRemark.DisabledForeColor = System.Drawing.Color.Black
        Me.txtRemark.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtRemark.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemark.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.UpperAmericanAlphabetsOnly
        Me.txtRemark.IsValidated = False
        Me.txtRemark.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtRemark.Location = New System.Drawing.Point(95, 128)
        Me.txtRemark.MandatoryColor = System.Drawing.Color.Empty
        Me.txtRemark.MandatoryField = False
        Me.txtRemark.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRemark.MaxLength = 100
        Me.txtRemark.Multiline = True
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NoLimit
        Me.txtRemark.RegularExpression = Nothing
        Me.txtRemark.RegularExpressionErrorMessage = Nothing
        Me.txtRemark.ShowMessage = True
        Me.txtRemark.Size = New System.Drawing.Size(437, 24)
        Me.txtRemark.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 14)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Remarks"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(348, 246)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 14)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "( Filter on Year/Month)"
        '
        'ddl_Year
        '
        Me.ddl_Year.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Year.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Year.BindedControl = CType(resources.GetObject("ddl_Year.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Year.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Year.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Year.ColumnNum = 1
        Me.ddl_Year.ColumnWidth = "121"
        Me.ddl_Year.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Year.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Year.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Year.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Year.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Year.DisplayMember = "Text"
        Me.ddl_Year.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Year.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Year.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Year.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Year.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_Year.DropDownWidth = 141
        Me.ddl_Year.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Year.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Year.GridLineHorizontal = False
        Me.ddl_Year.GridLineVertical = False
        Me.ddl_Year.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Year.HighlightBorderOnMouseEvents = True
        Me.ddl_Year.LoadingType = CustomComboBox.CaricamentoCombo.StringheSQL
        Me.ddl_Year.Location = New System.Drawing.Point(62, 243)
        Me.ddl_Year.ManagingFastMouseMoving = True
        Me.ddl_Year.ManagingFastMouseMovingInterval = 30
        Me.ddl_Year.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Year.Name = "ddl_Year"
        Me.ddl_Year.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Year.SelectedItem = Nothing
        Me.ddl_Year.SelectedValue = Nothing
        Me.ddl_Year.Size = New System.Drawing.Size(97, 23)
        Me.ddl_Year.TabIndex = 8
        '
        'ddl_month
        '
        Me.ddl_month.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_month.ArrowColor = System.Drawing.Color.Black
        Me.ddl_month.BindedControl = CType(resources.GetObject("ddl_month.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_month.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_month.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_month.ColumnNum = 1
        Me.ddl_month.ColumnWidth = "121"
        Me.ddl_month.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_month.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_month.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_month.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_month.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_month.DisplayMember = "Text"
        Me.ddl_month.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_month.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_month.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_month.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_month.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_month.DropDownWidth = 141
        Me.ddl_month.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_month.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_month.GridLineHorizontal = False
        Me.ddl_month.GridLineVertical = False
        Me.ddl_month.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_month.HighlightBorderOnMouseEvents = True
        Me.ddl_month.LoadingType = CustomComboBox.CaricamentoCombo.StringheSQL
        Me.ddl_month.Location = New System.Drawing.Point(245, 241)
        Me.ddl_month.ManagingFastMouseMoving = True
        Me.ddl_month.ManagingFastMouseMovingInterval = 30
        Me.ddl_month.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_month.Name = "ddl_month"
        Me.ddl_month.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_month.SelectedItem = Nothing
        Me.ddl_month.SelectedValue = Nothing
        Me.ddl_month.Size = New System.Drawing.Size(97, 23)
        Me.ddl_month.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(23, 243)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 14)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "Year"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(198, 243)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 14)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Month"
        '
        'dgv_CompoffBalance
        '
        Me.dgv_CompoffBalance.AllowUserToAddRows = False
        Me.dgv_CompoffBalance.AllowUserToDeleteRows = False
        Me.dgv_CompoffBalance.AllowUserToResizeRows = False
        Me.dgv_CompoffBalance.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_CompoffBalance.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgv_CompoffBalance.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgv_CompoffBalance.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgv_CompoffBalance.CellForeColor = System.Drawing.Color.White
        Me.dgv_CompoffBalance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_CompoffBalance.GridDateFormat = Nothing
        Me.dgv_CompoffBalance.Location = New System.Drawing.Point(547, 69)
        Me.dgv_CompoffBalance.MultiSelect = False
        Me.dgv_CompoffBalance.Name = "dgv_CompoffBalance"
        Me.dgv_CompoffBalance.RowHeadersVisible = False
        Me.dgv_CompoffBalance.Size = New System.Drawing.Size(546, 186)
        Me.dgv_CompoffBalance.TabIndex = 13
        '
        'dtpfromCon
        '
        Me.dtpfromCon.CustomFormat = "dd/MM/yyyy"
        Me.dtpfromCon.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpfromCon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpfromCon.Location = New System.Drawing.Point(628, 42)
        Me.dtpfromCon.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpfromCon.Name = "dtpfromCon"
        Me.dtpfromCon.Size = New System.Drawing.Size(103, 22)
        Me.dtpfromCon.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(550, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 14)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "From Date"
        '
        'dtpToDateCon
        '
        Me.dtpToDateCon.CustomFormat = "dd/MM/yyyy"
        Me.dtpToDateCon.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToDateCon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDateCon.Location = New System.Drawing.Point(857, 42)
        Me.dtpToDateCon.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpToDateCon.Name = "dtpToDateCon"
        Me.dtpToDateCon.Size = New System.Drawing.Size(103, 22)
        Me.dtpToDateCon.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(791, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 14)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "To Date"
        '
        'dgv_CompoffTaken
        '
        Me.dgv_CompoffTaken.AllowUserToAddRows = False
        Me.dgv_CompoffTaken.AllowUserToDeleteRows = False
        Me.dgv_CompoffTaken.AllowUserToResizeRows = False
        Me.dgv_CompoffTaken.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_CompoffTaken.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgv_CompoffTaken.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgv_CompoffTaken.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgv_CompoffTaken.CellForeColor = System.Drawing.Color.White
        Me.dgv_CompoffTaken.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_CompoffTaken.GridDateFormat = Nothing
        Me.dgv_CompoffTaken.Location = New System.Drawing.Point(5, 272)
        Me.dgv_CompoffTaken.MultiSelect = False
        Me.dgv_CompoffTaken.Name = "dgv_CompoffTaken"
        Me.dgv_CompoffTaken.RowHeadersVisible = False
        Me.dgv_CompoffTaken.Size = New System.Drawing.Size(1087, 239)
        Me.dgv_CompoffTaken.TabIndex = 10
        '
        'btn_Consumed
        '
        Me.btn_Consumed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Consumed.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Consumed.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Consumed.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Consumed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Consumed.ForeColor = System.Drawing.Color.White
        Me.btn_Consumed.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Consumed.Location = New System.Drawing.Point(993, 38)
        Me.btn_Consumed.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_Consumed.Name = "btn_Consumed"
        Me.btn_Consumed.Size = New System.Drawing.Size(93, 30)
        Me.btn_Consumed.TabIndex = 14
        Me.btn_Consumed.Text = "&Consumed"
        Me.btn_Consumed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Consumed.UseVisualStyleBackColor = False
        '
        'CMS_taken_leave
        '
        Me.CMS_taken_leave.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.CMS_taken_leave.Name = "ContextMenuStrip1"
        Me.CMS_taken_leave.Size = New System.Drawing.Size(106, 26)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'rbtn_CompoffOT
        '
        Me.rbtn_CompoffOT.AutoSize = True
        Me.rbtn_CompoffOT.BackColor = System.Drawing.SystemColors.Control
        Me.rbtn_CompoffOT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_CompoffOT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_CompoffOT.ForeColor = System.Drawing.Color.Black
        Me.rbtn_CompoffOT.Location = New System.Drawing.Point(23, 215)
        Me.rbtn_CompoffOT.Name = "rbtn_CompoffOT"
        Me.rbtn_CompoffOT.Size = New System.Drawing.Size(209, 18)
        Me.rbtn_CompoffOT.TabIndex = 7
        Me.rbtn_CompoffOT.Text = "CompOff  Against  OT(Rule No.4)"
        Me.rbtn_CompoffOT.UseVisualStyleBackColor = False
        '
        'rbtn_CompoffAtt
        '
        Me.rbtn_CompoffAtt.AutoSize = True
        Me.rbtn_CompoffAtt.BackColor = System.Drawing.SystemColors.Control
        Me.rbtn_CompoffAtt.Checked = True
        Me.rbtn_CompoffAtt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_CompoffAtt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_CompoffAtt.ForeColor = System.Drawing.Color.Black
        Me.rbtn_CompoffAtt.Location = New System.Drawing.Point(23, 191)
        Me.rbtn_CompoffAtt.Name = "rbtn_CompoffAtt"
        Me.rbtn_CompoffAtt.Size = New System.Drawing.Size(198, 18)
        Me.rbtn_CompoffAtt.TabIndex = 6
        Me.rbtn_CompoffAtt.TabStop = True
        Me.rbtn_CompoffAtt.Text = "CompOff  Against  Attendance "
        Me.rbtn_CompoffAtt.UseVisualStyleBackColor = False
        '
        'lbl_BackupEmp
        '
        Me.lbl_BackupEmp.AutoSize = True
        Me.lbl_BackupEmp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BackupEmp.Location = New System.Drawing.Point(19, 163)
        Me.lbl_BackupEmp.Name = "lbl_BackupEmp"
        Me.lbl_BackupEmp.Size = New System.Drawing.Size(74, 14)
        Me.lbl_BackupEmp.TabIndex = 60
        Me.lbl_BackupEmp.Text = "Backup Emp"
        '
        'ddl_BackupEmp
        '
        Me.ddl_BackupEmp.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_BackupEmp.ArrowColor = System.Drawing.Color.Black
        Me.ddl_BackupEmp.BindedControl = CType(resources.GetObject("ddl_BackupEmp.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_BackupEmp.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_BackupEmp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_BackupEmp.ColumnNum = 3
        Me.ddl_BackupEmp.ColumnWidth = "150; 150;0"
        Me.ddl_BackupEmp.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_BackupEmp.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_BackupEmp.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_BackupEmp.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_BackupEmp.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_BackupEmp.DisplayMember = "Text"
        Me.ddl_BackupEmp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_BackupEmp.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_BackupEmp.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_BackupEmp.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_BackupEmp.DropDownHeight = 100
        Me.ddl_BackupEmp.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_BackupEmp.DropDownWidth = 450
        Me.ddl_BackupEmp.GridLineColor = System.Drawing.Color.Black
        Me.ddl_BackupEmp.GridLineHorizontal = True
        Me.ddl_BackupEmp.GridLineVertical = True
        Me.ddl_BackupEmp.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_BackupEmp.HighlightBorderOnMouseEvents = True
        Me.ddl_BackupEmp.IntegralHeight = False
        Me.ddl_BackupEmp.LoadingType = CustomComboBox.CaricamentoCombo.StringheSQL
        Me.ddl_BackupEmp.Location = New System.Drawing.Point(96, 162)
        Me.ddl_BackupEmp.ManagingFastMouseMoving = True
        Me.ddl_BackupEmp.ManagingFastMouseMovingInterval = 30
        Me.ddl_BackupEmp.Name = "ddl_BackupEmp"
        Me.ddl_BackupEmp.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_BackupEmp.SelectedItem = Nothing
        Me.ddl_BackupEmp.SelectedValue = Nothing
        Me.ddl_BackupEmp.Size = New System.Drawing.Size(436, 23)
        Me.ddl_BackupEmp.TabIndex = 5
        '
        'FrmCompOffEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1096, 512)
        Me.Controls.Add(Me.ddl_BackupEmp)
        Me.Controls.Add(Me.lbl_BackupEmp)
        Me.Controls.Add(Me.rbtn_CompoffAtt)
        Me.Controls.Add(Me.rbtn_CompoffOT)
        Me.Controls.Add(Me.btn_Consumed)
        Me.Controls.Add(Me.dgv_CompoffTaken)
        Me.Controls.Add(Me.dtpToDateCon)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtpfromCon)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgv_CompoffBalance)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ddl_Year)
        Me.Controls.Add(Me.ddl_month)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_reason)
        Me.Controls.Add(Me.ddl_ApprovedBy)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmCompOffEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmCompOffEntry"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_CompoffBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_CompoffTaken, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_taken_leave.ResumeLayout(False)
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Lbl_EmpName As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddl_ApprovedBy As CustomComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_reason As CustomTextBox.CustomTextBox
    Friend WithEvents txtRemark As CustomTextBox.CustomTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ddl_Year As CustomComboBox
    Friend WithEvents ddl_month As CustomComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dgv_CompoffBalance As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dtpfromCon As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpToDateCon As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgv_CompoffTaken As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_Consumed As System.Windows.Forms.Button
    Friend WithEvents CMS_taken_leave As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents rbtn_CompoffOT As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_CompoffAtt As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_BackupEmp As System.Windows.Forms.Label
    Friend WithEvents ddl_BackupEmp As CustomComboBox
End Class
