<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CoffEncash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CoffEncash))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Lbl_EmpName = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lb_leaveEncash = New System.Windows.Forms.Label()
        Me.txt_CoffEncash = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtRemark = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddl_ApprovedBy = New CustomComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddl_Year = New CustomComboBox()
        Me.ddl_month = New CustomComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dgv_CoffEncash = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.dgv_CompoffBal = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.CMS_CoffEncash = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_CoffEncash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_CompoffBal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_CoffEncash.SuspendLayout()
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
        Me.pnl_Header.Size = New System.Drawing.Size(952, 33)
        Me.pnl_Header.TabIndex = 8
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(4, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(139, 14)
        Me.lbl_Header.TabIndex = 245
        Me.lbl_Header.Text = "CompOff Encashment"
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
        Me.btn_Exit.Location = New System.Drawing.Point(870, 1)
        Me.btn_Exit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 10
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
        Me.btn_Save.Location = New System.Drawing.Point(788, 1)
        Me.btn_Save.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 9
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
        'lb_leaveEncash
        '
        Me.lb_leaveEncash.AutoSize = True
        Me.lb_leaveEncash.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_leaveEncash.Location = New System.Drawing.Point(11, 69)
        Me.lb_leaveEncash.Name = "lb_leaveEncash"
        Me.lb_leaveEncash.Size = New System.Drawing.Size(103, 14)
        Me.lb_leaveEncash.TabIndex = 68
        Me.lb_leaveEncash.Text = "Encashment Days"
        '
        'txt_CoffEncash
        '
        Me.txt_CoffEncash.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_CoffEncash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_CoffEncash.CustomInputTypeString = Nothing
        Me.txt_CoffEncash.DisabledBackColor = System.Drawing.Color.White
        Me.txt_CoffEncash.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_CoffEncash.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_CoffEncash.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CoffEncash.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_DECIMALNUMERIC
        Me.txt_CoffEncash.IsValidated = False
        Me.txt_CoffEncash.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_CoffEncash.Location = New System.Drawing.Point(122, 66)
        Me.txt_CoffEncash.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_CoffEncash.MandatoryField = False
        Me.txt_CoffEncash.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_CoffEncash.MaxLength = 5
        Me.txt_CoffEncash.Name = "txt_CoffEncash"
        Me.txt_CoffEncash.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_TWO
        Me.txt_CoffEncash.RegularExpression = Nothing
        Me.txt_CoffEncash.RegularExpressionErrorMessage = Nothing
        Me.txt_CoffEncash.ShowMessage = True
        Me.txt_CoffEncash.Size = New System.Drawing.Size(103, 22)
        Me.txt_CoffEncash.TabIndex = 1
        Me.txt_CoffEncash.Text = "0.00"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(347, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(113, 13)
        Me.Label8.TabIndex = 66
        Me.Label8.Text = "( Filter on Year/Month)"
        '
        'txtRemark
        '
        Me.txtRemark.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txtRemark.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemark.CustomInputTypeString = Nothing
        Me.txtRemark.DisabledBackColor = System.Drawing.Color.White
        Me.txtRemark.DisabledForeColor = System.Drawing.Color.Black
        Me.txtRemark.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtRemark.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemark.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_TEXT
        Me.txtRemark.IsValidated = False
        Me.txtRemark.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtRemark.Location = New System.Drawing.Point(122, 119)
        Me.txtRemark.MandatoryColor = System.Drawing.Color.Empty
        Me.txtRemark.MandatoryField = False
        Me.txtRemark.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRemark.MaxLength = 200
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_ZERO
        Me.txtRemark.RegularExpression = Nothing
        Me.txtRemark.RegularExpressionErrorMessage = Nothing
        Me.txtRemark.ShowMessage = True
        Me.txtRemark.Size = New System.Drawing.Size(350, 22)
        Me.txtRemark.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 117)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 14)
        Me.Label6.TabIndex = 65
        Me.Label6.Text = "Remarks"
        '
        'ddl_ApprovedBy
        '
        Me.ddl_ApprovedBy.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ApprovedBy.ArrowColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.BindedControl = CType(resources.GetObject("ddl_ApprovedBy.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ApprovedBy.BorderStyle = CustomComboBox.TipiBordi.UniqueBorderColor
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
        Me.ddl_ApprovedBy.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDownList
        Me.ddl_ApprovedBy.DropDownWidth = 141
        Me.ddl_ApprovedBy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_ApprovedBy.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ApprovedBy.GridLineHorizontal = False
        Me.ddl_ApprovedBy.GridLineVertical = False
        Me.ddl_ApprovedBy.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ApprovedBy.HighlightBorderOnMouseEvents = True
        Me.ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.IsNotCasCaricamento
        Me.ddl_ApprovedBy.Location = New System.Drawing.Point(122, 92)
        Me.ddl_ApprovedBy.ManagingFastMouseMoving = True
        Me.ddl_ApprovedBy.ManagingFastMouseMovingInterval = 30
        Me.ddl_ApprovedBy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_ApprovedBy.Name = "ddl_ApprovedBy"
        Me.ddl_ApprovedBy.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.SelectedItem = Nothing
        Me.ddl_ApprovedBy.SelectedValue = Nothing
        Me.ddl_ApprovedBy.Size = New System.Drawing.Size(350, 23)
        Me.ddl_ApprovedBy.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 14)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "Approved By"
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "MMM/yyyy"
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(122, 40)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(103, 22)
        Me.dtpFrom.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 14)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Encashment Date"
        '
        'ddl_Year
        '
        Me.ddl_Year.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Year.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Year.BindedControl = CType(resources.GetObject("ddl_Year.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Year.BorderStyle = CustomComboBox.TipiBordi.UniqueBorderColor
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
        Me.ddl_Year.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Year.DropDownWidth = 141
        Me.ddl_Year.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Year.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Year.GridLineHorizontal = False
        Me.ddl_Year.GridLineVertical = False
        Me.ddl_Year.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Year.HighlightBorderOnMouseEvents = True
        Me.ddl_Year.LoadingType = CustomComboBox.CaricamentoCombo.IsNotCasCaricamento
        Me.ddl_Year.Location = New System.Drawing.Point(56, 152)
        Me.ddl_Year.ManagingFastMouseMoving = True
        Me.ddl_Year.ManagingFastMouseMovingInterval = 30
        Me.ddl_Year.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Year.Name = "ddl_Year"
        Me.ddl_Year.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Year.SelectedItem = Nothing
        Me.ddl_Year.SelectedValue = Nothing
        Me.ddl_Year.Size = New System.Drawing.Size(97, 23)
        Me.ddl_Year.TabIndex = 4
        '
        'ddl_month
        '
        Me.ddl_month.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_month.ArrowColor = System.Drawing.Color.Black
        Me.ddl_month.BindedControl = CType(resources.GetObject("ddl_month.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_month.BorderStyle = CustomComboBox.TipiBordi.UniqueBorderColor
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
        Me.ddl_month.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_month.DropDownWidth = 141
        Me.ddl_month.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_month.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_month.GridLineHorizontal = False
        Me.ddl_month.GridLineVertical = False
        Me.ddl_month.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_month.HighlightBorderOnMouseEvents = True
        Me.ddl_month.LoadingType = CustomComboBox.CaricamentoCombo.IsNotCasCaricamento
        Me.ddl_month.Location = New System.Drawing.Point(244, 152)
        Me.ddl_month.ManagingFastMouseMoving = True
        Me.ddl_month.ManagingFastMouseMovingInterval = 30
        Me.ddl_month.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_month.Name = "ddl_month"
        Me.ddl_month.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_month.SelectedItem = Nothing
        Me.ddl_month.SelectedValue = Nothing
        Me.ddl_month.Size = New System.Drawing.Size(97, 23)
        Me.ddl_month.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(17, 156)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 14)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "Year"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(197, 156)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 14)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "Month"
        '
        'dgv_CoffEncash
        '
        Me.dgv_CoffEncash.AllowUserToAddRows = False
        Me.dgv_CoffEncash.AllowUserToDeleteRows = False
        Me.dgv_CoffEncash.AllowUserToResizeRows = False
        Me.dgv_CoffEncash.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_CoffEncash.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgv_CoffEncash.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgv_CoffEncash.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgv_CoffEncash.CellForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_CoffEncash.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_CoffEncash.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_CoffEncash.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_CoffEncash.GridDateFormat = Nothing
        Me.dgv_CoffEncash.Location = New System.Drawing.Point(3, 186)
        Me.dgv_CoffEncash.MultiSelect = False
        Me.dgv_CoffEncash.Name = "dgv_CoffEncash"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_CoffEncash.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_CoffEncash.RowHeadersVisible = False
        Me.dgv_CoffEncash.Size = New System.Drawing.Size(947, 210)
        Me.dgv_CoffEncash.TabIndex = 6
        '
        'dgv_CompoffBal
        '
        Me.dgv_CompoffBal.AllowUserToAddRows = False
        Me.dgv_CompoffBal.AllowUserToDeleteRows = False
        Me.dgv_CompoffBal.AllowUserToResizeRows = False
        Me.dgv_CompoffBal.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_CompoffBal.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgv_CompoffBal.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgv_CompoffBal.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgv_CompoffBal.CellForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_CompoffBal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_CompoffBal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_CompoffBal.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgv_CompoffBal.GridDateFormat = Nothing
        Me.dgv_CompoffBal.Location = New System.Drawing.Point(482, 45)
        Me.dgv_CompoffBal.MultiSelect = False
        Me.dgv_CompoffBal.Name = "dgv_CompoffBal"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_CompoffBal.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_CompoffBal.RowHeadersVisible = False
        Me.dgv_CompoffBal.Size = New System.Drawing.Size(468, 140)
        Me.dgv_CompoffBal.TabIndex = 7
        '
        'CMS_CoffEncash
        '
        Me.CMS_CoffEncash.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.CMS_CoffEncash.Name = "ContextMenuStrip1"
        Me.CMS_CoffEncash.Size = New System.Drawing.Size(106, 26)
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
        'frm_CoffEncash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 399)
        Me.Controls.Add(Me.dgv_CompoffBal)
        Me.Controls.Add(Me.dgv_CoffEncash)
        Me.Controls.Add(Me.lb_leaveEncash)
        Me.Controls.Add(Me.txt_CoffEncash)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ddl_ApprovedBy)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ddl_Year)
        Me.Controls.Add(Me.ddl_month)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.pnl_Header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_CoffEncash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_CoffEncash"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_CoffEncash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_CompoffBal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_CoffEncash.ResumeLayout(False)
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
    Friend WithEvents lb_leaveEncash As System.Windows.Forms.Label
    Friend WithEvents txt_CoffEncash As CustomTextBox.CustomTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRemark As CustomTextBox.CustomTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ddl_ApprovedBy As CustomComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddl_Year As CustomComboBox
    Friend WithEvents ddl_month As CustomComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dgv_CoffEncash As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_CompoffBal As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents CMS_CoffEncash As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
End Class
