Partial Class frm_AllowanceMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AllowanceMaster))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ddl_ShowInPayscale = New CustomComboBox()
        Me.LblPayScale = New System.Windows.Forms.Label()
        Me.ddl_IsEncashable = New CustomComboBox()
        Me.lb_IsEncashable = New System.Windows.Forms.Label()
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_remarks = New System.Windows.Forms.Label()
        Me.chk_isactive = New System.Windows.Forms.CheckBox()
        Me.btn_SelectAllowance = New System.Windows.Forms.Button()
        Me.txt_PrtSeq = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_Round_Off = New CustomComboBox()
        Me.ddl_Show_Ctc = New CustomComboBox()
        Me.pnl_Formula = New System.Windows.Forms.Panel()
        Me.dgv_Allowance = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.txt_Payrate = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_value = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_PrintSeq = New System.Windows.Forms.Label()
        Me.lbl_Round_Off = New System.Windows.Forms.Label()
        Me.lbl_Show_Ctc = New System.Windows.Forms.Label()
        Me.lbl_Payrate = New System.Windows.Forms.Label()
        Me.lbl_value = New System.Windows.Forms.Label()
        Me.ddl_Cal_Mon = New CustomComboBox()
        Me.lbl_Cal_Mon = New System.Windows.Forms.Label()
        Me.txt_printname = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ddl_formula = New CustomComboBox()
        Me.lbl_formula = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ddl_Payment_Mode = New CustomComboBox()
        Me.ddl_Grat = New CustomComboBox()
        Me.ddl_Bonus = New CustomComboBox()
        Me.ddl_Tax = New CustomComboBox()
        Me.ddl_ESI = New CustomComboBox()
        Me.ddl_PF = New CustomComboBox()
        Me.ddl_Tds = New CustomComboBox()
        Me.ddl_Calc_Type = New CustomComboBox()
        Me.ddl_Calc_Mode = New CustomComboBox()
        Me.txt_Allowance_name = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Payment_Mode = New System.Windows.Forms.Label()
        Me.lbl_Grat = New System.Windows.Forms.Label()
        Me.lbl_Bonus = New System.Windows.Forms.Label()
        Me.lbl_Tax = New System.Windows.Forms.Label()
        Me.lbl_ESI = New System.Windows.Forms.Label()
        Me.lbl_PF = New System.Windows.Forms.Label()
        Me.lbl_Tds = New System.Windows.Forms.Label()
        Me.lbl_Calc_Type = New System.Windows.Forms.Label()
        Me.lbl_Calc_Mode = New System.Windows.Forms.Label()
        Me.lbl_Allowance_name = New System.Windows.Forms.Label()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnl_Formula.SuspendLayout()
        CType(Me.dgv_Allowance, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(656, 34)
        Me.pnl_Header.TabIndex = 0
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
        Me.btn_Exit.Location = New System.Drawing.Point(573, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(491, 1)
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
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(55, 19)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Master"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox1.Controls.Add(Me.ddl_ShowInPayscale)
        Me.GroupBox1.Controls.Add(Me.LblPayScale)
        Me.GroupBox1.Controls.Add(Me.ddl_IsEncashable)
        Me.GroupBox1.Controls.Add(Me.lb_IsEncashable)
        Me.GroupBox1.Controls.Add(Me.txt_remarks)
        Me.GroupBox1.Controls.Add(Me.lbl_remarks)
        Me.GroupBox1.Controls.Add(Me.chk_isactive)
        Me.GroupBox1.Controls.Add(Me.btn_SelectAllowance)
        Me.GroupBox1.Controls.Add(Me.txt_PrtSeq)
        Me.GroupBox1.Controls.Add(Me.ddl_Round_Off)
        Me.GroupBox1.Controls.Add(Me.ddl_Show_Ctc)
        Me.GroupBox1.Controls.Add(Me.pnl_Formula)
        Me.GroupBox1.Controls.Add(Me.txt_Payrate)
        Me.GroupBox1.Controls.Add(Me.txt_value)
        Me.GroupBox1.Controls.Add(Me.lbl_PrintSeq)
        Me.GroupBox1.Controls.Add(Me.lbl_Round_Off)
        Me.GroupBox1.Controls.Add(Me.lbl_Show_Ctc)
        Me.GroupBox1.Controls.Add(Me.lbl_Payrate)
        Me.GroupBox1.Controls.Add(Me.lbl_value)
        Me.GroupBox1.Controls.Add(Me.ddl_Cal_Mon)
        Me.GroupBox1.Controls.Add(Me.lbl_Cal_Mon)
        Me.GroupBox1.Controls.Add(Me.txt_printname)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ddl_formula)
        Me.GroupBox1.Controls.Add(Me.lbl_formula)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ddl_Payment_Mode)
        Me.GroupBox1.Controls.Add(Me.ddl_Grat)
        Me.GroupBox1.Controls.Add(Me.ddl_Bonus)
        Me.GroupBox1.Controls.Add(Me.ddl_Tax)
        Me.GroupBox1.Controls.Add(Me.ddl_ESI)
        Me.GroupBox1.Controls.Add(Me.ddl_PF)
        Me.GroupBox1.Controls.Add(Me.ddl_Tds)
        Me.GroupBox1.Controls.Add(Me.ddl_Calc_Type)
        Me.GroupBox1.Controls.Add(Me.ddl_Calc_Mode)
        Me.GroupBox1.Controls.Add(Me.txt_Allowance_name)
        Me.GroupBox1.Controls.Add(Me.lbl_Payment_Mode)
        Me.GroupBox1.Controls.Add(Me.lbl_Grat)
        Me.GroupBox1.Controls.Add(Me.lbl_Bonus)
        Me.GroupBox1.Controls.Add(Me.lbl_Tax)
        Me.GroupBox1.Controls.Add(Me.lbl_ESI)
        Me.GroupBox1.Controls.Add(Me.lbl_PF)
        Me.GroupBox1.Controls.Add(Me.lbl_Tds)
        Me.GroupBox1.Controls.Add(Me.lbl_Calc_Type)
        Me.GroupBox1.Controls.Add(Me.lbl_Calc_Mode)
        Me.GroupBox1.Controls.Add(Me.lbl_Allowance_name)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(633, 332)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'ddl_ShowInPayscale
        '
        Me.ddl_ShowInPayscale.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ShowInPayscale.ArrowColor = System.Drawing.Color.Black
        Me.ddl_ShowInPayscale.BindedControl = Nothing
        Me.ddl_ShowInPayscale.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_ShowInPayscale.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ShowInPayscale.ColumnNum = 1
        Me.ddl_ShowInPayscale.ColumnWidth = "121"
        Me.ddl_ShowInPayscale.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ShowInPayscale.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ShowInPayscale.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_ShowInPayscale.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_ShowInPayscale.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_ShowInPayscale.DisplayMember = "Text"
        Me.ddl_ShowInPayscale.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ShowInPayscale.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ShowInPayscale.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ShowInPayscale.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ShowInPayscale.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_ShowInPayscale.DropDownWidth = 66
        Me.ddl_ShowInPayscale.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ShowInPayscale.GridLineHorizontal = False
        Me.ddl_ShowInPayscale.GridLineVertical = False
        Me.ddl_ShowInPayscale.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ShowInPayscale.HighlightBorderOnMouseEvents = True
        Me.ddl_ShowInPayscale.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_ShowInPayscale.Location = New System.Drawing.Point(377, 191)
        Me.ddl_ShowInPayscale.ManagingFastMouseMoving = True
        Me.ddl_ShowInPayscale.ManagingFastMouseMovingInterval = 30
        Me.ddl_ShowInPayscale.Name = "ddl_ShowInPayscale"
        Me.ddl_ShowInPayscale.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ShowInPayscale.SelectedItem = Nothing
        Me.ddl_ShowInPayscale.SelectedValue = Nothing
        Me.ddl_ShowInPayscale.Size = New System.Drawing.Size(66, 23)
        Me.ddl_ShowInPayscale.TabIndex = 184
        '
        'LblPayScale
        '
        Me.LblPayScale.AutoSize = True
        Me.LblPayScale.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPayScale.Location = New System.Drawing.Point(283, 196)
        Me.LblPayScale.Name = "LblPayScale"
        Me.LblPayScale.Size = New System.Drawing.Size(94, 14)
        Me.LblPayScale.TabIndex = 185
        Me.LblPayScale.Text = "ShowInPayscale"
        '
        'ddl_IsEncashable
        '
        Me.ddl_IsEncashable.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_IsEncashable.ArrowColor = System.Drawing.Color.Black
        Me.ddl_IsEncashable.BindedControl = Nothing
        Me.ddl_IsEncashable.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_IsEncashable.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_IsEncashable.ColumnNum = 1
        Me.ddl_IsEncashable.ColumnWidth = "121"
        Me.ddl_IsEncashable.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_IsEncashable.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_IsEncashable.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_IsEncashable.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_IsEncashable.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_IsEncashable.DisplayMember = "Text"
        Me.ddl_IsEncashable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_IsEncashable.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_IsEncashable.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_IsEncashable.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_IsEncashable.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_IsEncashable.DropDownWidth = 66
        Me.ddl_IsEncashable.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_IsEncashable.GridLineHorizontal = False
        Me.ddl_IsEncashable.GridLineVertical = False
        Me.ddl_IsEncashable.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_IsEncashable.HighlightBorderOnMouseEvents = True
        Me.ddl_IsEncashable.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_IsEncashable.Location = New System.Drawing.Point(111, 303)
        Me.ddl_IsEncashable.ManagingFastMouseMoving = True
        Me.ddl_IsEncashable.ManagingFastMouseMovingInterval = 30
        Me.ddl_IsEncashable.Name = "ddl_IsEncashable"
        Me.ddl_IsEncashable.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_IsEncashable.SelectedItem = Nothing
        Me.ddl_IsEncashable.SelectedValue = Nothing
        Me.ddl_IsEncashable.Size = New System.Drawing.Size(66, 23)
        Me.ddl_IsEncashable.TabIndex = 182
        '
        'lb_IsEncashable
        '
        Me.lb_IsEncashable.AutoSize = True
        Me.lb_IsEncashable.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_IsEncashable.Location = New System.Drawing.Point(12, 308)
        Me.lb_IsEncashable.Name = "lb_IsEncashable"
        Me.lb_IsEncashable.Size = New System.Drawing.Size(80, 14)
        Me.lb_IsEncashable.TabIndex = 183
        Me.lb_IsEncashable.Text = "Is Encashable"
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_ALPHANUMERIC
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(377, 275)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_INPUT_NONE
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(194, 22)
        Me.txt_remarks.TabIndex = 18
        '
        'lbl_remarks
        '
        Me.lbl_remarks.AutoSize = True
        Me.lbl_remarks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_remarks.Location = New System.Drawing.Point(283, 280)
        Me.lbl_remarks.Name = "lbl_remarks"
        Me.lbl_remarks.Size = New System.Drawing.Size(52, 14)
        Me.lbl_remarks.TabIndex = 181
        Me.lbl_remarks.Text = "Remarks"
        '
        'chk_isactive
        '
        Me.chk_isactive.AutoSize = True
        Me.chk_isactive.Checked = True
        Me.chk_isactive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_isactive.Location = New System.Drawing.Point(285, 305)
        Me.chk_isactive.Name = "chk_isactive"
        Me.chk_isactive.Size = New System.Drawing.Size(73, 18)
        Me.chk_isactive.TabIndex = 19
        Me.chk_isactive.Text = "Is Active"
        Me.chk_isactive.UseVisualStyleBackColor = True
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
        Me.btn_SelectAllowance.Location = New System.Drawing.Point(572, 80)
        Me.btn_SelectAllowance.Name = "btn_SelectAllowance"
        Me.btn_SelectAllowance.Size = New System.Drawing.Size(38, 46)
        Me.btn_SelectAllowance.TabIndex = 13
        Me.btn_SelectAllowance.Text = "+"
        Me.btn_SelectAllowance.UseVisualStyleBackColor = False
        '
        'txt_PrtSeq
        '
        Me.txt_PrtSeq.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_PrtSeq.CustomInputTypeString = Nothing
        Me.txt_PrtSeq.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_PrtSeq.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_PrtSeq.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PrtSeq.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_NUMERIC
        Me.txt_PrtSeq.IsValidated = False
        Me.txt_PrtSeq.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PrtSeq.Location = New System.Drawing.Point(376, 247)
        Me.txt_PrtSeq.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PrtSeq.MandatoryField = False
        Me.txt_PrtSeq.MaxLength = 2
        Me.txt_PrtSeq.Name = "txt_PrtSeq"
        Me.txt_PrtSeq.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_INPUT_NONE
        Me.txt_PrtSeq.RegularExpression = Nothing
        Me.txt_PrtSeq.RegularExpressionErrorMessage = Nothing
        Me.txt_PrtSeq.ShowMessage = True
        Me.txt_PrtSeq.Size = New System.Drawing.Size(63, 22)
        Me.txt_PrtSeq.TabIndex = 17
        Me.txt_PrtSeq.Text = "0"
        '
        'ddl_Round_Off
        '
        Me.ddl_Round_Off.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Round_Off.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Round_Off.BindedControl = Nothing
        Me.ddl_Round_Off.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Round_Off.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Round_Off.ColumnNum = 1
        Me.ddl_Round_Off.ColumnWidth = "121"
        Me.ddl_Round_Off.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Round_Off.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Round_Off.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Round_Off.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Round_Off.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Round_Off.DisplayMember = "Text"
        Me.ddl_Round_Off.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Round_Off.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Round_Off.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Round_Off.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Round_Off.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Round_Off.DropDownWidth = 66
        Me.ddl_Round_Off.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Round_Off.GridLineHorizontal = False
        Me.ddl_Round_Off.GridLineVertical = False
        Me.ddl_Round_Off.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Round_Off.HighlightBorderOnMouseEvents = True
        Me.ddl_Round_Off.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Round_Off.Location = New System.Drawing.Point(377, 219)
        Me.ddl_Round_Off.ManagingFastMouseMoving = True
        Me.ddl_Round_Off.ManagingFastMouseMovingInterval = 30
        Me.ddl_Round_Off.Name = "ddl_Round_Off"
        Me.ddl_Round_Off.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Round_Off.SelectedItem = Nothing
        Me.ddl_Round_Off.SelectedValue = Nothing
        Me.ddl_Round_Off.Size = New System.Drawing.Size(66, 23)
        Me.ddl_Round_Off.TabIndex = 16
        '
        'ddl_Show_Ctc
        '
        Me.ddl_Show_Ctc.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Show_Ctc.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Show_Ctc.BindedControl = Nothing
        Me.ddl_Show_Ctc.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Show_Ctc.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Show_Ctc.ColumnNum = 1
        Me.ddl_Show_Ctc.ColumnWidth = "121"
        Me.ddl_Show_Ctc.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Show_Ctc.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Show_Ctc.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Show_Ctc.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Show_Ctc.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Show_Ctc.DisplayMember = "Text"
        Me.ddl_Show_Ctc.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Show_Ctc.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Show_Ctc.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Show_Ctc.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Show_Ctc.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Show_Ctc.DropDownWidth = 66
        Me.ddl_Show_Ctc.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Show_Ctc.GridLineHorizontal = False
        Me.ddl_Show_Ctc.GridLineVertical = False
        Me.ddl_Show_Ctc.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Show_Ctc.HighlightBorderOnMouseEvents = True
        Me.ddl_Show_Ctc.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Show_Ctc.Location = New System.Drawing.Point(377, 163)
        Me.ddl_Show_Ctc.ManagingFastMouseMoving = True
        Me.ddl_Show_Ctc.ManagingFastMouseMovingInterval = 30
        Me.ddl_Show_Ctc.Name = "ddl_Show_Ctc"
        Me.ddl_Show_Ctc.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Show_Ctc.SelectedItem = Nothing
        Me.ddl_Show_Ctc.SelectedValue = Nothing
        Me.ddl_Show_Ctc.Size = New System.Drawing.Size(66, 23)
        Me.ddl_Show_Ctc.TabIndex = 15
        '
        'pnl_Formula
        '
        Me.pnl_Formula.AutoSize = True
        Me.pnl_Formula.BackColor = System.Drawing.Color.Khaki
        Me.pnl_Formula.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Formula.Controls.Add(Me.dgv_Allowance)
        Me.pnl_Formula.Controls.Add(Me.btn_ok)
        Me.pnl_Formula.Location = New System.Drawing.Point(508, 138)
        Me.pnl_Formula.Name = "pnl_Formula"
        Me.pnl_Formula.Size = New System.Drawing.Size(63, 36)
        Me.pnl_Formula.TabIndex = 179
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
        Me.dgv_Allowance.Location = New System.Drawing.Point(-1, -1)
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
        'txt_Payrate
        '
        Me.txt_Payrate.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Payrate.CustomInputTypeString = Nothing
        Me.txt_Payrate.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Payrate.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Payrate.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Payrate.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_DECIMAL
        Me.txt_Payrate.IsValidated = False
        Me.txt_Payrate.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Payrate.Location = New System.Drawing.Point(377, 136)
        Me.txt_Payrate.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Payrate.MandatoryField = False
        Me.txt_Payrate.MaxLength = 5
        Me.txt_Payrate.Name = "txt_Payrate"
        Me.txt_Payrate.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_INPUT_Precision2
        Me.txt_Payrate.RegularExpression = Nothing
        Me.txt_Payrate.RegularExpressionErrorMessage = Nothing
        Me.txt_Payrate.ShowMessage = True
        Me.txt_Payrate.Size = New System.Drawing.Size(89, 22)
        Me.txt_Payrate.TabIndex = 14
        '
        'txt_value
        '
        Me.txt_value.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_value.CustomInputTypeString = Nothing
        Me.txt_value.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_value.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_value.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_value.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_ALPHANUMERIC
        Me.txt_value.IsValidated = False
        Me.txt_value.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_value.Location = New System.Drawing.Point(376, 80)
        Me.txt_value.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_value.MandatoryField = False
        Me.txt_value.MaxLength = 100
        Me.txt_value.Multiline = True
        Me.txt_value.Name = "txt_value"
        Me.txt_value.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_INPUT_NONE
        Me.txt_value.ReadOnly = True
        Me.txt_value.RegularExpression = Nothing
        Me.txt_value.RegularExpressionErrorMessage = Nothing
        Me.txt_value.ShowMessage = True
        Me.txt_value.Size = New System.Drawing.Size(194, 51)
        Me.txt_value.TabIndex = 12
        '
        'lbl_PrintSeq
        '
        Me.lbl_PrintSeq.AutoSize = True
        Me.lbl_PrintSeq.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PrintSeq.Location = New System.Drawing.Point(283, 252)
        Me.lbl_PrintSeq.Name = "lbl_PrintSeq"
        Me.lbl_PrintSeq.Size = New System.Drawing.Size(91, 14)
        Me.lbl_PrintSeq.TabIndex = 177
        Me.lbl_PrintSeq.Text = "Priority Number"
        '
        'lbl_Round_Off
        '
        Me.lbl_Round_Off.AutoSize = True
        Me.lbl_Round_Off.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Round_Off.Location = New System.Drawing.Point(282, 225)
        Me.lbl_Round_Off.Name = "lbl_Round_Off"
        Me.lbl_Round_Off.Size = New System.Drawing.Size(63, 14)
        Me.lbl_Round_Off.TabIndex = 175
        Me.lbl_Round_Off.Text = "Round Off"
        '
        'lbl_Show_Ctc
        '
        Me.lbl_Show_Ctc.AutoSize = True
        Me.lbl_Show_Ctc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Show_Ctc.Location = New System.Drawing.Point(283, 168)
        Me.lbl_Show_Ctc.Name = "lbl_Show_Ctc"
        Me.lbl_Show_Ctc.Size = New System.Drawing.Size(79, 14)
        Me.lbl_Show_Ctc.TabIndex = 174
        Me.lbl_Show_Ctc.Text = "Show In CTC"
        '
        'lbl_Payrate
        '
        Me.lbl_Payrate.AutoSize = True
        Me.lbl_Payrate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Payrate.Location = New System.Drawing.Point(282, 140)
        Me.lbl_Payrate.Name = "lbl_Payrate"
        Me.lbl_Payrate.Size = New System.Drawing.Size(55, 14)
        Me.lbl_Payrate.TabIndex = 173
        Me.lbl_Payrate.Text = "Pay Rate"
        '
        'lbl_value
        '
        Me.lbl_value.AutoSize = True
        Me.lbl_value.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_value.Location = New System.Drawing.Point(283, 84)
        Me.lbl_value.Name = "lbl_value"
        Me.lbl_value.Size = New System.Drawing.Size(68, 14)
        Me.lbl_value.TabIndex = 172
        Me.lbl_value.Text = "Value % of"
        '
        'ddl_Cal_Mon
        '
        Me.ddl_Cal_Mon.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Cal_Mon.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Cal_Mon.BindedControl = Nothing
        Me.ddl_Cal_Mon.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Cal_Mon.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Cal_Mon.ColumnNum = 1
        Me.ddl_Cal_Mon.ColumnWidth = "121"
        Me.ddl_Cal_Mon.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Cal_Mon.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Cal_Mon.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Cal_Mon.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Cal_Mon.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Cal_Mon.DisplayMember = "Text"
        Me.ddl_Cal_Mon.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Cal_Mon.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Cal_Mon.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Cal_Mon.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Cal_Mon.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Cal_Mon.DropDownWidth = 141
        Me.ddl_Cal_Mon.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Cal_Mon.GridLineHorizontal = False
        Me.ddl_Cal_Mon.GridLineVertical = False
        Me.ddl_Cal_Mon.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Cal_Mon.HighlightBorderOnMouseEvents = True
        Me.ddl_Cal_Mon.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Cal_Mon.Location = New System.Drawing.Point(491, 303)
        Me.ddl_Cal_Mon.ManagingFastMouseMoving = True
        Me.ddl_Cal_Mon.ManagingFastMouseMovingInterval = 30
        Me.ddl_Cal_Mon.Name = "ddl_Cal_Mon"
        Me.ddl_Cal_Mon.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Cal_Mon.SelectedItem = Nothing
        Me.ddl_Cal_Mon.SelectedValue = Nothing
        Me.ddl_Cal_Mon.Size = New System.Drawing.Size(66, 23)
        Me.ddl_Cal_Mon.TabIndex = 162
        Me.ddl_Cal_Mon.Visible = False
        '
        'lbl_Cal_Mon
        '
        Me.lbl_Cal_Mon.AutoSize = True
        Me.lbl_Cal_Mon.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Cal_Mon.Location = New System.Drawing.Point(386, 307)
        Me.lbl_Cal_Mon.Name = "lbl_Cal_Mon"
        Me.lbl_Cal_Mon.Size = New System.Drawing.Size(99, 14)
        Me.lbl_Cal_Mon.TabIndex = 163
        Me.lbl_Cal_Mon.Text = "Cal. Every Month"
        Me.lbl_Cal_Mon.Visible = False
        '
        'txt_printname
        '
        Me.txt_printname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_printname.CustomInputTypeString = Nothing
        Me.txt_printname.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_printname.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_printname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_printname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_ALPHANUMERIC
        Me.txt_printname.IsValidated = False
        Me.txt_printname.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_printname.Location = New System.Drawing.Point(376, 24)
        Me.txt_printname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_printname.MandatoryField = False
        Me.txt_printname.MaxLength = 30
        Me.txt_printname.Name = "txt_printname"
        Me.txt_printname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_INPUT_NONE
        Me.txt_printname.RegularExpression = Nothing
        Me.txt_printname.RegularExpressionErrorMessage = Nothing
        Me.txt_printname.ShowMessage = True
        Me.txt_printname.Size = New System.Drawing.Size(150, 22)
        Me.txt_printname.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(282, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 14)
        Me.Label1.TabIndex = 160
        Me.Label1.Text = "Short Name"
        '
        'ddl_formula
        '
        Me.ddl_formula.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_formula.ArrowColor = System.Drawing.Color.Black
        Me.ddl_formula.BindedControl = Nothing
        Me.ddl_formula.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_formula.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_formula.ColumnNum = 1
        Me.ddl_formula.ColumnWidth = "121"
        Me.ddl_formula.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_formula.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_formula.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_formula.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_formula.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_formula.DisplayMember = "Text"
        Me.ddl_formula.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_formula.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_formula.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_formula.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_formula.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_formula.DropDownWidth = 150
        Me.ddl_formula.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_formula.GridLineHorizontal = False
        Me.ddl_formula.GridLineVertical = False
        Me.ddl_formula.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_formula.HighlightBorderOnMouseEvents = True
        Me.ddl_formula.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_formula.Location = New System.Drawing.Point(377, 50)
        Me.ddl_formula.ManagingFastMouseMoving = True
        Me.ddl_formula.ManagingFastMouseMovingInterval = 30
        Me.ddl_formula.Name = "ddl_formula"
        Me.ddl_formula.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_formula.SelectedItem = Nothing
        Me.ddl_formula.SelectedValue = Nothing
        Me.ddl_formula.Size = New System.Drawing.Size(150, 23)
        Me.ddl_formula.TabIndex = 11
        '
        'lbl_formula
        '
        Me.lbl_formula.AutoSize = True
        Me.lbl_formula.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_formula.Location = New System.Drawing.Point(283, 55)
        Me.lbl_formula.Name = "lbl_formula"
        Me.lbl_formula.Size = New System.Drawing.Size(49, 14)
        Me.lbl_formula.TabIndex = 157
        Me.lbl_formula.Text = "Formula"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(93, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 153
        Me.Label9.Text = "*"
        '
        'ddl_Payment_Mode
        '
        Me.ddl_Payment_Mode.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Payment_Mode.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Payment_Mode.BindedControl = Nothing
        Me.ddl_Payment_Mode.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Payment_Mode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Payment_Mode.ColumnNum = 1
        Me.ddl_Payment_Mode.ColumnWidth = "121"
        Me.ddl_Payment_Mode.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Payment_Mode.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Payment_Mode.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Payment_Mode.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Payment_Mode.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Payment_Mode.DisplayMember = "Text"
        Me.ddl_Payment_Mode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Payment_Mode.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Payment_Mode.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Payment_Mode.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Payment_Mode.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Payment_Mode.DropDownWidth = 150
        Me.ddl_Payment_Mode.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Payment_Mode.GridLineHorizontal = False
        Me.ddl_Payment_Mode.GridLineVertical = False
        Me.ddl_Payment_Mode.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Payment_Mode.HighlightBorderOnMouseEvents = True
        Me.ddl_Payment_Mode.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Payment_Mode.Location = New System.Drawing.Point(111, 51)
        Me.ddl_Payment_Mode.ManagingFastMouseMoving = True
        Me.ddl_Payment_Mode.ManagingFastMouseMovingInterval = 30
        Me.ddl_Payment_Mode.Name = "ddl_Payment_Mode"
        Me.ddl_Payment_Mode.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Payment_Mode.SelectedItem = Nothing
        Me.ddl_Payment_Mode.SelectedValue = Nothing
        Me.ddl_Payment_Mode.Size = New System.Drawing.Size(150, 23)
        Me.ddl_Payment_Mode.TabIndex = 2
        '
        'ddl_Grat
        '
        Me.ddl_Grat.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Grat.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Grat.BindedControl = Nothing
        Me.ddl_Grat.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Grat.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Grat.ColumnNum = 1
        Me.ddl_Grat.ColumnWidth = "121"
        Me.ddl_Grat.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Grat.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Grat.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Grat.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Grat.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Grat.DisplayMember = "Text"
        Me.ddl_Grat.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Grat.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Grat.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Grat.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Grat.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Grat.DropDownWidth = 66
        Me.ddl_Grat.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Grat.GridLineHorizontal = False
        Me.ddl_Grat.GridLineVertical = False
        Me.ddl_Grat.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Grat.HighlightBorderOnMouseEvents = True
        Me.ddl_Grat.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Grat.Location = New System.Drawing.Point(111, 275)
        Me.ddl_Grat.ManagingFastMouseMoving = True
        Me.ddl_Grat.ManagingFastMouseMovingInterval = 30
        Me.ddl_Grat.Name = "ddl_Grat"
        Me.ddl_Grat.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Grat.SelectedItem = Nothing
        Me.ddl_Grat.SelectedValue = Nothing
        Me.ddl_Grat.Size = New System.Drawing.Size(66, 23)
        Me.ddl_Grat.TabIndex = 10
        '
        'ddl_Bonus
        '
        Me.ddl_Bonus.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Bonus.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Bonus.BindedControl = Nothing
        Me.ddl_Bonus.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Bonus.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Bonus.ColumnNum = 1
        Me.ddl_Bonus.ColumnWidth = "121"
        Me.ddl_Bonus.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Bonus.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Bonus.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Bonus.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Bonus.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Bonus.DisplayMember = "Text"
        Me.ddl_Bonus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Bonus.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Bonus.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Bonus.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Bonus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Bonus.DropDownWidth = 66
        Me.ddl_Bonus.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Bonus.GridLineHorizontal = False
        Me.ddl_Bonus.GridLineVertical = False
        Me.ddl_Bonus.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Bonus.HighlightBorderOnMouseEvents = True
        Me.ddl_Bonus.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Bonus.Location = New System.Drawing.Point(111, 247)
        Me.ddl_Bonus.ManagingFastMouseMoving = True
        Me.ddl_Bonus.ManagingFastMouseMovingInterval = 30
        Me.ddl_Bonus.Name = "ddl_Bonus"
        Me.ddl_Bonus.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Bonus.SelectedItem = Nothing
        Me.ddl_Bonus.SelectedValue = Nothing
        Me.ddl_Bonus.Size = New System.Drawing.Size(66, 23)
        Me.ddl_Bonus.TabIndex = 9
        '
        'ddl_Tax
        '
        Me.ddl_Tax.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Tax.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Tax.BindedControl = Nothing
        Me.ddl_Tax.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Tax.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Tax.ColumnNum = 1
        Me.ddl_Tax.ColumnWidth = "121"
        Me.ddl_Tax.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Tax.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Tax.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Tax.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Tax.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Tax.DisplayMember = "Text"
        Me.ddl_Tax.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Tax.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Tax.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Tax.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Tax.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Tax.DropDownWidth = 66
        Me.ddl_Tax.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Tax.GridLineHorizontal = False
        Me.ddl_Tax.GridLineVertical = False
        Me.ddl_Tax.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Tax.HighlightBorderOnMouseEvents = True
        Me.ddl_Tax.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Tax.Location = New System.Drawing.Point(111, 219)
        Me.ddl_Tax.ManagingFastMouseMoving = True
        Me.ddl_Tax.ManagingFastMouseMovingInterval = 30
        Me.ddl_Tax.Name = "ddl_Tax"
        Me.ddl_Tax.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Tax.SelectedItem = Nothing
        Me.ddl_Tax.SelectedValue = Nothing
        Me.ddl_Tax.Size = New System.Drawing.Size(66, 23)
        Me.ddl_Tax.TabIndex = 8
        '
        'ddl_ESI
        '
        Me.ddl_ESI.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ESI.ArrowColor = System.Drawing.Color.Black
        Me.ddl_ESI.BindedControl = Nothing
        Me.ddl_ESI.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_ESI.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ESI.ColumnNum = 1
        Me.ddl_ESI.ColumnWidth = "121"
        Me.ddl_ESI.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ESI.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ESI.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_ESI.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_ESI.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_ESI.DisplayMember = "Text"
        Me.ddl_ESI.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ESI.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ESI.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ESI.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ESI.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_ESI.DropDownWidth = 66
        Me.ddl_ESI.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ESI.GridLineHorizontal = False
        Me.ddl_ESI.GridLineVertical = False
        Me.ddl_ESI.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ESI.HighlightBorderOnMouseEvents = True
        Me.ddl_ESI.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_ESI.Location = New System.Drawing.Point(111, 191)
        Me.ddl_ESI.ManagingFastMouseMoving = True
        Me.ddl_ESI.ManagingFastMouseMovingInterval = 30
        Me.ddl_ESI.Name = "ddl_ESI"
        Me.ddl_ESI.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ESI.SelectedItem = Nothing
        Me.ddl_ESI.SelectedValue = Nothing
        Me.ddl_ESI.Size = New System.Drawing.Size(66, 23)
        Me.ddl_ESI.TabIndex = 7
        '
        'ddl_PF
        '
        Me.ddl_PF.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PF.ArrowColor = System.Drawing.Color.Black
        Me.ddl_PF.BindedControl = Nothing
        Me.ddl_PF.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_PF.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_PF.ColumnNum = 1
        Me.ddl_PF.ColumnWidth = "121"
        Me.ddl_PF.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PF.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_PF.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_PF.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_PF.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_PF.DisplayMember = "Text"
        Me.ddl_PF.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_PF.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_PF.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_PF.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_PF.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_PF.DropDownWidth = 66
        Me.ddl_PF.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_PF.GridLineHorizontal = False
        Me.ddl_PF.GridLineVertical = False
        Me.ddl_PF.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_PF.HighlightBorderOnMouseEvents = True
        Me.ddl_PF.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_PF.Location = New System.Drawing.Point(111, 163)
        Me.ddl_PF.ManagingFastMouseMoving = True
        Me.ddl_PF.ManagingFastMouseMovingInterval = 30
        Me.ddl_PF.Name = "ddl_PF"
        Me.ddl_PF.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_PF.SelectedItem = Nothing
        Me.ddl_PF.SelectedValue = Nothing
        Me.ddl_PF.Size = New System.Drawing.Size(66, 23)
        Me.ddl_PF.TabIndex = 6
        '
        'ddl_Tds
        '
        Me.ddl_Tds.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Tds.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Tds.BindedControl = Nothing
        Me.ddl_Tds.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Tds.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Tds.ColumnNum = 1
        Me.ddl_Tds.ColumnWidth = "121"
        Me.ddl_Tds.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Tds.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Tds.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Tds.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Tds.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Tds.DisplayMember = "Text"
        Me.ddl_Tds.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Tds.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Tds.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Tds.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Tds.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Tds.DropDownWidth = 150
        Me.ddl_Tds.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Tds.GridLineHorizontal = False
        Me.ddl_Tds.GridLineVertical = False
        Me.ddl_Tds.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Tds.HighlightBorderOnMouseEvents = True
        Me.ddl_Tds.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Tds.Location = New System.Drawing.Point(111, 136)
        Me.ddl_Tds.ManagingFastMouseMoving = True
        Me.ddl_Tds.ManagingFastMouseMovingInterval = 30
        Me.ddl_Tds.Name = "ddl_Tds"
        Me.ddl_Tds.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Tds.SelectedItem = Nothing
        Me.ddl_Tds.SelectedValue = Nothing
        Me.ddl_Tds.Size = New System.Drawing.Size(150, 23)
        Me.ddl_Tds.TabIndex = 5
        '
        'ddl_Calc_Type
        '
        Me.ddl_Calc_Type.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Calc_Type.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Calc_Type.BindedControl = Nothing
        Me.ddl_Calc_Type.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Calc_Type.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Calc_Type.ColumnNum = 1
        Me.ddl_Calc_Type.ColumnWidth = "121"
        Me.ddl_Calc_Type.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Calc_Type.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Calc_Type.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_Calc_Type.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Calc_Type.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_Calc_Type.DisplayMember = "Text"
        Me.ddl_Calc_Type.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Calc_Type.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Calc_Type.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Calc_Type.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Calc_Type.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Calc_Type.DropDownWidth = 150
        Me.ddl_Calc_Type.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Calc_Type.GridLineHorizontal = False
        Me.ddl_Calc_Type.GridLineVertical = False
        Me.ddl_Calc_Type.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Calc_Type.HighlightBorderOnMouseEvents = True
        Me.ddl_Calc_Type.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Calc_Type.Location = New System.Drawing.Point(111, 108)
        Me.ddl_Calc_Type.ManagingFastMouseMoving = True
        Me.ddl_Calc_Type.ManagingFastMouseMovingInterval = 30
        Me.ddl_Calc_Type.Name = "ddl_Calc_Type"
        Me.ddl_Calc_Type.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Calc_Type.SelectedItem = Nothing
        Me.ddl_Calc_Type.SelectedValue = Nothing
        Me.ddl_Calc_Type.Size = New System.Drawing.Size(150, 23)
        Me.ddl_Calc_Type.TabIndex = 4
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
        Me.ddl_Calc_Mode.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Calc_Mode.DropDownWidth = 150
        Me.ddl_Calc_Mode.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Calc_Mode.GridLineHorizontal = False
        Me.ddl_Calc_Mode.GridLineVertical = False
        Me.ddl_Calc_Mode.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Calc_Mode.HighlightBorderOnMouseEvents = True
        Me.ddl_Calc_Mode.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Calc_Mode.Location = New System.Drawing.Point(111, 80)
        Me.ddl_Calc_Mode.ManagingFastMouseMoving = True
        Me.ddl_Calc_Mode.ManagingFastMouseMovingInterval = 30
        Me.ddl_Calc_Mode.Name = "ddl_Calc_Mode"
        Me.ddl_Calc_Mode.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Calc_Mode.SelectedItem = Nothing
        Me.ddl_Calc_Mode.SelectedValue = Nothing
        Me.ddl_Calc_Mode.Size = New System.Drawing.Size(150, 23)
        Me.ddl_Calc_Mode.TabIndex = 3
        '
        'txt_Allowance_name
        '
        Me.txt_Allowance_name.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Allowance_name.CustomInputTypeString = Nothing
        Me.txt_Allowance_name.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Allowance_name.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Allowance_name.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Allowance_name.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUT_ALPHANUMERIC
        Me.txt_Allowance_name.IsValidated = False
        Me.txt_Allowance_name.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Allowance_name.Location = New System.Drawing.Point(111, 24)
        Me.txt_Allowance_name.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Allowance_name.MandatoryField = False
        Me.txt_Allowance_name.MaxLength = 50
        Me.txt_Allowance_name.Name = "txt_Allowance_name"
        Me.txt_Allowance_name.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_INPUT_NONE
        Me.txt_Allowance_name.RegularExpression = Nothing
        Me.txt_Allowance_name.RegularExpressionErrorMessage = Nothing
        Me.txt_Allowance_name.ShowMessage = True
        Me.txt_Allowance_name.Size = New System.Drawing.Size(150, 22)
        Me.txt_Allowance_name.TabIndex = 0
        '
        'lbl_Payment_Mode
        '
        Me.lbl_Payment_Mode.AutoSize = True
        Me.lbl_Payment_Mode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Payment_Mode.Location = New System.Drawing.Point(12, 55)
        Me.lbl_Payment_Mode.Name = "lbl_Payment_Mode"
        Me.lbl_Payment_Mode.Size = New System.Drawing.Size(89, 14)
        Me.lbl_Payment_Mode.TabIndex = 56
        Me.lbl_Payment_Mode.Text = "Payment Mode"
        '
        'lbl_Grat
        '
        Me.lbl_Grat.AutoSize = True
        Me.lbl_Grat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Grat.Location = New System.Drawing.Point(12, 280)
        Me.lbl_Grat.Name = "lbl_Grat"
        Me.lbl_Grat.Size = New System.Drawing.Size(73, 14)
        Me.lbl_Grat.TabIndex = 55
        Me.lbl_Grat.Text = "Pay Gratuity"
        '
        'lbl_Bonus
        '
        Me.lbl_Bonus.AutoSize = True
        Me.lbl_Bonus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bonus.Location = New System.Drawing.Point(12, 252)
        Me.lbl_Bonus.Name = "lbl_Bonus"
        Me.lbl_Bonus.Size = New System.Drawing.Size(63, 14)
        Me.lbl_Bonus.TabIndex = 54
        Me.lbl_Bonus.Text = "Pay Bonus"
        '
        'lbl_Tax
        '
        Me.lbl_Tax.AutoSize = True
        Me.lbl_Tax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tax.Location = New System.Drawing.Point(12, 225)
        Me.lbl_Tax.Name = "lbl_Tax"
        Me.lbl_Tax.Size = New System.Drawing.Size(62, 14)
        Me.lbl_Tax.TabIndex = 53
        Me.lbl_Tax.Text = "Is Taxable"
        '
        'lbl_ESI
        '
        Me.lbl_ESI.AutoSize = True
        Me.lbl_ESI.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ESI.Location = New System.Drawing.Point(12, 196)
        Me.lbl_ESI.Name = "lbl_ESI"
        Me.lbl_ESI.Size = New System.Drawing.Size(69, 14)
        Me.lbl_ESI.TabIndex = 52
        Me.lbl_ESI.Text = "Deduct ESI"
        '
        'lbl_PF
        '
        Me.lbl_PF.AutoSize = True
        Me.lbl_PF.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PF.Location = New System.Drawing.Point(12, 168)
        Me.lbl_PF.Name = "lbl_PF"
        Me.lbl_PF.Size = New System.Drawing.Size(64, 14)
        Me.lbl_PF.TabIndex = 51
        Me.lbl_PF.Text = "Deduct PF"
        '
        'lbl_Tds
        '
        Me.lbl_Tds.AutoSize = True
        Me.lbl_Tds.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tds.Location = New System.Drawing.Point(12, 140)
        Me.lbl_Tds.Name = "lbl_Tds"
        Me.lbl_Tds.Size = New System.Drawing.Size(86, 14)
        Me.lbl_Tds.TabIndex = 49
        Me.lbl_Tds.Text = "Nature of TDS"
        '
        'lbl_Calc_Type
        '
        Me.lbl_Calc_Type.AutoSize = True
        Me.lbl_Calc_Type.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Calc_Type.Location = New System.Drawing.Point(10, 112)
        Me.lbl_Calc_Type.Name = "lbl_Calc_Type"
        Me.lbl_Calc_Type.Size = New System.Drawing.Size(96, 14)
        Me.lbl_Calc_Type.TabIndex = 48
        Me.lbl_Calc_Type.Text = "Calculation Type"
        '
        'lbl_Calc_Mode
        '
        Me.lbl_Calc_Mode.AutoSize = True
        Me.lbl_Calc_Mode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Calc_Mode.Location = New System.Drawing.Point(10, 84)
        Me.lbl_Calc_Mode.Name = "lbl_Calc_Mode"
        Me.lbl_Calc_Mode.Size = New System.Drawing.Size(98, 14)
        Me.lbl_Calc_Mode.TabIndex = 47
        Me.lbl_Calc_Mode.Text = "Calculation Mode"
        '
        'lbl_Allowance_name
        '
        Me.lbl_Allowance_name.AutoSize = True
        Me.lbl_Allowance_name.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Allowance_name.Location = New System.Drawing.Point(12, 24)
        Me.lbl_Allowance_name.Name = "lbl_Allowance_name"
        Me.lbl_Allowance_name.Size = New System.Drawing.Size(38, 14)
        Me.lbl_Allowance_name.TabIndex = 46
        Me.lbl_Allowance_name.Text = "Name"
        '
        'frm_AllowanceMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(656, 383)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_AllowanceMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_AllowanceMaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnl_Formula.ResumeLayout(False)
        CType(Me.dgv_Allowance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
