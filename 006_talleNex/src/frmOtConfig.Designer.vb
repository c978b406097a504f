<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOtConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOtConfig))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Hours = New System.Windows.Forms.Label()
        Me.txt_ot_as_shift_hrs = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Lbl_FormulaValidation = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_maxwages = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_roundoff = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_roundoff = New System.Windows.Forms.Label()
        Me.btn_SelectAllowance = New System.Windows.Forms.Button()
        Me.LblRate = New System.Windows.Forms.Label()
        Me.pnl_Formula = New System.Windows.Forms.Panel()
        Me.dgv_Allowance = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.chk_isactive = New System.Windows.Forms.CheckBox()
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_remarks = New System.Windows.Forms.Label()
        Me.lbl_ApplDate = New System.Windows.Forms.Label()
        Me.dpl_ApplDate = New CustomDateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_otname = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_otname = New System.Windows.Forms.Label()
        Me.txt_formula = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_formula = New System.Windows.Forms.Label()
        Me.chk_calcOnEsic = New System.Windows.Forms.CheckBox()
        Me.chk_OtinPslip = New System.Windows.Forms.CheckBox()
        Me.ddl_roundoff_type = New CustomComboBox()
        Me.txt_maxot = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_roundoff_type = New System.Windows.Forms.Label()
        Me.lbl_maxot = New System.Windows.Forms.Label()
        Me.txt_Payrate = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Payrate = New System.Windows.Forms.Label()
        Me.ddl_Calc_Mode = New CustomComboBox()
        Me.lbl_Calc_Mode = New System.Windows.Forms.Label()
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
        Me.pnl_Header.Controls.Add(Me.btn_Apply)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(823, 34)
        Me.pnl_Header.TabIndex = 0
        '
        'btn_Apply
        '
        Me.btn_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Apply.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Apply.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Apply.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Apply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Apply.ForeColor = System.Drawing.Color.White
        Me.btn_Apply.Image = My.Resources.Resources.Ok_icon
        Me.btn_Apply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Apply.Location = New System.Drawing.Point(598, 0)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(138, 30)
        Me.btn_Apply.TabIndex = 214
        Me.btn_Apply.Text = "&Apply to Employee"
        Me.btn_Apply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Apply.UseVisualStyleBackColor = False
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
        Me.btn_Exit.Location = New System.Drawing.Point(739, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(516, 1)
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
        Me.GroupBox1.Controls.Add(Me.lbl_Hours)
        Me.GroupBox1.Controls.Add(Me.txt_ot_as_shift_hrs)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Lbl_FormulaValidation)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txt_maxwages)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txt_roundoff)
        Me.GroupBox1.Controls.Add(Me.lbl_roundoff)
        Me.GroupBox1.Controls.Add(Me.btn_SelectAllowance)
        Me.GroupBox1.Controls.Add(Me.LblRate)
        Me.GroupBox1.Controls.Add(Me.pnl_Formula)
        Me.GroupBox1.Controls.Add(Me.chk_isactive)
        Me.GroupBox1.Controls.Add(Me.txt_remarks)
        Me.GroupBox1.Controls.Add(Me.lbl_remarks)
        Me.GroupBox1.Controls.Add(Me.lbl_ApplDate)
        Me.GroupBox1.Controls.Add(Me.dpl_ApplDate)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txt_otname)
        Me.GroupBox1.Controls.Add(Me.lbl_otname)
        Me.GroupBox1.Controls.Add(Me.txt_formula)
        Me.GroupBox1.Controls.Add(Me.lbl_formula)
        Me.GroupBox1.Controls.Add(Me.chk_calcOnEsic)
        Me.GroupBox1.Controls.Add(Me.chk_OtinPslip)
        Me.GroupBox1.Controls.Add(Me.ddl_roundoff_type)
        Me.GroupBox1.Controls.Add(Me.txt_maxot)
        Me.GroupBox1.Controls.Add(Me.lbl_roundoff_type)
        Me.GroupBox1.Controls.Add(Me.lbl_maxot)
        Me.GroupBox1.Controls.Add(Me.txt_Payrate)
        Me.GroupBox1.Controls.Add(Me.lbl_Payrate)
        Me.GroupBox1.Controls.Add(Me.ddl_Calc_Mode)
        Me.GroupBox1.Controls.Add(Me.lbl_Calc_Mode)
        Me.GroupBox1.Location = New System.Drawing.Point(34, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(748, 296)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lbl_Hours
        '
        Me.lbl_Hours.AutoSize = True
        Me.lbl_Hours.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hours.Location = New System.Drawing.Point(468, 217)
        Me.lbl_Hours.Name = "lbl_Hours"
        Me.lbl_Hours.Size = New System.Drawing.Size(0, 14)
        Me.lbl_Hours.TabIndex = 217
        '
        'txt_ot_as_shift_hrs
        '
        Me.txt_ot_as_shift_hrs.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_ot_as_shift_hrs.CustomInputTypeString = Nothing
        Me.txt_ot_as_shift_hrs.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_ot_as_shift_hrs.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_ot_as_shift_hrs.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ot_as_shift_hrs.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_POSITIVEINTEGER
        Me.txt_ot_as_shift_hrs.IsValidated = False
        Me.txt_ot_as_shift_hrs.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ot_as_shift_hrs.Location = New System.Drawing.Point(396, 214)
        Me.txt_ot_as_shift_hrs.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ot_as_shift_hrs.MandatoryField = False
        Me.txt_ot_as_shift_hrs.MaxLength = 5
        Me.txt_ot_as_shift_hrs.Name = "txt_ot_as_shift_hrs"
        Me.txt_ot_as_shift_hrs.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_ot_as_shift_hrs.RegularExpression = Nothing
        Me.txt_ot_as_shift_hrs.RegularExpressionErrorMessage = Nothing
        Me.txt_ot_as_shift_hrs.ShowMessage = True
        Me.txt_ot_as_shift_hrs.Size = New System.Drawing.Size(66, 22)
        Me.txt_ot_as_shift_hrs.TabIndex = 216
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(17, 217)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(373, 14)
        Me.Label5.TabIndex = 215
        Me.Label5.Text = "Treat Shift Hour as OT Hours if OT duration is larger than (minute)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(557, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 11)
        Me.Label4.TabIndex = 214
        Me.Label4.Text = "( 0 as default )"
        '
        'Lbl_FormulaValidation
        '
        Me.Lbl_FormulaValidation.AutoSize = True
        Me.Lbl_FormulaValidation.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormulaValidation.ForeColor = System.Drawing.Color.Red
        Me.Lbl_FormulaValidation.Location = New System.Drawing.Point(418, 53)
        Me.Lbl_FormulaValidation.Name = "Lbl_FormulaValidation"
        Me.Lbl_FormulaValidation.Size = New System.Drawing.Size(15, 14)
        Me.Lbl_FormulaValidation.TabIndex = 213
        Me.Lbl_FormulaValidation.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(133, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 14)
        Me.Label3.TabIndex = 211
        Me.Label3.Text = "*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(133, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 14)
        Me.Label2.TabIndex = 210
        Me.Label2.Text = "*"
        '
        'txt_maxwages
        '
        Me.txt_maxwages.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_maxwages.CustomInputTypeString = Nothing
        Me.txt_maxwages.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_maxwages.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_maxwages.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_maxwages.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_POSITIVEINTEGER
        Me.txt_maxwages.IsValidated = False
        Me.txt_maxwages.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_maxwages.Location = New System.Drawing.Point(440, 115)
        Me.txt_maxwages.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_maxwages.MandatoryField = False
        Me.txt_maxwages.MaxLength = 8
        Me.txt_maxwages.Name = "txt_maxwages"
        Me.txt_maxwages.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_maxwages.RegularExpression = Nothing
        Me.txt_maxwages.RegularExpressionErrorMessage = Nothing
        Me.txt_maxwages.ShowMessage = True
        Me.txt_maxwages.Size = New System.Drawing.Size(114, 22)
        Me.txt_maxwages.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(327, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 14)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = "Max wages for OT"
        '
        'txt_roundoff
        '
        Me.txt_roundoff.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_roundoff.CustomInputTypeString = Nothing
        Me.txt_roundoff.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_roundoff.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_roundoff.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_roundoff.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_POSITIVEINTEGER
        Me.txt_roundoff.IsValidated = False
        Me.txt_roundoff.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_roundoff.Location = New System.Drawing.Point(150, 136)
        Me.txt_roundoff.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_roundoff.MandatoryField = False
        Me.txt_roundoff.MaxLength = 3
        Me.txt_roundoff.Name = "txt_roundoff"
        Me.txt_roundoff.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_roundoff.RegularExpression = Nothing
        Me.txt_roundoff.RegularExpressionErrorMessage = Nothing
        Me.txt_roundoff.ShowMessage = True
        Me.txt_roundoff.Size = New System.Drawing.Size(66, 22)
        Me.txt_roundoff.TabIndex = 6
        '
        'lbl_roundoff
        '
        Me.lbl_roundoff.AutoSize = True
        Me.lbl_roundoff.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_roundoff.Location = New System.Drawing.Point(17, 136)
        Me.lbl_roundoff.Name = "lbl_roundoff"
        Me.lbl_roundoff.Size = New System.Drawing.Size(110, 14)
        Me.lbl_roundoff.TabIndex = 208
        Me.lbl_roundoff.Text = "Round Off OT Min."
        '
        'btn_SelectAllowance
        '
        Me.btn_SelectAllowance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SelectAllowance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SelectAllowance.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SelectAllowance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SelectAllowance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SelectAllowance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SelectAllowance.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btn_SelectAllowance.Location = New System.Drawing.Point(701, 46)
        Me.btn_SelectAllowance.Name = "btn_SelectAllowance"
        Me.btn_SelectAllowance.Size = New System.Drawing.Size(39, 46)
        Me.btn_SelectAllowance.TabIndex = 206
        Me.btn_SelectAllowance.Text = "+"
        Me.btn_SelectAllowance.UseVisualStyleBackColor = False
        '
        'LblRate
        '
        Me.LblRate.AutoSize = True
        Me.LblRate.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRate.Location = New System.Drawing.Point(217, 80)
        Me.LblRate.Name = "LblRate"
        Me.LblRate.Size = New System.Drawing.Size(33, 11)
        Me.LblRate.TabIndex = 205
        Me.LblRate.Text = "(times)"
        '
        'pnl_Formula
        '
        Me.pnl_Formula.AutoSize = True
        Me.pnl_Formula.BackColor = System.Drawing.Color.Khaki
        Me.pnl_Formula.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Formula.Controls.Add(Me.dgv_Allowance)
        Me.pnl_Formula.Controls.Add(Me.btn_ok)
        Me.pnl_Formula.Location = New System.Drawing.Point(335, 66)
        Me.pnl_Formula.Name = "pnl_Formula"
        Me.pnl_Formula.Size = New System.Drawing.Size(63, 36)
        Me.pnl_Formula.TabIndex = 204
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
        Me.btn_ok.Location = New System.Drawing.Point(1, 9)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(60, 26)
        Me.btn_ok.TabIndex = 114
        Me.btn_ok.Text = "&Ok"
        Me.btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ok.UseVisualStyleBackColor = False
        '
        'chk_isactive
        '
        Me.chk_isactive.AutoSize = True
        Me.chk_isactive.Checked = True
        Me.chk_isactive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_isactive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_isactive.Location = New System.Drawing.Point(351, 256)
        Me.chk_isactive.Name = "chk_isactive"
        Me.chk_isactive.Size = New System.Drawing.Size(73, 18)
        Me.chk_isactive.TabIndex = 11
        Me.chk_isactive.Text = "Is Active"
        Me.chk_isactive.UseVisualStyleBackColor = True
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(437, 149)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Multiline = True
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(262, 47)
        Me.txt_remarks.TabIndex = 9
        '
        'lbl_remarks
        '
        Me.lbl_remarks.AutoSize = True
        Me.lbl_remarks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_remarks.Location = New System.Drawing.Point(328, 151)
        Me.lbl_remarks.Name = "lbl_remarks"
        Me.lbl_remarks.Size = New System.Drawing.Size(52, 14)
        Me.lbl_remarks.TabIndex = 203
        Me.lbl_remarks.Text = "Remarks"
        '
        'lbl_ApplDate
        '
        Me.lbl_ApplDate.AutoSize = True
        Me.lbl_ApplDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ApplDate.Location = New System.Drawing.Point(328, 21)
        Me.lbl_ApplDate.Name = "lbl_ApplDate"
        Me.lbl_ApplDate.Size = New System.Drawing.Size(100, 14)
        Me.lbl_ApplDate.TabIndex = 114
        Me.lbl_ApplDate.Text = "Applicable Month"
        '
        'dpl_ApplDate
        '
        Me.dpl_ApplDate.CustomFormat = "MMM/yyyy"
        Me.dpl_ApplDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpl_ApplDate.Location = New System.Drawing.Point(437, 18)
        Me.dpl_ApplDate.Name = "dpl_ApplDate"
        Me.dpl_ApplDate.Size = New System.Drawing.Size(93, 22)
        Me.dpl_ApplDate.TabIndex = 1
        Me.dpl_ApplDate.Value = New Date(2015, 2, 1, 0, 0, 0, 0)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(133, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 113
        Me.Label9.Text = "*"
        '
        'txt_otname
        '
        Me.txt_otname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_otname.CustomInputTypeString = Nothing
        Me.txt_otname.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_otname.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_otname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_otname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING
        Me.txt_otname.IsValidated = False
        Me.txt_otname.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_otname.Location = New System.Drawing.Point(150, 16)
        Me.txt_otname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_otname.MandatoryField = False
        Me.txt_otname.MaxLength = 30
        Me.txt_otname.Name = "txt_otname"
        Me.txt_otname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_otname.RegularExpression = Nothing
        Me.txt_otname.RegularExpressionErrorMessage = Nothing
        Me.txt_otname.ShowMessage = True
        Me.txt_otname.Size = New System.Drawing.Size(150, 22)
        Me.txt_otname.TabIndex = 0
        '
        'lbl_otname
        '
        Me.lbl_otname.AutoSize = True
        Me.lbl_otname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_otname.Location = New System.Drawing.Point(17, 21)
        Me.lbl_otname.Name = "lbl_otname"
        Me.lbl_otname.Size = New System.Drawing.Size(75, 14)
        Me.lbl_otname.TabIndex = 112
        Me.lbl_otname.Text = "Setup Name"
        '
        'txt_formula
        '
        Me.txt_formula.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_formula.CustomInputTypeString = Nothing
        Me.txt_formula.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_formula.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_formula.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_formula.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING
        Me.txt_formula.IsValidated = False
        Me.txt_formula.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_formula.Location = New System.Drawing.Point(437, 46)
        Me.txt_formula.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_formula.MandatoryField = False
        Me.txt_formula.MaxLength = 200
        Me.txt_formula.Multiline = True
        Me.txt_formula.Name = "txt_formula"
        Me.txt_formula.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_formula.ReadOnly = True
        Me.txt_formula.RegularExpression = Nothing
        Me.txt_formula.RegularExpressionErrorMessage = Nothing
        Me.txt_formula.ShowMessage = True
        Me.txt_formula.Size = New System.Drawing.Size(262, 53)
        Me.txt_formula.TabIndex = 3
        '
        'lbl_formula
        '
        Me.lbl_formula.AutoSize = True
        Me.lbl_formula.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_formula.Location = New System.Drawing.Point(328, 48)
        Me.lbl_formula.Name = "lbl_formula"
        Me.lbl_formula.Size = New System.Drawing.Size(49, 14)
        Me.lbl_formula.TabIndex = 111
        Me.lbl_formula.Text = "Formula"
        '
        'chk_calcOnEsic
        '
        Me.chk_calcOnEsic.AutoSize = True
        Me.chk_calcOnEsic.Location = New System.Drawing.Point(152, 256)
        Me.chk_calcOnEsic.Name = "chk_calcOnEsic"
        Me.chk_calcOnEsic.Size = New System.Drawing.Size(190, 18)
        Me.chk_calcOnEsic.TabIndex = 10
        Me.chk_calcOnEsic.Text = "Calculate ESIC on OT Amount"
        Me.chk_calcOnEsic.UseVisualStyleBackColor = True
        '
        'chk_OtinPslip
        '
        Me.chk_OtinPslip.AutoSize = True
        Me.chk_OtinPslip.Location = New System.Drawing.Point(19, 256)
        Me.chk_OtinPslip.Name = "chk_OtinPslip"
        Me.chk_OtinPslip.Size = New System.Drawing.Size(130, 18)
        Me.chk_OtinPslip.TabIndex = 9
        Me.chk_OtinPslip.Text = "Show OT in Payslip"
        Me.chk_OtinPslip.UseVisualStyleBackColor = True
        '
        'ddl_roundoff_type
        '
        Me.ddl_roundoff_type.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_roundoff_type.ArrowColor = System.Drawing.Color.Black
        Me.ddl_roundoff_type.BindedControl = Nothing
        Me.ddl_roundoff_type.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_roundoff_type.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_roundoff_type.ColumnNum = 1
        Me.ddl_roundoff_type.ColumnWidth = "121"
        Me.ddl_roundoff_type.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_roundoff_type.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_roundoff_type.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_roundoff_type.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_roundoff_type.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_roundoff_type.DisplayMember = "Text"
        Me.ddl_roundoff_type.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_roundoff_type.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_roundoff_type.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_roundoff_type.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_roundoff_type.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_roundoff_type.DropDownWidth = 66
        Me.ddl_roundoff_type.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_roundoff_type.GridLineHorizontal = False
        Me.ddl_roundoff_type.GridLineVertical = False
        Me.ddl_roundoff_type.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_roundoff_type.HighlightBorderOnMouseEvents = True
        Me.ddl_roundoff_type.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_roundoff_type.Location = New System.Drawing.Point(149, 162)
        Me.ddl_roundoff_type.ManagingFastMouseMoving = True
        Me.ddl_roundoff_type.ManagingFastMouseMovingInterval = 30
        Me.ddl_roundoff_type.Name = "ddl_roundoff_type"
        Me.ddl_roundoff_type.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_roundoff_type.SelectedItem = Nothing
        Me.ddl_roundoff_type.SelectedValue = Nothing
        Me.ddl_roundoff_type.Size = New System.Drawing.Size(66, 23)
        Me.ddl_roundoff_type.TabIndex = 7
        '
        'txt_maxot
        '
        Me.txt_maxot.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_maxot.CustomInputTypeString = Nothing
        Me.txt_maxot.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_maxot.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_maxot.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_maxot.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_POSITIVEFLOATING_F
        Me.txt_maxot.IsValidated = False
        Me.txt_maxot.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_maxot.Location = New System.Drawing.Point(150, 104)
        Me.txt_maxot.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_maxot.MandatoryField = False
        Me.txt_maxot.MaxLength = 2
        Me.txt_maxot.Name = "txt_maxot"
        Me.txt_maxot.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_maxot.RegularExpression = Nothing
        Me.txt_maxot.RegularExpressionErrorMessage = Nothing
        Me.txt_maxot.ShowMessage = True
        Me.txt_maxot.Size = New System.Drawing.Size(66, 22)
        Me.txt_maxot.TabIndex = 5
        '
        'lbl_roundoff_type
        '
        Me.lbl_roundoff_type.AutoSize = True
        Me.lbl_roundoff_type.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_roundoff_type.Location = New System.Drawing.Point(17, 166)
        Me.lbl_roundoff_type.Name = "lbl_roundoff_type"
        Me.lbl_roundoff_type.Size = New System.Drawing.Size(95, 14)
        Me.lbl_roundoff_type.TabIndex = 107
        Me.lbl_roundoff_type.Text = "Round Off Type"
        '
        'lbl_maxot
        '
        Me.lbl_maxot.AutoSize = True
        Me.lbl_maxot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_maxot.Location = New System.Drawing.Point(17, 107)
        Me.lbl_maxot.Name = "lbl_maxot"
        Me.lbl_maxot.Size = New System.Drawing.Size(109, 14)
        Me.lbl_maxot.TabIndex = 105
        Me.lbl_maxot.Text = "Max OT Hours/Day"
        '
        'txt_Payrate
        '
        Me.txt_Payrate.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Payrate.CustomInputTypeString = Nothing
        Me.txt_Payrate.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Payrate.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Payrate.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Payrate.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_POSITIVEFLOATING_F
        Me.txt_Payrate.IsValidated = False
        Me.txt_Payrate.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Payrate.Location = New System.Drawing.Point(149, 75)
        Me.txt_Payrate.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Payrate.MandatoryField = False
        Me.txt_Payrate.MaxLength = 5
        Me.txt_Payrate.Name = "txt_Payrate"
        Me.txt_Payrate.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_2
        Me.txt_Payrate.RegularExpression = ""
        Me.txt_Payrate.RegularExpressionErrorMessage = Nothing
        Me.txt_Payrate.ShowMessage = True
        Me.txt_Payrate.Size = New System.Drawing.Size(66, 22)
        Me.txt_Payrate.TabIndex = 4
        '
        'lbl_Payrate
        '
        Me.lbl_Payrate.AutoSize = True
        Me.lbl_Payrate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Payrate.Location = New System.Drawing.Point(17, 78)
        Me.lbl_Payrate.Name = "lbl_Payrate"
        Me.lbl_Payrate.Size = New System.Drawing.Size(77, 14)
        Me.lbl_Payrate.TabIndex = 104
        Me.lbl_Payrate.Text = "Payable Rate"
        '
        'ddl_Calc_Mode
        '
        Me.ddl_Calc_Mode.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Calc_Mode.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Calc_Mode.BindedControl = Nothing
        Me.ddl_Calc_Mode.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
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
        Me.ddl_Calc_Mode.DropDownWidth = 113
        Me.ddl_Calc_Mode.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Calc_Mode.GridLineHorizontal = False
        Me.ddl_Calc_Mode.GridLineVertical = False
        Me.ddl_Calc_Mode.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Calc_Mode.HighlightBorderOnMouseEvents = True
        Me.ddl_Calc_Mode.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Calc_Mode.Location = New System.Drawing.Point(150, 44)
        Me.ddl_Calc_Mode.ManagingFastMouseMoving = True
        Me.ddl_Calc_Mode.ManagingFastMouseMovingInterval = 30
        Me.ddl_Calc_Mode.Name = "ddl_Calc_Mode"
        Me.ddl_Calc_Mode.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Calc_Mode.SelectedItem = Nothing
        Me.ddl_Calc_Mode.SelectedValue = Nothing
        Me.ddl_Calc_Mode.Size = New System.Drawing.Size(113, 23)
        Me.ddl_Calc_Mode.TabIndex = 2
        '
        'lbl_Calc_Mode
        '
        Me.lbl_Calc_Mode.AutoSize = True
        Me.lbl_Calc_Mode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Calc_Mode.Location = New System.Drawing.Point(17, 47)
        Me.lbl_Calc_Mode.Name = "lbl_Calc_Mode"
        Me.lbl_Calc_Mode.Size = New System.Drawing.Size(98, 14)
        Me.lbl_Calc_Mode.TabIndex = 99
        Me.lbl_Calc_Mode.Text = "Calculation Mode"
        '
        'frmOtConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(823, 380)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmOtConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmOtConfig"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnl_Formula.ResumeLayout(False)
        CType(Me.dgv_Allowance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_ApplDate As System.Windows.Forms.Label
    Friend WithEvents dpl_ApplDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_otname As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_otname As System.Windows.Forms.Label
    Friend WithEvents txt_formula As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_formula As System.Windows.Forms.Label
    Friend WithEvents chk_calcOnEsic As System.Windows.Forms.CheckBox
    Friend WithEvents chk_OtinPslip As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_roundoff_type As CustomComboBox
    Friend WithEvents txt_maxot As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_roundoff_type As System.Windows.Forms.Label
    Friend WithEvents lbl_maxot As System.Windows.Forms.Label
    Friend WithEvents txt_Payrate As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Payrate As System.Windows.Forms.Label
    Friend WithEvents ddl_Calc_Mode As CustomComboBox
    Friend WithEvents lbl_Calc_Mode As System.Windows.Forms.Label
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_remarks As System.Windows.Forms.Label
    Friend WithEvents chk_isactive As System.Windows.Forms.CheckBox
    Friend WithEvents pnl_Formula As System.Windows.Forms.Panel
    Friend WithEvents dgv_Allowance As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents LblRate As System.Windows.Forms.Label
    Friend WithEvents btn_SelectAllowance As System.Windows.Forms.Button
    Friend WithEvents txt_roundoff As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_roundoff As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_maxwages As CustomTextBox.CustomTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_FormulaValidation As System.Windows.Forms.Label
    Friend WithEvents btn_Apply As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Hours As System.Windows.Forms.Label
    Friend WithEvents txt_ot_as_shift_hrs As CustomTextBox.CustomTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
