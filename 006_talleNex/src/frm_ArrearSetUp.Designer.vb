<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ArrearSetUp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ArrearSetUp))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_remarks = New System.Windows.Forms.Label()
        Me.chk_isactive = New System.Windows.Forms.CheckBox()
        Me.pnl_Formula = New System.Windows.Forms.Panel()
        Me.dgv_Allowance = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_SelectAllowance = New System.Windows.Forms.Button()
        Me.dpl_ApplDate = New CustomDateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_allow_arrears = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_Round_Off = New CustomComboBox()
        Me.lbl_Round_Off = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_Arrear_name = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Arrear_name = New System.Windows.Forms.Label()
        Me.ddl_Grat = New CustomComboBox()
        Me.ddl_Bonus = New CustomComboBox()
        Me.ddl_Tax = New CustomComboBox()
        Me.ddl_ESI = New CustomComboBox()
        Me.ddl_PF = New CustomComboBox()
        Me.lbl_Grat = New System.Windows.Forms.Label()
        Me.lbl_Bonus = New System.Windows.Forms.Label()
        Me.lbl_Tax = New System.Windows.Forms.Label()
        Me.lbl_ESI = New System.Windows.Forms.Label()
        Me.lbl_PF = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnl_Formula.SuspendLayout()
        CType(Me.dgv_Allowance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(744, 34)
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
        Me.btn_Exit.Location = New System.Drawing.Point(660, 1)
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
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(578, 1)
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_remarks)
        Me.GroupBox1.Controls.Add(Me.lbl_remarks)
        Me.GroupBox1.Controls.Add(Me.chk_isactive)
        Me.GroupBox1.Controls.Add(Me.pnl_Formula)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btn_SelectAllowance)
        Me.GroupBox1.Controls.Add(Me.dpl_ApplDate)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txt_allow_arrears)
        Me.GroupBox1.Controls.Add(Me.ddl_Round_Off)
        Me.GroupBox1.Controls.Add(Me.lbl_Round_Off)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txt_Arrear_name)
        Me.GroupBox1.Controls.Add(Me.lbl_Arrear_name)
        Me.GroupBox1.Controls.Add(Me.ddl_Grat)
        Me.GroupBox1.Controls.Add(Me.ddl_Bonus)
        Me.GroupBox1.Controls.Add(Me.ddl_Tax)
        Me.GroupBox1.Controls.Add(Me.ddl_ESI)
        Me.GroupBox1.Controls.Add(Me.ddl_PF)
        Me.GroupBox1.Controls.Add(Me.lbl_Grat)
        Me.GroupBox1.Controls.Add(Me.lbl_Bonus)
        Me.GroupBox1.Controls.Add(Me.lbl_Tax)
        Me.GroupBox1.Controls.Add(Me.lbl_ESI)
        Me.GroupBox1.Controls.Add(Me.lbl_PF)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(689, 283)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ALPHANUMERICWITHSPACESANDSPCL
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(284, 134)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Multiline = True
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_ZERO
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(354, 64)
        Me.txt_remarks.TabIndex = 10
        '
        'lbl_remarks
        '
        Me.lbl_remarks.AutoSize = True
        Me.lbl_remarks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_remarks.Location = New System.Drawing.Point(281, 109)
        Me.lbl_remarks.Name = "lbl_remarks"
        Me.lbl_remarks.Size = New System.Drawing.Size(52, 14)
        Me.lbl_remarks.TabIndex = 168
        Me.lbl_remarks.Text = "Remarks"
        '
        'chk_isactive
        '
        Me.chk_isactive.AutoSize = True
        Me.chk_isactive.Location = New System.Drawing.Point(18, 250)
        Me.chk_isactive.Name = "chk_isactive"
        Me.chk_isactive.Size = New System.Drawing.Size(73, 18)
        Me.chk_isactive.TabIndex = 11
        Me.chk_isactive.Text = "Is Active"
        Me.chk_isactive.UseVisualStyleBackColor = True
        '
        'pnl_Formula
        '
        Me.pnl_Formula.AutoSize = True
        Me.pnl_Formula.BackColor = System.Drawing.Color.Khaki
        Me.pnl_Formula.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Formula.Controls.Add(Me.dgv_Allowance)
        Me.pnl_Formula.Controls.Add(Me.btn_ok)
        Me.pnl_Formula.Location = New System.Drawing.Point(214, 71)
        Me.pnl_Formula.Name = "pnl_Formula"
        Me.pnl_Formula.Size = New System.Drawing.Size(63, 36)
        Me.pnl_Formula.TabIndex = 166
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
        Me.btn_ok.Size = New System.Drawing.Size(63, 26)
        Me.btn_ok.TabIndex = 10
        Me.btn_ok.Text = "&Ok"
        Me.btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ok.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(281, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 14)
        Me.Label1.TabIndex = 165
        Me.Label1.Text = "Select Allowances For Arrear Calculation"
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
        Me.btn_SelectAllowance.Location = New System.Drawing.Point(639, 37)
        Me.btn_SelectAllowance.Name = "btn_SelectAllowance"
        Me.btn_SelectAllowance.Size = New System.Drawing.Size(35, 44)
        Me.btn_SelectAllowance.TabIndex = 9
        Me.btn_SelectAllowance.Text = "+"
        Me.btn_SelectAllowance.UseVisualStyleBackColor = False
        '
        'dpl_ApplDate
        '
        Me.dpl_ApplDate.CustomFormat = "MMM/yyyy"
        Me.dpl_ApplDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpl_ApplDate.Location = New System.Drawing.Point(124, 45)
        Me.dpl_ApplDate.Name = "dpl_ApplDate"
        Me.dpl_ApplDate.Size = New System.Drawing.Size(107, 22)
        Me.dpl_ApplDate.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 14)
        Me.Label4.TabIndex = 163
        Me.Label4.Text = "Applicable Month"
        '
        'txt_allow_arrears
        '
        Me.txt_allow_arrears.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_allow_arrears.CustomInputTypeString = Nothing
        Me.txt_allow_arrears.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_allow_arrears.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_allow_arrears.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_allow_arrears.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ALPHANUMERICWITHSPACESANDSPCL
        Me.txt_allow_arrears.IsValidated = False
        Me.txt_allow_arrears.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_allow_arrears.Location = New System.Drawing.Point(283, 38)
        Me.txt_allow_arrears.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_allow_arrears.MandatoryField = False
        Me.txt_allow_arrears.MaxLength = 200
        Me.txt_allow_arrears.Multiline = True
        Me.txt_allow_arrears.Name = "txt_allow_arrears"
        Me.txt_allow_arrears.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_ZERO
        Me.txt_allow_arrears.ReadOnly = True
        Me.txt_allow_arrears.RegularExpression = Nothing
        Me.txt_allow_arrears.RegularExpressionErrorMessage = Nothing
        Me.txt_allow_arrears.ShowMessage = True
        Me.txt_allow_arrears.Size = New System.Drawing.Size(352, 63)
        Me.txt_allow_arrears.TabIndex = 8
        '
        'ddl_Round_Off
        '
        Me.ddl_Round_Off.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Round_Off.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Round_Off.BindedControl = Nothing
        Me.ddl_Round_Off.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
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
        Me.ddl_Round_Off.DropDownStyle = CustomComboBox.CustomDropDownStyle.Orizzontale
        Me.ddl_Round_Off.DropDownWidth = 66
        Me.ddl_Round_Off.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Round_Off.GridLineHorizontal = False
        Me.ddl_Round_Off.GridLineVertical = False
        Me.ddl_Round_Off.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Round_Off.HighlightBorderOnMouseEvents = True
        Me.ddl_Round_Off.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Round_Off.Location = New System.Drawing.Point(124, 217)
        Me.ddl_Round_Off.ManagingFastMouseMoving = True
        Me.ddl_Round_Off.ManagingFastMouseMovingInterval = 30
        Me.ddl_Round_Off.Name = "ddl_Round_Off"
        Me.ddl_Round_Off.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Round_Off.SelectedItem = Nothing
        Me.ddl_Round_Off.SelectedValue = Nothing
        Me.ddl_Round_Off.Size = New System.Drawing.Size(66, 23)
        Me.ddl_Round_Off.TabIndex = 7
        '
        'lbl_Round_Off
        '
        Me.lbl_Round_Off.AutoSize = True
        Me.lbl_Round_Off.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Round_Off.Location = New System.Drawing.Point(15, 223)
        Me.lbl_Round_Off.Name = "lbl_Round_Off"
        Me.lbl_Round_Off.Size = New System.Drawing.Size(63, 14)
        Me.lbl_Round_Off.TabIndex = 160
        Me.lbl_Round_Off.Text = "Round Off"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(104, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 158
        Me.Label9.Text = "*"
        '
        'txt_Arrear_name
        '
        Me.txt_Arrear_name.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Arrear_name.CustomInputTypeString = Nothing
        Me.txt_Arrear_name.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Arrear_name.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Arrear_name.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Arrear_name.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ALPHANUMERICWITHSPACESANDSPCL
        Me.txt_Arrear_name.IsValidated = False
        Me.txt_Arrear_name.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Arrear_name.Location = New System.Drawing.Point(122, 18)
        Me.txt_Arrear_name.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Arrear_name.MandatoryField = False
        Me.txt_Arrear_name.MaxLength = 50
        Me.txt_Arrear_name.Name = "txt_Arrear_name"
        Me.txt_Arrear_name.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_ZERO
        Me.txt_Arrear_name.RegularExpression = Nothing
        Me.txt_Arrear_name.RegularExpressionErrorMessage = Nothing
        Me.txt_Arrear_name.ShowMessage = True
        Me.txt_Arrear_name.Size = New System.Drawing.Size(150, 22)
        Me.txt_Arrear_name.TabIndex = 0
        '
        'lbl_Arrear_name
        '
        Me.lbl_Arrear_name.AutoSize = True
        Me.lbl_Arrear_name.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Arrear_name.Location = New System.Drawing.Point(15, 21)
        Me.lbl_Arrear_name.Name = "lbl_Arrear_name"
        Me.lbl_Arrear_name.Size = New System.Drawing.Size(75, 14)
        Me.lbl_Arrear_name.TabIndex = 156
        Me.lbl_Arrear_name.Text = "Setup Name"
        '
        'ddl_Grat
        '
        Me.ddl_Grat.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Grat.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Grat.BindedControl = Nothing
        Me.ddl_Grat.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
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
        Me.ddl_Grat.DropDownStyle = CustomComboBox.CustomDropDownStyle.Orizzontale
        Me.ddl_Grat.DropDownWidth = 66
        Me.ddl_Grat.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Grat.GridLineHorizontal = False
        Me.ddl_Grat.GridLineVertical = False
        Me.ddl_Grat.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Grat.HighlightBorderOnMouseEvents = True
        Me.ddl_Grat.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Grat.Location = New System.Drawing.Point(124, 188)
        Me.ddl_Grat.ManagingFastMouseMoving = True
        Me.ddl_Grat.ManagingFastMouseMovingInterval = 30
        Me.ddl_Grat.Name = "ddl_Grat"
        Me.ddl_Grat.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Grat.SelectedItem = Nothing
        Me.ddl_Grat.SelectedValue = Nothing
        Me.ddl_Grat.Size = New System.Drawing.Size(66, 23)
        Me.ddl_Grat.TabIndex = 6
        '
        'ddl_Bonus
        '
        Me.ddl_Bonus.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Bonus.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Bonus.BindedControl = Nothing
        Me.ddl_Bonus.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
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
        Me.ddl_Bonus.DropDownStyle = CustomComboBox.CustomDropDownStyle.Orizzontale
        Me.ddl_Bonus.DropDownWidth = 66
        Me.ddl_Bonus.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Bonus.GridLineHorizontal = False
        Me.ddl_Bonus.GridLineVertical = False
        Me.ddl_Bonus.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Bonus.HighlightBorderOnMouseEvents = True
        Me.ddl_Bonus.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Bonus.Location = New System.Drawing.Point(124, 160)
        Me.ddl_Bonus.ManagingFastMouseMoving = True
        Me.ddl_Bonus.ManagingFastMouseMovingInterval = 30
        Me.ddl_Bonus.Name = "ddl_Bonus"
        Me.ddl_Bonus.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Bonus.SelectedItem = Nothing
        Me.ddl_Bonus.SelectedValue = Nothing
        Me.ddl_Bonus.Size = New System.Drawing.Size(66, 23)
        Me.ddl_Bonus.TabIndex = 5
        '
        'ddl_Tax
        '
        Me.ddl_Tax.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Tax.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Tax.BindedControl = Nothing
        Me.ddl_Tax.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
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
        Me.ddl_Tax.DropDownStyle = CustomComboBox.CustomDropDownStyle.Orizzontale
        Me.ddl_Tax.DropDownWidth = 66
        Me.ddl_Tax.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Tax.GridLineHorizontal = False
        Me.ddl_Tax.GridLineVertical = False
        Me.ddl_Tax.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Tax.HighlightBorderOnMouseEvents = True
        Me.ddl_Tax.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Tax.Location = New System.Drawing.Point(124, 128)
        Me.ddl_Tax.ManagingFastMouseMoving = True
        Me.ddl_Tax.ManagingFastMouseMovingInterval = 30
        Me.ddl_Tax.Name = "ddl_Tax"
        Me.ddl_Tax.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Tax.SelectedItem = Nothing
        Me.ddl_Tax.SelectedValue = Nothing
        Me.ddl_Tax.Size = New System.Drawing.Size(66, 23)
        Me.ddl_Tax.TabIndex = 4
        '
        'ddl_ESI
        '
        Me.ddl_ESI.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ESI.ArrowColor = System.Drawing.Color.Black
        Me.ddl_ESI.BindedControl = Nothing
        Me.ddl_ESI.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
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
        Me.ddl_ESI.DropDownStyle = CustomComboBox.CustomDropDownStyle.Orizzontale
        Me.ddl_ESI.DropDownWidth = 66
        Me.ddl_ESI.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ESI.GridLineHorizontal = False
        Me.ddl_ESI.GridLineVertical = False
        Me.ddl_ESI.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ESI.HighlightBorderOnMouseEvents = True
        Me.ddl_ESI.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_ESI.Location = New System.Drawing.Point(124, 100)
        Me.ddl_ESI.ManagingFastMouseMoving = True
        Me.ddl_ESI.ManagingFastMouseMovingInterval = 30
        Me.ddl_ESI.Name = "ddl_ESI"
        Me.ddl_ESI.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ESI.SelectedItem = Nothing
        Me.ddl_ESI.SelectedValue = Nothing
        Me.ddl_ESI.Size = New System.Drawing.Size(66, 23)
        Me.ddl_ESI.TabIndex = 3
        '
        'ddl_PF
        '
        Me.ddl_PF.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PF.ArrowColor = System.Drawing.Color.Black
        Me.ddl_PF.BindedControl = Nothing
        Me.ddl_PF.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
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
        Me.ddl_PF.DropDownStyle = CustomComboBox.CustomDropDownStyle.Orizzontale
        Me.ddl_PF.DropDownWidth = 66
        Me.ddl_PF.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_PF.GridLineHorizontal = False
        Me.ddl_PF.GridLineVertical = False
        Me.ddl_PF.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_PF.HighlightBorderOnMouseEvents = True
        Me.ddl_PF.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_PF.Location = New System.Drawing.Point(124, 71)
        Me.ddl_PF.ManagingFastMouseMoving = True
        Me.ddl_PF.ManagingFastMouseMovingInterval = 30
        Me.ddl_PF.Name = "ddl_PF"
        Me.ddl_PF.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_PF.SelectedItem = Nothing
        Me.ddl_PF.SelectedValue = Nothing
        Me.ddl_PF.Size = New System.Drawing.Size(66, 23)
        Me.ddl_PF.TabIndex = 2
        '
        'lbl_Grat
        '
        Me.lbl_Grat.AutoSize = True
        Me.lbl_Grat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Grat.Location = New System.Drawing.Point(15, 193)
        Me.lbl_Grat.Name = "lbl_Grat"
        Me.lbl_Grat.Size = New System.Drawing.Size(89, 14)
        Me.lbl_Grat.TabIndex = 65
        Me.lbl_Grat.Text = "Calc. Gratuity ?"
        '
        'lbl_Bonus
        '
        Me.lbl_Bonus.AutoSize = True
        Me.lbl_Bonus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bonus.Location = New System.Drawing.Point(15, 165)
        Me.lbl_Bonus.Name = "lbl_Bonus"
        Me.lbl_Bonus.Size = New System.Drawing.Size(79, 14)
        Me.lbl_Bonus.TabIndex = 64
        Me.lbl_Bonus.Text = "Calc. Bonus ?"
        '
        'lbl_Tax
        '
        Me.lbl_Tax.AutoSize = True
        Me.lbl_Tax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tax.Location = New System.Drawing.Point(15, 134)
        Me.lbl_Tax.Name = "lbl_Tax"
        Me.lbl_Tax.Size = New System.Drawing.Size(59, 14)
        Me.lbl_Tax.TabIndex = 63
        Me.lbl_Tax.Text = "Taxable ?"
        '
        'lbl_ESI
        '
        Me.lbl_ESI.AutoSize = True
        Me.lbl_ESI.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ESI.Location = New System.Drawing.Point(15, 107)
        Me.lbl_ESI.Name = "lbl_ESI"
        Me.lbl_ESI.Size = New System.Drawing.Size(64, 14)
        Me.lbl_ESI.TabIndex = 62
        Me.lbl_ESI.Text = "Calc. ESI ?"
        '
        'lbl_PF
        '
        Me.lbl_PF.AutoSize = True
        Me.lbl_PF.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PF.Location = New System.Drawing.Point(15, 77)
        Me.lbl_PF.Name = "lbl_PF"
        Me.lbl_PF.Size = New System.Drawing.Size(59, 14)
        Me.lbl_PF.TabIndex = 61
        Me.lbl_PF.Text = "Calc. PF ?"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'frm_ArrearSetUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(744, 347)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_ArrearSetUp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnl_Formula.ResumeLayout(False)
        CType(Me.dgv_Allowance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ddl_Grat As CustomComboBox
    Friend WithEvents ddl_Bonus As CustomComboBox
    Friend WithEvents ddl_Tax As CustomComboBox
    Friend WithEvents ddl_ESI As CustomComboBox
    Friend WithEvents ddl_PF As CustomComboBox
    Friend WithEvents lbl_Grat As System.Windows.Forms.Label
    Friend WithEvents lbl_Bonus As System.Windows.Forms.Label
    Friend WithEvents lbl_Tax As System.Windows.Forms.Label
    Friend WithEvents lbl_ESI As System.Windows.Forms.Label
    Friend WithEvents lbl_PF As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_Arrear_name As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Arrear_name As System.Windows.Forms.Label
    Friend WithEvents ddl_Round_Off As CustomComboBox
    Friend WithEvents lbl_Round_Off As System.Windows.Forms.Label
    Friend WithEvents txt_allow_arrears As CustomTextBox.CustomTextBox
    Friend WithEvents dpl_ApplDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_SelectAllowance As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnl_Formula As System.Windows.Forms.Panel
    Friend WithEvents dgv_Allowance As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents chk_isactive As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_remarks As System.Windows.Forms.Label
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
End Class
