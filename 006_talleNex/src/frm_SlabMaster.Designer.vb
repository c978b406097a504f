<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SlabMaster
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
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_SlabName = New CustomTextBox.CustomTextBox(Me.components)
        Me.grp_SalaryRange = New System.Windows.Forms.GroupBox()
        Me.btn_Add = New System.Windows.Forms.Button()
        Me.dgvSalRange = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.txt_Per_Amount = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_PerAmt = New System.Windows.Forms.Label()
        Me.lbl_Deduction = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_Ded_Amount = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_MaxSalary = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_MinSalary = New CustomTextBox.CustomTextBox(Me.components)
        Me.grp_SlabeDetails = New System.Windows.Forms.GroupBox()
        Me.chk_IsActive = New System.Windows.Forms.CheckBox()
        Me.ddl_DedType = New CustomComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btn_SelectAllowance = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_Remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_CalType = New CustomComboBox()
        Me.ddl_CalMode = New CustomComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtp_ApplicableDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_SlabFormula = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_MaxAmount = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnl_Formula = New System.Windows.Forms.Panel()
        Me.dgv_Allowance = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_Ok = New System.Windows.Forms.Button()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.CMS_SlabMaster = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteAltDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl_Header.SuspendLayout()
        Me.grp_SalaryRange.SuspendLayout()
        CType(Me.dgvSalRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_SlabeDetails.SuspendLayout()
        Me.pnl_Formula.SuspendLayout()
        CType(Me.dgv_Allowance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_SlabMaster.SuspendLayout()
        Me.SuspendLayout()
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
        Me.pnl_Header.Size = New System.Drawing.Size(609, 34)
        Me.pnl_Header.TabIndex = 2
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(90, 19)
        Me.lbl_Header.TabIndex = 53
        Me.lbl_Header.Text = "Slab Master"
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
        Me.btn_Exit.Location = New System.Drawing.Point(526, 1)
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
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(444, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 14)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Slab Name"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(105, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 14)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "*"
        '
        'txt_SlabName
        '
        Me.txt_SlabName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_SlabName.CustomInputTypeString = Nothing
        Me.txt_SlabName.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SlabName.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SlabName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SlabName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Custom
        Me.txt_SlabName.IsValidated = False
        Me.txt_SlabName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SlabName.Location = New System.Drawing.Point(119, 21)
        Me.txt_SlabName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SlabName.MandatoryField = False
        Me.txt_SlabName.MaxLength = 30
        Me.txt_SlabName.Name = "txt_SlabName"
        Me.txt_SlabName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_SlabName.RegularExpression = Nothing
        Me.txt_SlabName.RegularExpressionErrorMessage = Nothing
        Me.txt_SlabName.ShowMessage = True
        Me.txt_SlabName.Size = New System.Drawing.Size(150, 22)
        Me.txt_SlabName.TabIndex = 0
        '
        'grp_SalaryRange
        '
        Me.grp_SalaryRange.Controls.Add(Me.btn_Add)
        Me.grp_SalaryRange.Controls.Add(Me.dgvSalRange)
        Me.grp_SalaryRange.Controls.Add(Me.txt_Per_Amount)
        Me.grp_SalaryRange.Controls.Add(Me.lbl_PerAmt)
        Me.grp_SalaryRange.Controls.Add(Me.lbl_Deduction)
        Me.grp_SalaryRange.Controls.Add(Me.Label2)
        Me.grp_SalaryRange.Controls.Add(Me.txt_Ded_Amount)
        Me.grp_SalaryRange.Controls.Add(Me.txt_MaxSalary)
        Me.grp_SalaryRange.Controls.Add(Me.Label4)
        Me.grp_SalaryRange.Controls.Add(Me.txt_MinSalary)
        Me.grp_SalaryRange.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.grp_SalaryRange.Location = New System.Drawing.Point(6, 228)
        Me.grp_SalaryRange.Name = "grp_SalaryRange"
        Me.grp_SalaryRange.Size = New System.Drawing.Size(597, 199)
        Me.grp_SalaryRange.TabIndex = 1
        Me.grp_SalaryRange.TabStop = False
        Me.grp_SalaryRange.Text = "Salary Range"
        '
        'btn_Add
        '
        Me.btn_Add.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Add.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Add.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Add.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Add.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Add.ForeColor = System.Drawing.Color.White
        Me.btn_Add.Image = My.Resources.Resources.plus
        Me.btn_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Add.Location = New System.Drawing.Point(522, 21)
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.Size = New System.Drawing.Size(70, 25)
        Me.btn_Add.TabIndex = 4
        Me.btn_Add.Text = "Add"
        Me.btn_Add.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Add.UseVisualStyleBackColor = False
        '
        'dgvSalRange
        '
        Me.dgvSalRange.AllowUserToAddRows = False
        Me.dgvSalRange.AllowUserToDeleteRows = False
        Me.dgvSalRange.AllowUserToResizeRows = False
        Me.dgvSalRange.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvSalRange.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvSalRange.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgvSalRange.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvSalRange.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgvSalRange.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgvSalRange.CellForeColor = System.Drawing.Color.Black
        Me.dgvSalRange.GridDateFormat = Nothing
        Me.dgvSalRange.Location = New System.Drawing.Point(2, 54)
        Me.dgvSalRange.MultiSelect = False
        Me.dgvSalRange.Name = "dgvSalRange"
        Me.dgvSalRange.ReadOnly = True
        Me.dgvSalRange.RowHeadersVisible = False
        Me.dgvSalRange.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        Me.dgvSalRange.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvSalRange.Size = New System.Drawing.Size(593, 142)
        Me.dgvSalRange.TabIndex = 113
        '
        'txt_Per_Amount
        '
        Me.txt_Per_Amount.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Per_Amount.CustomInputTypeString = Nothing
        Me.txt_Per_Amount.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Per_Amount.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Per_Amount.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Per_Amount.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AmountNumeric
        Me.txt_Per_Amount.IsValidated = False
        Me.txt_Per_Amount.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Per_Amount.Location = New System.Drawing.Point(280, 24)
        Me.txt_Per_Amount.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Per_Amount.MandatoryField = False
        Me.txt_Per_Amount.MaxLength = 3
        Me.txt_Per_Amount.Name = "txt_Per_Amount"
        Me.txt_Per_Amount.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Per_Amount.RegularExpression = Nothing
        Me.txt_Per_Amount.RegularExpressionErrorMessage = Nothing
        Me.txt_Per_Amount.ShowMessage = True
        Me.txt_Per_Amount.Size = New System.Drawing.Size(60, 22)
        Me.txt_Per_Amount.TabIndex = 2
        '
        'lbl_PerAmt
        '
        Me.lbl_PerAmt.AutoSize = True
        Me.lbl_PerAmt.Location = New System.Drawing.Point(227, 27)
        Me.lbl_PerAmt.Name = "lbl_PerAmt"
        Me.lbl_PerAmt.Size = New System.Drawing.Size(50, 14)
        Me.lbl_PerAmt.TabIndex = 109
        Me.lbl_PerAmt.Text = "Percent"
        '
        'lbl_Deduction
        '
        Me.lbl_Deduction.AutoSize = True
        Me.lbl_Deduction.Location = New System.Drawing.Point(353, 25)
        Me.lbl_Deduction.Name = "lbl_Deduction"
        Me.lbl_Deduction.Size = New System.Drawing.Size(80, 14)
        Me.lbl_Deduction.TabIndex = 95
        Me.lbl_Deduction.Text = "Ded. Percent"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 14)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "Min."
        '
        'txt_Ded_Amount
        '
        Me.txt_Ded_Amount.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Ded_Amount.CustomInputTypeString = Nothing
        Me.txt_Ded_Amount.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Ded_Amount.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Ded_Amount.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Ded_Amount.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AmountNumeric
        Me.txt_Ded_Amount.IsValidated = False
        Me.txt_Ded_Amount.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Ded_Amount.Location = New System.Drawing.Point(435, 22)
        Me.txt_Ded_Amount.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Ded_Amount.MandatoryField = False
        Me.txt_Ded_Amount.MaxLength = 8
        Me.txt_Ded_Amount.Name = "txt_Ded_Amount"
        Me.txt_Ded_Amount.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Ded_Amount.RegularExpression = Nothing
        Me.txt_Ded_Amount.RegularExpressionErrorMessage = Nothing
        Me.txt_Ded_Amount.ShowMessage = True
        Me.txt_Ded_Amount.Size = New System.Drawing.Size(60, 22)
        Me.txt_Ded_Amount.TabIndex = 3
        '
        'txt_MaxSalary
        '
        Me.txt_MaxSalary.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_MaxSalary.CustomInputTypeString = Nothing
        Me.txt_MaxSalary.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_MaxSalary.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_MaxSalary.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MaxSalary.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AmountNumeric
        Me.txt_MaxSalary.IsValidated = False
        Me.txt_MaxSalary.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MaxSalary.Location = New System.Drawing.Point(154, 24)
        Me.txt_MaxSalary.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MaxSalary.MandatoryField = False
        Me.txt_MaxSalary.MaxLength = 8
        Me.txt_MaxSalary.Name = "txt_MaxSalary"
        Me.txt_MaxSalary.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_MaxSalary.RegularExpression = Nothing
        Me.txt_MaxSalary.RegularExpressionErrorMessage = Nothing
        Me.txt_MaxSalary.ShowMessage = True
        Me.txt_MaxSalary.Size = New System.Drawing.Size(60, 22)
        Me.txt_MaxSalary.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(121, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 14)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "Max."
        '
        'txt_MinSalary
        '
        Me.txt_MinSalary.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_MinSalary.BackColor = System.Drawing.SystemColors.Window
        Me.txt_MinSalary.CustomInputTypeString = Nothing
        Me.txt_MinSalary.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_MinSalary.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_MinSalary.Enabled = False
        Me.txt_MinSalary.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MinSalary.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AmountNumeric
        Me.txt_MinSalary.IsValidated = False
        Me.txt_MinSalary.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MinSalary.Location = New System.Drawing.Point(52, 24)
        Me.txt_MinSalary.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MinSalary.MandatoryField = False
        Me.txt_MinSalary.MaxLength = 8
        Me.txt_MinSalary.Name = "txt_MinSalary"
        Me.txt_MinSalary.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_MinSalary.ReadOnly = True
        Me.txt_MinSalary.RegularExpression = Nothing
        Me.txt_MinSalary.RegularExpressionErrorMessage = Nothing
        Me.txt_MinSalary.ShowMessage = True
        Me.txt_MinSalary.Size = New System.Drawing.Size(60, 22)
        Me.txt_MinSalary.TabIndex = 0
        '
        'grp_SlabeDetails
        '
        Me.grp_SlabeDetails.Controls.Add(Me.chk_IsActive)
        Me.grp_SlabeDetails.Controls.Add(Me.ddl_DedType)
        Me.grp_SlabeDetails.Controls.Add(Me.Label13)
        Me.grp_SlabeDetails.Controls.Add(Me.btn_SelectAllowance)
        Me.grp_SlabeDetails.Controls.Add(Me.Label12)
        Me.grp_SlabeDetails.Controls.Add(Me.txt_Remarks)
        Me.grp_SlabeDetails.Controls.Add(Me.ddl_CalType)
        Me.grp_SlabeDetails.Controls.Add(Me.ddl_CalMode)
        Me.grp_SlabeDetails.Controls.Add(Me.Label10)
        Me.grp_SlabeDetails.Controls.Add(Me.dtp_ApplicableDate)
        Me.grp_SlabeDetails.Controls.Add(Me.Label3)
        Me.grp_SlabeDetails.Controls.Add(Me.Label1)
        Me.grp_SlabeDetails.Controls.Add(Me.Label11)
        Me.grp_SlabeDetails.Controls.Add(Me.Label7)
        Me.grp_SlabeDetails.Controls.Add(Me.txt_SlabName)
        Me.grp_SlabeDetails.Controls.Add(Me.Label8)
        Me.grp_SlabeDetails.Controls.Add(Me.txt_SlabFormula)
        Me.grp_SlabeDetails.Controls.Add(Me.Label9)
        Me.grp_SlabeDetails.Controls.Add(Me.txt_MaxAmount)
        Me.grp_SlabeDetails.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.grp_SlabeDetails.Location = New System.Drawing.Point(6, 43)
        Me.grp_SlabeDetails.Name = "grp_SlabeDetails"
        Me.grp_SlabeDetails.Size = New System.Drawing.Size(597, 179)
        Me.grp_SlabeDetails.TabIndex = 0
        Me.grp_SlabeDetails.TabStop = False
        Me.grp_SlabeDetails.Text = "Salary Details"
        '
        'chk_IsActive
        '
        Me.chk_IsActive.AutoSize = True
        Me.chk_IsActive.Checked = True
        Me.chk_IsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_IsActive.ForeColor = System.Drawing.Color.Green
        Me.chk_IsActive.Location = New System.Drawing.Point(518, 153)
        Me.chk_IsActive.Name = "chk_IsActive"
        Me.chk_IsActive.Size = New System.Drawing.Size(73, 18)
        Me.chk_IsActive.TabIndex = 8
        Me.chk_IsActive.Text = "Is Active"
        Me.chk_IsActive.UseVisualStyleBackColor = True
        '
        'ddl_DedType
        '
        Me.ddl_DedType.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_DedType.ArrowColor = System.Drawing.Color.Black
        Me.ddl_DedType.BindedControl = Nothing
        Me.ddl_DedType.BorderStyle = CustomComboBox.TipiBordi.Fixed3D
        Me.ddl_DedType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_DedType.ColumnNum = 1
        Me.ddl_DedType.ColumnWidth = "121"
        Me.ddl_DedType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_DedType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_DedType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_DedType.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_DedType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_DedType.DisplayMember = "Text"
        Me.ddl_DedType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_DedType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_DedType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_DedType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_DedType.DropDownStyle = CustomComboBox.CustomDropDownStyle.ArrowColor
        Me.ddl_DedType.DropDownWidth = 141
        Me.ddl_DedType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_DedType.GridLineHorizontal = False
        Me.ddl_DedType.GridLineVertical = False
        Me.ddl_DedType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_DedType.HighlightBorderOnMouseEvents = True
        Me.ddl_DedType.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_DedType.Location = New System.Drawing.Point(441, 73)
        Me.ddl_DedType.ManagingFastMouseMoving = True
        Me.ddl_DedType.ManagingFastMouseMovingInterval = 30
        Me.ddl_DedType.Name = "ddl_DedType"
        Me.ddl_DedType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_DedType.SelectedItem = Nothing
        Me.ddl_DedType.SelectedValue = Nothing
        Me.ddl_DedType.Size = New System.Drawing.Size(150, 23)
        Me.ddl_DedType.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(342, 76)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 14)
        Me.Label13.TabIndex = 118
        Me.Label13.Text = "Deduction Type"
        '
        'btn_SelectAllowance
        '
        Me.btn_SelectAllowance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SelectAllowance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SelectAllowance.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SelectAllowance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SelectAllowance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SelectAllowance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SelectAllowance.ForeColor = System.Drawing.Color.White
        Me.btn_SelectAllowance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SelectAllowance.Location = New System.Drawing.Point(544, 101)
        Me.btn_SelectAllowance.Name = "btn_SelectAllowance"
        Me.btn_SelectAllowance.Size = New System.Drawing.Size(47, 47)
        Me.btn_SelectAllowance.TabIndex = 6
        Me.btn_SelectAllowance.Text = "+"
        Me.btn_SelectAllowance.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 157)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 14)
        Me.Label12.TabIndex = 117
        Me.Label12.Text = "Remarks"
        '
        'txt_Remarks
        '
        Me.txt_Remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Remarks.CustomInputTypeString = Nothing
        Me.txt_Remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Custom
        Me.txt_Remarks.IsValidated = False
        Me.txt_Remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.Location = New System.Drawing.Point(119, 152)
        Me.txt_Remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Remarks.MandatoryField = False
        Me.txt_Remarks.MaxLength = 100
        Me.txt_Remarks.Name = "txt_Remarks"
        Me.txt_Remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Remarks.RegularExpression = Nothing
        Me.txt_Remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_Remarks.ShowMessage = True
        Me.txt_Remarks.Size = New System.Drawing.Size(393, 22)
        Me.txt_Remarks.TabIndex = 7
        '
        'ddl_CalType
        '
        Me.ddl_CalType.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_CalType.ArrowColor = System.Drawing.Color.Black
        Me.ddl_CalType.BindedControl = Nothing
        Me.ddl_CalType.BorderStyle = CustomComboBox.TipiBordi.Fixed3D
        Me.ddl_CalType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_CalType.ColumnNum = 1
        Me.ddl_CalType.ColumnWidth = "121"
        Me.ddl_CalType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_CalType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_CalType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_CalType.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_CalType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_CalType.DisplayMember = "Text"
        Me.ddl_CalType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_CalType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_CalType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_CalType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_CalType.DropDownStyle = CustomComboBox.CustomDropDownStyle.ArrowColor
        Me.ddl_CalType.DropDownWidth = 141
        Me.ddl_CalType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_CalType.GridLineHorizontal = False
        Me.ddl_CalType.GridLineVertical = False
        Me.ddl_CalType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_CalType.HighlightBorderOnMouseEvents = True
        Me.ddl_CalType.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_CalType.Location = New System.Drawing.Point(119, 73)
        Me.ddl_CalType.ManagingFastMouseMoving = True
        Me.ddl_CalType.ManagingFastMouseMovingInterval = 30
        Me.ddl_CalType.Name = "ddl_CalType"
        Me.ddl_CalType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_CalType.SelectedItem = Nothing
        Me.ddl_CalType.SelectedValue = Nothing
        Me.ddl_CalType.Size = New System.Drawing.Size(150, 23)
        Me.ddl_CalType.TabIndex = 4
        '
        'ddl_CalMode
        '
        Me.ddl_CalMode.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_CalMode.ArrowColor = System.Drawing.Color.Black
        Me.ddl_CalMode.BindedControl = Nothing
        Me.ddl_CalMode.BorderStyle = CustomComboBox.TipiBordi.Fixed3D
        Me.ddl_CalMode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_CalMode.ColumnNum = 1
        Me.ddl_CalMode.ColumnWidth = "121"
        Me.ddl_CalMode.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_CalMode.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_CalMode.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_CalMode.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_CalMode.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_CalMode.DisplayMember = "Text"
        Me.ddl_CalMode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_CalMode.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_CalMode.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_CalMode.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_CalMode.DropDownStyle = CustomComboBox.CustomDropDownStyle.ArrowColor
        Me.ddl_CalMode.DropDownWidth = 141
        Me.ddl_CalMode.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_CalMode.GridLineHorizontal = False
        Me.ddl_CalMode.GridLineVertical = False
        Me.ddl_CalMode.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_CalMode.HighlightBorderOnMouseEvents = True
        Me.ddl_CalMode.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_CalMode.Location = New System.Drawing.Point(441, 46)
        Me.ddl_CalMode.ManagingFastMouseMoving = True
        Me.ddl_CalMode.ManagingFastMouseMovingInterval = 30
        Me.ddl_CalMode.Name = "ddl_CalMode"
        Me.ddl_CalMode.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_CalMode.SelectedItem = Nothing
        Me.ddl_CalMode.SelectedValue = Nothing
        Me.ddl_CalMode.Size = New System.Drawing.Size(150, 23)
        Me.ddl_CalMode.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 14)
        Me.Label10.TabIndex = 111
        Me.Label10.Text = "Max. Amount"
        '
        'dtp_ApplicableDate
        '
        Me.dtp_ApplicableDate.CustomFormat = "MMM/yyyy"
        Me.dtp_ApplicableDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ApplicableDate.Location = New System.Drawing.Point(441, 19)
        Me.dtp_ApplicableDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_ApplicableDate.Name = "dtp_ApplicableDate"
        Me.dtp_ApplicableDate.Size = New System.Drawing.Size(100, 22)
        Me.dtp_ApplicableDate.TabIndex = 1
        Me.dtp_ApplicableDate.Value = New Date(2015, 3, 23, 18, 30, 54, 0)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 14)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "Allowance Type"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 14)
        Me.Label7.TabIndex = 95
        Me.Label7.Text = "Slab Formula"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(342, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 14)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "App. Month"
        '
        'txt_SlabFormula
        '
        Me.txt_SlabFormula.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_SlabFormula.CustomInputTypeString = Nothing
        Me.txt_SlabFormula.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SlabFormula.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SlabFormula.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SlabFormula.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Custom
        Me.txt_SlabFormula.IsValidated = False
        Me.txt_SlabFormula.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SlabFormula.Location = New System.Drawing.Point(119, 101)
        Me.txt_SlabFormula.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SlabFormula.MandatoryField = False
        Me.txt_SlabFormula.MaxLength = 200
        Me.txt_SlabFormula.Multiline = True
        Me.txt_SlabFormula.Name = "txt_SlabFormula"
        Me.txt_SlabFormula.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_SlabFormula.ReadOnly = True
        Me.txt_SlabFormula.RegularExpression = Nothing
        Me.txt_SlabFormula.RegularExpressionErrorMessage = Nothing
        Me.txt_SlabFormula.ShowMessage = True
        Me.txt_SlabFormula.Size = New System.Drawing.Size(422, 47)
        Me.txt_SlabFormula.TabIndex = 60
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(342, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 14)
        Me.Label9.TabIndex = 93
        Me.Label9.Text = "Calculation Mode"
        '
        'txt_MaxAmount
        '
        Me.txt_MaxAmount.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_MaxAmount.CustomInputTypeString = Nothing
        Me.txt_MaxAmount.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_MaxAmount.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_MaxAmount.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MaxAmount.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AmountNumeric
        Me.txt_MaxAmount.IsValidated = False
        Me.txt_MaxAmount.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MaxAmount.Location = New System.Drawing.Point(119, 47)
        Me.txt_MaxAmount.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MaxAmount.MandatoryField = False
        Me.txt_MaxAmount.MaxLength = 9
        Me.txt_MaxAmount.Name = "txt_MaxAmount"
        Me.txt_MaxAmount.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_MaxAmount.RegularExpression = Nothing
        Me.txt_MaxAmount.RegularExpressionErrorMessage = Nothing
        Me.txt_MaxAmount.ShowMessage = True
        Me.txt_MaxAmount.Size = New System.Drawing.Size(150, 22)
        Me.txt_MaxAmount.TabIndex = 2
        '
        'pnl_Formula
        '
        Me.pnl_Formula.AutoSize = True
        Me.pnl_Formula.BackColor = System.Drawing.Color.Cornsilk
        Me.pnl_Formula.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Formula.Controls.Add(Me.dgv_Allowance)
        Me.pnl_Formula.Controls.Add(Me.btn_Ok)
        Me.pnl_Formula.Location = New System.Drawing.Point(509, 247)
        Me.pnl_Formula.Name = "pnl_Formula"
        Me.pnl_Formula.Size = New System.Drawing.Size(96, 47)
        Me.pnl_Formula.TabIndex = 115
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
        Me.dgv_Allowance.Size = New System.Drawing.Size(94, 20)
        Me.dgv_Allowance.TabIndex = 114
        '
        'btn_Ok
        '
        Me.btn_Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Ok.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Ok.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btn_Ok.Image = My.Resources.Resources.Ok_icon
        Me.btn_Ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Ok.Location = New System.Drawing.Point(34, 20)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(60, 25)
        Me.btn_Ok.TabIndex = 114
        Me.btn_Ok.Text = "OK"
        Me.btn_Ok.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Ok.UseVisualStyleBackColor = False
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'CMS_SlabMaster
        '
        Me.CMS_SlabMaster.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteAltDToolStripMenuItem})
        Me.CMS_SlabMaster.Name = "CMS_Master"
        Me.CMS_SlabMaster.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteAltDToolStripMenuItem
        '
        Me.DeleteAltDToolStripMenuItem.Image = My.Resources.Resources.cross_script
        Me.DeleteAltDToolStripMenuItem.Name = "DeleteAltDToolStripMenuItem"
        Me.DeleteAltDToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteAltDToolStripMenuItem.Text = "Delete"
        '
        'frm_SlabMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(609, 431)
        Me.Controls.Add(Me.grp_SlabeDetails)
        Me.Controls.Add(Me.grp_SalaryRange)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.pnl_Formula)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_SlabMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_SlabMaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.grp_SalaryRange.ResumeLayout(False)
        Me.grp_SalaryRange.PerformLayout()
        CType(Me.dgvSalRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_SlabeDetails.ResumeLayout(False)
        Me.grp_SlabeDetails.PerformLayout()
        Me.pnl_Formula.ResumeLayout(False)
        CType(Me.dgv_Allowance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_SlabMaster.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_SlabName As CustomTextBox.CustomTextBox
    Friend WithEvents grp_SalaryRange As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Per_Amount As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_PerAmt As System.Windows.Forms.Label
    Friend WithEvents lbl_Deduction As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Ded_Amount As CustomTextBox.CustomTextBox
    Friend WithEvents txt_MaxSalary As CustomTextBox.CustomTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_MinSalary As CustomTextBox.CustomTextBox
    Friend WithEvents grp_SlabeDetails As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_SlabFormula As CustomTextBox.CustomTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_MaxAmount As CustomTextBox.CustomTextBox
    Friend WithEvents dtp_ApplicableDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ddl_CalType As CustomComboBox
    Friend WithEvents ddl_CalMode As CustomComboBox
    Friend WithEvents dgvSalRange As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_Allowance As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_Formula As System.Windows.Forms.Panel
    Friend WithEvents btn_Ok As System.Windows.Forms.Button
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_Remarks As CustomTextBox.CustomTextBox
    Friend WithEvents CMS_SlabMaster As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteAltDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_SelectAllowance As System.Windows.Forms.Button
    Friend WithEvents btn_Add As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ddl_DedType As CustomComboBox
    Friend WithEvents chk_IsActive As System.Windows.Forms.CheckBox
End Class
