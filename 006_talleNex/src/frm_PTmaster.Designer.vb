<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PTmaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PTmaster))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_ptname = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_ptname = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtp_AddDedMonth = New CustomDateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnl_Formula = New System.Windows.Forms.Panel()
        Me.dgv_Allowance = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.ddl_AddDedType = New CustomComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btn_SelectAllowance = New System.Windows.Forms.Button()
        Me.txt_formula = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_formula = New System.Windows.Forms.Label()
        Me.ddl_state = New CustomComboBox()
        Me.lbl_state = New System.Windows.Forms.Label()
        Me.ddl_saltaxslab = New CustomComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddl_xmpt = New CustomComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_ApplDate = New System.Windows.Forms.Label()
        Me.dpl_ApplDate = New CustomDateTimePicker()
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_remarks = New System.Windows.Forms.Label()
        Me.chk_isactive = New System.Windows.Forms.CheckBox()
        Me.txt_regno = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_regno = New System.Windows.Forms.Label()
        Me.ddl_dedpton = New CustomComboBox()
        Me.lbl_dedtype = New System.Windows.Forms.Label()
        Me.ddl_Ded_Type = New CustomComboBox()
        Me.ddl_Calc_Mode = New CustomComboBox()
        Me.lbl_Calc_Type = New System.Windows.Forms.Label()
        Me.lbl_Calc_Mode = New System.Windows.Forms.Label()
        Me.grpbox_slab = New System.Windows.Forms.GroupBox()
        Me.btn_addrange = New System.Windows.Forms.Button()
        Me.lbl_add_ded = New System.Windows.Forms.Label()
        Me.lbl_dedrate = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_addded = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_dedrate = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_maxsal = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_minsal = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_SalRange = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cms_deleterow = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_MaxPTAmt = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnl_Formula.SuspendLayout()
        CType(Me.dgv_Allowance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpbox_slab.SuspendLayout()
        CType(Me.dgv_SalRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_deleterow.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(813, 34)
        Me.pnl_Header.TabIndex = 2
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(729, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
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
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(647, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(55, 19)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Master"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(88, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 156
        Me.Label9.Text = "*"
        '
        'txt_ptname
        '
        Me.txt_ptname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_DEFAULT
        Me.txt_ptname.CustomInputTypeString = Nothing
        Me.txt_ptname.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_ptname.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_ptname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ptname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ANY
        Me.txt_ptname.IsValidated = False
        Me.txt_ptname.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ptname.Location = New System.Drawing.Point(105, 17)
        Me.txt_ptname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ptname.MandatoryField = False
        Me.txt_ptname.MaxLength = 50
        Me.txt_ptname.Name = "txt_ptname"
        Me.txt_ptname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
        Me.txt_ptname.RegularExpression = Nothing
        Me.txt_ptname.RegularExpressionErrorMessage = Nothing
        Me.txt_ptname.ShowMessage = True
        Me.txt_ptname.Size = New System.Drawing.Size(150, 22)
        Me.txt_ptname.TabIndex = 0
        '
        'lbl_ptname
        '
        Me.lbl_ptname.AutoSize = True
        Me.lbl_ptname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ptname.Location = New System.Drawing.Point(6, 21)
        Me.lbl_ptname.Name = "lbl_ptname"
        Me.lbl_ptname.Size = New System.Drawing.Size(38, 14)
        Me.lbl_ptname.TabIndex = 155
        Me.lbl_ptname.Text = "Name"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_MaxPTAmt)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dtp_AddDedMonth)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.pnl_Formula)
        Me.GroupBox1.Controls.Add(Me.ddl_AddDedType)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.btn_SelectAllowance)
        Me.GroupBox1.Controls.Add(Me.txt_formula)
        Me.GroupBox1.Controls.Add(Me.lbl_formula)
        Me.GroupBox1.Controls.Add(Me.ddl_state)
        Me.GroupBox1.Controls.Add(Me.lbl_state)
        Me.GroupBox1.Controls.Add(Me.ddl_saltaxslab)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ddl_xmpt)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lbl_ApplDate)
        Me.GroupBox1.Controls.Add(Me.dpl_ApplDate)
        Me.GroupBox1.Controls.Add(Me.txt_remarks)
        Me.GroupBox1.Controls.Add(Me.lbl_remarks)
        Me.GroupBox1.Controls.Add(Me.chk_isactive)
        Me.GroupBox1.Controls.Add(Me.txt_regno)
        Me.GroupBox1.Controls.Add(Me.lbl_regno)
        Me.GroupBox1.Controls.Add(Me.ddl_dedpton)
        Me.GroupBox1.Controls.Add(Me.lbl_dedtype)
        Me.GroupBox1.Controls.Add(Me.ddl_Ded_Type)
        Me.GroupBox1.Controls.Add(Me.ddl_Calc_Mode)
        Me.GroupBox1.Controls.Add(Me.lbl_Calc_Type)
        Me.GroupBox1.Controls.Add(Me.lbl_Calc_Mode)
        Me.GroupBox1.Controls.Add(Me.txt_ptname)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lbl_ptname)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(796, 220)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'dtp_AddDedMonth
        '
        Me.dtp_AddDedMonth.CustomFormat = "MMMM"
        Me.dtp_AddDedMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_AddDedMonth.Location = New System.Drawing.Point(390, 172)
        Me.dtp_AddDedMonth.Name = "dtp_AddDedMonth"
        Me.dtp_AddDedMonth.ShowUpDown = True
        Me.dtp_AddDedMonth.Size = New System.Drawing.Size(85, 22)
        Me.dtp_AddDedMonth.TabIndex = 12
        Me.dtp_AddDedMonth.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label5
        '
        Me.Label5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(272, 177)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 14)
        Me.Label5.TabIndex = 201
        Me.Label5.Text = "Add Ded Month"
        '
        'pnl_Formula
        '
        Me.pnl_Formula.AutoSize = True
        Me.pnl_Formula.BackColor = System.Drawing.Color.Khaki
        Me.pnl_Formula.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Formula.Controls.Add(Me.dgv_Allowance)
        Me.pnl_Formula.Controls.Add(Me.btn_ok)
        Me.pnl_Formula.Location = New System.Drawing.Point(527, 93)
        Me.pnl_Formula.Name = "pnl_Formula"
        Me.pnl_Formula.Size = New System.Drawing.Size(63, 36)
        Me.pnl_Formula.TabIndex = 200
        Me.pnl_Formula.Visible = False
        '
        'dgv_Allowance
        '
        Me.dgv_Allowance.AllowUserToAddRows = False
        Me.dgv_Allowance.AllowUserToDeleteRows = False
        Me.dgv_Allowance.AllowUserToResizeRows = False
        Me.dgv_Allowance.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_Allowance.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv_Allowance.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgv_Allowance.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Allowance.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Allowance.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Allowance.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Allowance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Allowance.GridDateFormat = Nothing
        Me.dgv_Allowance.Location = New System.Drawing.Point(0, -1)
        Me.dgv_Allowance.Name = "dgv_Allowance"
        Me.dgv_Allowance.RowHeadersVisible = False
        Me.dgv_Allowance.Size = New System.Drawing.Size(63, 10)
        Me.dgv_Allowance.TabIndex = 114
        '
        'btn_ok
        '
        Me.btn_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ok.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ok.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btn_ok.Image = CType(resources.GetObject("btn_ok.Image"), System.Drawing.Image)
        Me.btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ok.Location = New System.Drawing.Point(0, 9)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(60, 26)
        Me.btn_ok.TabIndex = 114
        Me.btn_ok.Text = "&Ok"
        Me.btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ok.UseVisualStyleBackColor = False
        '
        'ddl_AddDedType
        '
        Me.ddl_AddDedType.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_AddDedType.ArrowColor = System.Drawing.Color.Black
        Me.ddl_AddDedType.BindedControl = Nothing
        Me.ddl_AddDedType.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_AddDedType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_AddDedType.ColumnNum = 1
        Me.ddl_AddDedType.ColumnWidth = "121"
        Me.ddl_AddDedType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_AddDedType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_AddDedType.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_AddDedType.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_AddDedType.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_AddDedType.DisplayMember = "Text"
        Me.ddl_AddDedType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_AddDedType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_AddDedType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_AddDedType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_AddDedType.DropDownStyle = CustomComboBox.CustomDropDownStyle.Dropdownlist
        Me.ddl_AddDedType.DropDownWidth = 150
        Me.ddl_AddDedType.Enabled = False
        Me.ddl_AddDedType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_AddDedType.GridLineHorizontal = False
        Me.ddl_AddDedType.GridLineVertical = False
        Me.ddl_AddDedType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_AddDedType.HighlightBorderOnMouseEvents = True
        Me.ddl_AddDedType.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
        Me.ddl_AddDedType.Location = New System.Drawing.Point(105, 120)
        Me.ddl_AddDedType.ManagingFastMouseMoving = True
        Me.ddl_AddDedType.ManagingFastMouseMovingInterval = 30
        Me.ddl_AddDedType.Name = "ddl_AddDedType"
        Me.ddl_AddDedType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_AddDedType.SelectedItem = Nothing
        Me.ddl_AddDedType.SelectedValue = Nothing
        Me.ddl_AddDedType.Size = New System.Drawing.Size(150, 23)
        Me.ddl_AddDedType.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 14)
        Me.Label6.TabIndex = 199
        Me.Label6.Text = "Add Ded Type"
        '
        'btn_SelectAllowance
        '
        Me.btn_SelectAllowance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SelectAllowance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SelectAllowance.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SelectAllowance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SelectAllowance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SelectAllowance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SelectAllowance.ForeColor = System.Drawing.Color.White
        Me.btn_SelectAllowance.Location = New System.Drawing.Point(752, 44)
        Me.btn_SelectAllowance.Name = "btn_SelectAllowance"
        Me.btn_SelectAllowance.Size = New System.Drawing.Size(32, 40)
        Me.btn_SelectAllowance.TabIndex = 7
        Me.btn_SelectAllowance.Text = "+"
        Me.btn_SelectAllowance.UseVisualStyleBackColor = False
        '
        'txt_formula
        '
        Me.txt_formula.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_DEFAULT
        Me.txt_formula.CustomInputTypeString = Nothing
        Me.txt_formula.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_formula.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_formula.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_formula.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ANY
        Me.txt_formula.IsValidated = False
        Me.txt_formula.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_formula.Location = New System.Drawing.Point(390, 44)
        Me.txt_formula.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_formula.MandatoryField = False
        Me.txt_formula.MaxLength = 100
        Me.txt_formula.Multiline = True
        Me.txt_formula.Name = "txt_formula"
        Me.txt_formula.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
        Me.txt_formula.ReadOnly = True
        Me.txt_formula.RegularExpression = Nothing
        Me.txt_formula.RegularExpressionErrorMessage = Nothing
        Me.txt_formula.ShowMessage = True
        Me.txt_formula.Size = New System.Drawing.Size(361, 43)
        Me.txt_formula.TabIndex = 6
        '
        'lbl_formula
        '
        Me.lbl_formula.AutoSize = True
        Me.lbl_formula.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_formula.Location = New System.Drawing.Point(271, 47)
        Me.lbl_formula.Name = "lbl_formula"
        Me.lbl_formula.Size = New System.Drawing.Size(49, 14)
        Me.lbl_formula.TabIndex = 195
        Me.lbl_formula.Text = "Formula"
        '
        'ddl_state
        '
        Me.ddl_state.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_state.ArrowColor = System.Drawing.Color.Black
        Me.ddl_state.BindedControl = Nothing
        Me.ddl_state.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_state.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_state.ColumnNum = 1
        Me.ddl_state.ColumnWidth = "121"
        Me.ddl_state.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_state.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_state.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_state.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_state.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_state.DisplayMember = "Text"
        Me.ddl_state.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_state.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_state.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_state.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_state.DropDownStyle = CustomComboBox.CustomDropDownStyle.Dropdownlist
        Me.ddl_state.DropDownWidth = 66
        Me.ddl_state.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_state.GridLineHorizontal = False
        Me.ddl_state.GridLineVertical = False
        Me.ddl_state.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_state.HighlightBorderOnMouseEvents = True
        Me.ddl_state.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
        Me.ddl_state.Location = New System.Drawing.Point(390, 147)
        Me.ddl_state.ManagingFastMouseMoving = True
        Me.ddl_state.ManagingFastMouseMovingInterval = 30
        Me.ddl_state.Name = "ddl_state"
        Me.ddl_state.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_state.SelectedItem = Nothing
        Me.ddl_state.SelectedValue = Nothing
        Me.ddl_state.Size = New System.Drawing.Size(248, 23)
        Me.ddl_state.TabIndex = 10
        '
        'lbl_state
        '
        Me.lbl_state.AutoSize = True
        Me.lbl_state.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_state.Location = New System.Drawing.Point(272, 151)
        Me.lbl_state.Name = "lbl_state"
        Me.lbl_state.Size = New System.Drawing.Size(37, 14)
        Me.lbl_state.TabIndex = 193
        Me.lbl_state.Text = "State"
        '
        'ddl_saltaxslab
        '
        Me.ddl_saltaxslab.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_saltaxslab.ArrowColor = System.Drawing.Color.Black
        Me.ddl_saltaxslab.BindedControl = Nothing
        Me.ddl_saltaxslab.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_saltaxslab.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_saltaxslab.ColumnNum = 1
        Me.ddl_saltaxslab.ColumnWidth = "121"
        Me.ddl_saltaxslab.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_saltaxslab.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_saltaxslab.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_saltaxslab.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_saltaxslab.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_saltaxslab.DisplayMember = "Text"
        Me.ddl_saltaxslab.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_saltaxslab.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_saltaxslab.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_saltaxslab.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_saltaxslab.DropDownStyle = CustomComboBox.CustomDropDownStyle.Dropdownlist
        Me.ddl_saltaxslab.DropDownWidth = 150
        Me.ddl_saltaxslab.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_saltaxslab.GridLineHorizontal = False
        Me.ddl_saltaxslab.GridLineVertical = False
        Me.ddl_saltaxslab.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_saltaxslab.HighlightBorderOnMouseEvents = True
        Me.ddl_saltaxslab.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
        Me.ddl_saltaxslab.Location = New System.Drawing.Point(104, 146)
        Me.ddl_saltaxslab.ManagingFastMouseMoving = True
        Me.ddl_saltaxslab.ManagingFastMouseMovingInterval = 30
        Me.ddl_saltaxslab.Name = "ddl_saltaxslab"
        Me.ddl_saltaxslab.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_saltaxslab.SelectedItem = Nothing
        Me.ddl_saltaxslab.SelectedValue = Nothing
        Me.ddl_saltaxslab.Size = New System.Drawing.Size(150, 23)
        Me.ddl_saltaxslab.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 151)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 14)
        Me.Label2.TabIndex = 191
        Me.Label2.Text = "Salary Tax Slab"
        '
        'ddl_xmpt
        '
        Me.ddl_xmpt.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_xmpt.ArrowColor = System.Drawing.Color.Black
        Me.ddl_xmpt.BindedControl = Nothing
        Me.ddl_xmpt.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_xmpt.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_xmpt.ColumnNum = 1
        Me.ddl_xmpt.ColumnWidth = "121"
        Me.ddl_xmpt.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_xmpt.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_xmpt.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_xmpt.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_xmpt.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_xmpt.DisplayMember = "Text"
        Me.ddl_xmpt.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_xmpt.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_xmpt.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_xmpt.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_xmpt.DropDownStyle = CustomComboBox.CustomDropDownStyle.Dropdownlist
        Me.ddl_xmpt.DropDownWidth = 66
        Me.ddl_xmpt.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_xmpt.GridLineHorizontal = False
        Me.ddl_xmpt.GridLineVertical = False
        Me.ddl_xmpt.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_xmpt.HighlightBorderOnMouseEvents = True
        Me.ddl_xmpt.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
        Me.ddl_xmpt.Location = New System.Drawing.Point(390, 120)
        Me.ddl_xmpt.ManagingFastMouseMoving = True
        Me.ddl_xmpt.ManagingFastMouseMovingInterval = 30
        Me.ddl_xmpt.Name = "ddl_xmpt"
        Me.ddl_xmpt.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_xmpt.SelectedItem = Nothing
        Me.ddl_xmpt.SelectedValue = Nothing
        Me.ddl_xmpt.Size = New System.Drawing.Size(66, 23)
        Me.ddl_xmpt.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(272, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 14)
        Me.Label1.TabIndex = 189
        Me.Label1.Text = "Exempt for Disabled"
        '
        'lbl_ApplDate
        '
        Me.lbl_ApplDate.AutoSize = True
        Me.lbl_ApplDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ApplDate.Location = New System.Drawing.Point(271, 100)
        Me.lbl_ApplDate.Name = "lbl_ApplDate"
        Me.lbl_ApplDate.Size = New System.Drawing.Size(100, 14)
        Me.lbl_ApplDate.TabIndex = 187
        Me.lbl_ApplDate.Text = "Applicable Month"
        '
        'dpl_ApplDate
        '
        Me.dpl_ApplDate.CustomFormat = "MMM/yyyy"
        Me.dpl_ApplDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpl_ApplDate.Location = New System.Drawing.Point(390, 94)
        Me.dpl_ApplDate.Name = "dpl_ApplDate"
        Me.dpl_ApplDate.Size = New System.Drawing.Size(106, 22)
        Me.dpl_ApplDate.TabIndex = 8
        Me.dpl_ApplDate.Value = New Date(2015, 2, 1, 0, 0, 0, 0)
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_DEFAULT
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ANY
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(104, 172)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(150, 22)
        Me.txt_remarks.TabIndex = 11
        '
        'lbl_remarks
        '
        Me.lbl_remarks.AutoSize = True
        Me.lbl_remarks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_remarks.Location = New System.Drawing.Point(5, 177)
        Me.lbl_remarks.Name = "lbl_remarks"
        Me.lbl_remarks.Size = New System.Drawing.Size(52, 14)
        Me.lbl_remarks.TabIndex = 184
        Me.lbl_remarks.Text = "Remarks"
        '
        'chk_isactive
        '
        Me.chk_isactive.AutoSize = True
        Me.chk_isactive.Checked = True
        Me.chk_isactive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_isactive.Location = New System.Drawing.Point(665, 176)
        Me.chk_isactive.Name = "chk_isactive"
        Me.chk_isactive.Size = New System.Drawing.Size(73, 18)
        Me.chk_isactive.TabIndex = 14
        Me.chk_isactive.Text = "Is Active"
        Me.chk_isactive.UseVisualStyleBackColor = True
        '
        'txt_regno
        '
        Me.txt_regno.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_DEFAULT
        Me.txt_regno.CustomInputTypeString = Nothing
        Me.txt_regno.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_regno.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_regno.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_regno.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ANY
        Me.txt_regno.IsValidated = False
        Me.txt_regno.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_regno.Location = New System.Drawing.Point(390, 18)
        Me.txt_regno.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_regno.MandatoryField = False
        Me.txt_regno.MaxLength = 30
        Me.txt_regno.Name = "txt_regno"
        Me.txt_regno.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
        Me.txt_regno.RegularExpression = Nothing
        Me.txt_regno.RegularExpressionErrorMessage = Nothing
        Me.txt_regno.ShowMessage = True
        Me.txt_regno.Size = New System.Drawing.Size(150, 22)
        Me.txt_regno.TabIndex = 6
        '
        'lbl_regno
        '
        Me.lbl_regno.AutoSize = True
        Me.lbl_regno.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_regno.Location = New System.Drawing.Point(270, 21)
        Me.lbl_regno.Name = "lbl_regno"
        Me.lbl_regno.Size = New System.Drawing.Size(94, 14)
        Me.lbl_regno.TabIndex = 163
        Me.lbl_regno.Text = "Registration No."
        '
        'ddl_dedpton
        '
        Me.ddl_dedpton.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_dedpton.ArrowColor = System.Drawing.Color.Black
        Me.ddl_dedpton.BindedControl = Nothing
        Me.ddl_dedpton.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_dedpton.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_dedpton.ColumnNum = 1
        Me.ddl_dedpton.ColumnWidth = "121"
        Me.ddl_dedpton.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_dedpton.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_dedpton.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_dedpton.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_dedpton.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_dedpton.DisplayMember = "Text"
        Me.ddl_dedpton.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_dedpton.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_dedpton.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_dedpton.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_dedpton.DropDownStyle = CustomComboBox.CustomDropDownStyle.Dropdownlist
        Me.ddl_dedpton.DropDownWidth = 66
        Me.ddl_dedpton.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_dedpton.GridLineHorizontal = False
        Me.ddl_dedpton.GridLineVertical = False
        Me.ddl_dedpton.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_dedpton.HighlightBorderOnMouseEvents = True
        Me.ddl_dedpton.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
        Me.ddl_dedpton.Location = New System.Drawing.Point(105, 42)
        Me.ddl_dedpton.ManagingFastMouseMoving = True
        Me.ddl_dedpton.ManagingFastMouseMovingInterval = 30
        Me.ddl_dedpton.Name = "ddl_dedpton"
        Me.ddl_dedpton.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_dedpton.SelectedItem = Nothing
        Me.ddl_dedpton.SelectedValue = Nothing
        Me.ddl_dedpton.Size = New System.Drawing.Size(149, 23)
        Me.ddl_dedpton.TabIndex = 1
        '
        'lbl_dedtype
        '
        Me.lbl_dedtype.AutoSize = True
        Me.lbl_dedtype.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_dedtype.Location = New System.Drawing.Point(6, 47)
        Me.lbl_dedtype.Name = "lbl_dedtype"
        Me.lbl_dedtype.Size = New System.Drawing.Size(86, 14)
        Me.lbl_dedtype.TabIndex = 162
        Me.lbl_dedtype.Text = "Deduct PT On"
        '
        'ddl_Ded_Type
        '
        Me.ddl_Ded_Type.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Ded_Type.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Ded_Type.BindedControl = Nothing
        Me.ddl_Ded_Type.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Ded_Type.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Ded_Type.ColumnNum = 1
        Me.ddl_Ded_Type.ColumnWidth = "121"
        Me.ddl_Ded_Type.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Ded_Type.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Ded_Type.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Ded_Type.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Ded_Type.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Ded_Type.DisplayMember = "Text"
        Me.ddl_Ded_Type.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Ded_Type.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Ded_Type.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Ded_Type.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Ded_Type.DropDownStyle = CustomComboBox.CustomDropDownStyle.Dropdownlist
        Me.ddl_Ded_Type.DropDownWidth = 150
        Me.ddl_Ded_Type.Enabled = False
        Me.ddl_Ded_Type.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Ded_Type.GridLineHorizontal = False
        Me.ddl_Ded_Type.GridLineVertical = False
        Me.ddl_Ded_Type.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Ded_Type.HighlightBorderOnMouseEvents = True
        Me.ddl_Ded_Type.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
        Me.ddl_Ded_Type.Location = New System.Drawing.Point(105, 94)
        Me.ddl_Ded_Type.ManagingFastMouseMoving = True
        Me.ddl_Ded_Type.ManagingFastMouseMovingInterval = 30
        Me.ddl_Ded_Type.Name = "ddl_Ded_Type"
        Me.ddl_Ded_Type.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Ded_Type.SelectedItem = Nothing
        Me.ddl_Ded_Type.SelectedValue = Nothing
        Me.ddl_Ded_Type.Size = New System.Drawing.Size(150, 23)
        Me.ddl_Ded_Type.TabIndex = 3
        '
        'ddl_Calc_Mode
        '
        Me.ddl_Calc_Mode.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Calc_Mode.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Calc_Mode.BindedControl = Nothing
        Me.ddl_Calc_Mode.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Calc_Mode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Calc_Mode.ColumnNum = 1
        Me.ddl_Calc_Mode.ColumnWidth = "121"
        Me.ddl_Calc_Mode.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Calc_Mode.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Calc_Mode.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Calc_Mode.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Calc_Mode.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Calc_Mode.DisplayMember = "Text"
        Me.ddl_Calc_Mode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Calc_Mode.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Calc_Mode.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Calc_Mode.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Calc_Mode.DropDownStyle = CustomComboBox.CustomDropDownStyle.Dropdownlist
        Me.ddl_Calc_Mode.DropDownWidth = 150
        Me.ddl_Calc_Mode.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Calc_Mode.GridLineHorizontal = False
        Me.ddl_Calc_Mode.GridLineVertical = False
        Me.ddl_Calc_Mode.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Calc_Mode.HighlightBorderOnMouseEvents = True
        Me.ddl_Calc_Mode.LoadingType = CustomComboBox.CaricamentoCombo.PreCaricato
        Me.ddl_Calc_Mode.Location = New System.Drawing.Point(105, 68)
        Me.ddl_Calc_Mode.ManagingFastMouseMoving = True
        Me.ddl_Calc_Mode.ManagingFastMouseMovingInterval = 30
        Me.ddl_Calc_Mode.Name = "ddl_Calc_Mode"
        Me.ddl_Calc_Mode.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Calc_Mode.SelectedItem = Nothing
        Me.ddl_Calc_Mode.SelectedValue = Nothing
        Me.ddl_Calc_Mode.Size = New System.Drawing.Size(150, 23)
        Me.ddl_Calc_Mode.TabIndex = 2
        '
        'lbl_Calc_Type
        '
        Me.lbl_Calc_Type.AutoSize = True
        Me.lbl_Calc_Type.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Calc_Type.Location = New System.Drawing.Point(6, 99)
        Me.lbl_Calc_Type.Name = "lbl_Calc_Type"
        Me.lbl_Calc_Type.Size = New System.Drawing.Size(61, 14)
        Me.lbl_Calc_Type.TabIndex = 160
        Me.lbl_Calc_Type.Text = "Ded Type"
        '
        'lbl_Calc_Mode
        '
        Me.lbl_Calc_Mode.AutoSize = True
        Me.lbl_Calc_Mode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Calc_Mode.Location = New System.Drawing.Point(6, 73)
        Me.lbl_Calc_Mode.Name = "lbl_Calc_Mode"
        Me.lbl_Calc_Mode.Size = New System.Drawing.Size(98, 14)
        Me.lbl_Calc_Mode.TabIndex = 159
        Me.lbl_Calc_Mode.Text = "Calculation Mode"
        '
        'grpbox_slab
        '
        Me.grpbox_slab.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grpbox_slab.Controls.Add(Me.btn_addrange)
        Me.grpbox_slab.Controls.Add(Me.lbl_add_ded)
        Me.grpbox_slab.Controls.Add(Me.lbl_dedrate)
        Me.grpbox_slab.Controls.Add(Me.Label4)
        Me.grpbox_slab.Controls.Add(Me.Label3)
        Me.grpbox_slab.Controls.Add(Me.txt_addded)
        Me.grpbox_slab.Controls.Add(Me.txt_dedrate)
        Me.grpbox_slab.Controls.Add(Me.txt_maxsal)
        Me.grpbox_slab.Controls.Add(Me.txt_minsal)
        Me.grpbox_slab.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.grpbox_slab.Location = New System.Drawing.Point(9, 268)
        Me.grpbox_slab.Name = "grpbox_slab"
        Me.grpbox_slab.Size = New System.Drawing.Size(651, 56)
        Me.grpbox_slab.TabIndex = 1
        Me.grpbox_slab.TabStop = False
        Me.grpbox_slab.Text = "PT Slab Range"
        '
        'btn_addrange
        '
        Me.btn_addrange.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_addrange.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_addrange.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_addrange.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_addrange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_addrange.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_addrange.ForeColor = System.Drawing.Color.White
        Me.btn_addrange.Image = My.Resources.Resources.plus
        Me.btn_addrange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_addrange.Location = New System.Drawing.Point(571, 17)
        Me.btn_addrange.Name = "btn_addrange"
        Me.btn_addrange.Size = New System.Drawing.Size(58, 25)
        Me.btn_addrange.TabIndex = 4
        Me.btn_addrange.Text = "Add"
        Me.btn_addrange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_addrange.UseVisualStyleBackColor = False
        '
        'lbl_add_ded
        '
        Me.lbl_add_ded.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbl_add_ded.AutoSize = True
        Me.lbl_add_ded.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_add_ded.Location = New System.Drawing.Point(420, 23)
        Me.lbl_add_ded.Name = "lbl_add_ded"
        Me.lbl_add_ded.Size = New System.Drawing.Size(82, 14)
        Me.lbl_add_ded.TabIndex = 164
        Me.lbl_add_ded.Text = "Add Ded Amt"
        '
        'lbl_dedrate
        '
        Me.lbl_dedrate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbl_dedrate.AutoSize = True
        Me.lbl_dedrate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_dedrate.Location = New System.Drawing.Point(280, 23)
        Me.lbl_dedrate.Name = "lbl_dedrate"
        Me.lbl_dedrate.Size = New System.Drawing.Size(58, 14)
        Me.lbl_dedrate.TabIndex = 162
        Me.lbl_dedrate.Text = "Ded Rate"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(155, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 14)
        Me.Label4.TabIndex = 161
        Me.Label4.Text = "Max Sal"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 14)
        Me.Label3.TabIndex = 160
        Me.Label3.Text = "Min Sal"
        '
        'txt_addded
        '
        Me.txt_addded.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txt_addded.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_DEFAULT
        Me.txt_addded.CustomInputTypeString = Nothing
        Me.txt_addded.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_addded.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_addded.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_addded.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ANY
        Me.txt_addded.IsValidated = False
        Me.txt_addded.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_addded.Location = New System.Drawing.Point(506, 20)
        Me.txt_addded.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_addded.MandatoryField = False
        Me.txt_addded.MaxLength = 5
        Me.txt_addded.Name = "txt_addded"
        Me.txt_addded.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
        Me.txt_addded.RegularExpression = Nothing
        Me.txt_addded.RegularExpressionErrorMessage = Nothing
        Me.txt_addded.ShowMessage = True
        Me.txt_addded.Size = New System.Drawing.Size(58, 22)
        Me.txt_addded.TabIndex = 3
        '
        'txt_dedrate
        '
        Me.txt_dedrate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txt_dedrate.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_DEFAULT
        Me.txt_dedrate.CustomInputTypeString = Nothing
        Me.txt_dedrate.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_dedrate.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_dedrate.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_dedrate.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ANY
        Me.txt_dedrate.IsValidated = False
        Me.txt_dedrate.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_dedrate.Location = New System.Drawing.Point(341, 20)
        Me.txt_dedrate.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_dedrate.MandatoryField = False
        Me.txt_dedrate.MaxLength = 5
        Me.txt_dedrate.Name = "txt_dedrate"
        Me.txt_dedrate.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
        Me.txt_dedrate.RegularExpression = Nothing
        Me.txt_dedrate.RegularExpressionErrorMessage = Nothing
        Me.txt_dedrate.ShowMessage = True
        Me.txt_dedrate.Size = New System.Drawing.Size(58, 22)
        Me.txt_dedrate.TabIndex = 1
        '
        'txt_maxsal
        '
        Me.txt_maxsal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txt_maxsal.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_DEFAULT
        Me.txt_maxsal.CustomInputTypeString = Nothing
        Me.txt_maxsal.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_maxsal.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_maxsal.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_maxsal.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NUMERIC_ONLY
        Me.txt_maxsal.IsValidated = False
        Me.txt_maxsal.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_maxsal.Location = New System.Drawing.Point(205, 20)
        Me.txt_maxsal.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_maxsal.MandatoryField = False
        Me.txt_maxsal.MaxLength = 6
        Me.txt_maxsal.Name = "txt_maxsal"
        Me.txt_maxsal.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
        Me.txt_maxsal.RegularExpression = Nothing
        Me.txt_maxsal.RegularExpressionErrorMessage = Nothing
        Me.txt_maxsal.ShowMessage = True
        Me.txt_maxsal.Size = New System.Drawing.Size(58, 22)
        Me.txt_maxsal.TabIndex = 0
        '
        'txt_minsal
        '
        Me.txt_minsal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txt_minsal.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_DEFAULT
        Me.txt_minsal.CustomInputTypeString = Nothing
        Me.txt_minsal.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_minsal.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_minsal.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_minsal.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NUMERIC_ONLY
        Me.txt_minsal.IsValidated = False
        Me.txt_minsal.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_minsal.Location = New System.Drawing.Point(81, 20)
        Me.txt_minsal.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_minsal.MandatoryField = False
        Me.txt_minsal.MaxLength = 6
        Me.txt_minsal.Name = "txt_minsal"
        Me.txt_minsal.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
        Me.txt_minsal.ReadOnly = True
        Me.txt_minsal.RegularExpression = Nothing
        Me.txt_minsal.RegularExpressionErrorMessage = Nothing
        Me.txt_minsal.ShowMessage = True
        Me.txt_minsal.Size = New System.Drawing.Size(58, 22)
        Me.txt_minsal.TabIndex = 13
        '
        'dgv_SalRange
        '
        Me.dgv_SalRange.AllowUserToAddRows = False
        Me.dgv_SalRange.AllowUserToDeleteRows = False
        Me.dgv_SalRange.AllowUserToResizeRows = False
        Me.dgv_SalRange.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_SalRange.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_SalRange.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgv_SalRange.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_SalRange.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_SalRange.CellForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_SalRange.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_SalRange.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_SalRange.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_SalRange.GridDateFormat = Nothing
        Me.dgv_SalRange.Location = New System.Drawing.Point(9, 339)
        Me.dgv_SalRange.MultiSelect = False
        Me.dgv_SalRange.Name = "dgv_SalRange"
        Me.dgv_SalRange.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_SalRange.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv_SalRange.RowHeadersVisible = False
        Me.dgv_SalRange.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        Me.dgv_SalRange.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv_SalRange.Size = New System.Drawing.Size(796, 210)
        Me.dgv_SalRange.TabIndex = 2
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'cms_deleterow
        '
        Me.cms_deleterow.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteRowToolStripMenuItem})
        Me.cms_deleterow.Name = "cms_deleterow"
        Me.cms_deleterow.Size = New System.Drawing.Size(134, 26)
        '
        'DeleteRowToolStripMenuItem
        '
        Me.DeleteRowToolStripMenuItem.Image = My.Resources.Resources.cross_script
        Me.DeleteRowToolStripMenuItem.Name = "DeleteRowToolStripMenuItem"
        Me.DeleteRowToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.DeleteRowToolStripMenuItem.Text = "Delete Row"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(489, 177)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 14)
        Me.Label7.TabIndex = 202
        Me.Label7.Text = "Max Yearly Ded."
        '
        'txt_MaxPTAmt
        '
        Me.txt_MaxPTAmt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txt_MaxPTAmt.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_DEFAULT
        Me.txt_MaxPTAmt.CustomInputTypeString = Nothing
        Me.txt_MaxPTAmt.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_MaxPTAmt.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_MaxPTAmt.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MaxPTAmt.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NATURALNUMBER_ONLY
        Me.txt_MaxPTAmt.IsValidated = False
        Me.txt_MaxPTAmt.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MaxPTAmt.Location = New System.Drawing.Point(580, 172)
        Me.txt_MaxPTAmt.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MaxPTAmt.MandatoryField = False
        Me.txt_MaxPTAmt.MaxLength = 4
        Me.txt_MaxPTAmt.Name = "txt_MaxPTAmt"
        Me.txt_MaxPTAmt.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
        Me.txt_MaxPTAmt.RegularExpression = Nothing
        Me.txt_MaxPTAmt.RegularExpressionErrorMessage = Nothing
        Me.txt_MaxPTAmt.ShowMessage = False
        Me.txt_MaxPTAmt.Size = New System.Drawing.Size(58, 22)
        Me.txt_MaxPTAmt.TabIndex = 13
        '
        'frm_PTmaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 561)
        Me.Controls.Add(Me.grpbox_slab)
        Me.Controls.Add(Me.dgv_SalRange)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnl_Header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_PTmaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_PTmaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnl_Formula.ResumeLayout(False)
        CType(Me.dgv_Allowance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpbox_slab.ResumeLayout(False)
        Me.grpbox_slab.PerformLayout()
        CType(Me.dgv_SalRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_deleterow.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_ptname As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_ptname As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ddl_Ded_Type As CustomComboBox
    Friend WithEvents ddl_Calc_Mode As CustomComboBox
    Friend WithEvents lbl_Calc_Type As System.Windows.Forms.Label
    Friend WithEvents lbl_Calc_Mode As System.Windows.Forms.Label
    Friend WithEvents ddl_dedpton As CustomComboBox
    Friend WithEvents lbl_dedtype As System.Windows.Forms.Label
    Friend WithEvents txt_regno As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_regno As System.Windows.Forms.Label
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_remarks As System.Windows.Forms.Label
    Friend WithEvents chk_isactive As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ApplDate As System.Windows.Forms.Label
    Friend WithEvents dpl_ApplDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ddl_saltaxslab As CustomComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_state As System.Windows.Forms.Label
    Friend WithEvents grpbox_slab As System.Windows.Forms.GroupBox
    Friend WithEvents btn_SelectAllowance As System.Windows.Forms.Button
    Friend WithEvents txt_formula As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_formula As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_addded As CustomTextBox.CustomTextBox
    Friend WithEvents txt_dedrate As CustomTextBox.CustomTextBox
    Friend WithEvents txt_maxsal As CustomTextBox.CustomTextBox
    Friend WithEvents txt_minsal As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_dedrate As System.Windows.Forms.Label
    Friend WithEvents btn_addrange As System.Windows.Forms.Button
    Friend WithEvents lbl_add_ded As System.Windows.Forms.Label
    Friend WithEvents dgv_SalRange As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents cms_deleterow As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ddl_AddDedType As CustomComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ddl_state As CustomComboBox
    Friend WithEvents ddl_xmpt As CustomComboBox
    Friend WithEvents pnl_Formula As System.Windows.Forms.Panel
    Friend WithEvents dgv_Allowance As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtp_AddDedMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_MaxPTAmt As CustomTextBox.CustomTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
