<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_bonusSetting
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
        Me.components = New System.ComponentModel.Container
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtp_BonusTo = New CustomDateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtp_BonusFrom = New CustomDateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtp_PayMonth = New CustomDateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_remarks = New System.Windows.Forms.Label
        Me.chk_isactive = New System.Windows.Forms.CheckBox
        Me.dpl_ApplDate = New CustomDateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_bonname = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_bonname = New System.Windows.Forms.Label
        Me.lbl_percentage = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_bonamnt = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_crsarrear = New System.Windows.Forms.CheckBox
        Me.chk_arrear = New System.Windows.Forms.CheckBox
        Me.txt_wages = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_bonamnt = New System.Windows.Forms.Label
        Me.txt_enterval = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_wages = New System.Windows.Forms.Label
        Me.lbl_entrval = New System.Windows.Forms.Label
        Me.ddl_boncalc = New CustomComboBox
        Me.lbl_boncalc = New System.Windows.Forms.Label
        Me.lbl_pfoffcname = New System.Windows.Forms.Label
        Me.txt_min = New CustomTextBox.CustomTextBox(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.pnl_Header.Size = New System.Drawing.Size(455, 34)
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
        Me.btn_Exit.Location = New System.Drawing.Point(371, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(289, 1)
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
        Me.GroupBox1.Controls.Add(Me.dtp_BonusTo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dtp_BonusFrom)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.dtp_PayMonth)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txt_remarks)
        Me.GroupBox1.Controls.Add(Me.lbl_remarks)
        Me.GroupBox1.Controls.Add(Me.chk_isactive)
        Me.GroupBox1.Controls.Add(Me.dpl_ApplDate)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txt_bonname)
        Me.GroupBox1.Controls.Add(Me.lbl_bonname)
        Me.GroupBox1.Controls.Add(Me.lbl_percentage)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txt_bonamnt)
        Me.GroupBox1.Controls.Add(Me.chk_crsarrear)
        Me.GroupBox1.Controls.Add(Me.chk_arrear)
        Me.GroupBox1.Controls.Add(Me.txt_wages)
        Me.GroupBox1.Controls.Add(Me.lbl_bonamnt)
        Me.GroupBox1.Controls.Add(Me.txt_enterval)
        Me.GroupBox1.Controls.Add(Me.lbl_wages)
        Me.GroupBox1.Controls.Add(Me.lbl_entrval)
        Me.GroupBox1.Controls.Add(Me.ddl_boncalc)
        Me.GroupBox1.Controls.Add(Me.lbl_boncalc)
        Me.GroupBox1.Controls.Add(Me.lbl_pfoffcname)
        Me.GroupBox1.Controls.Add(Me.txt_min)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(432, 360)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " "
        '
        'dtp_BonusTo
        '
        Me.dtp_BonusTo.CustomFormat = "MMMM"
        Me.dtp_BonusTo.Enabled = False
        Me.dtp_BonusTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_BonusTo.Location = New System.Drawing.Point(311, 236)
        Me.dtp_BonusTo.Name = "dtp_BonusTo"
        Me.dtp_BonusTo.ShowUpDown = True
        Me.dtp_BonusTo.Size = New System.Drawing.Size(85, 22)
        Me.dtp_BonusTo.TabIndex = 164
        Me.dtp_BonusTo.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(285, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 14)
        Me.Label7.TabIndex = 163
        Me.Label7.Text = "To"
        '
        'dtp_BonusFrom
        '
        Me.dtp_BonusFrom.CustomFormat = "MMMM"
        Me.dtp_BonusFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_BonusFrom.Location = New System.Drawing.Point(200, 236)
        Me.dtp_BonusFrom.Name = "dtp_BonusFrom"
        Me.dtp_BonusFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dtp_BonusFrom.ShowUpDown = True
        Me.dtp_BonusFrom.Size = New System.Drawing.Size(85, 22)
        Me.dtp_BonusFrom.TabIndex = 8
        Me.dtp_BonusFrom.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 241)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 14)
        Me.Label6.TabIndex = 162
        Me.Label6.Text = "Bonus Period"
        '
        'dtp_PayMonth
        '
        Me.dtp_PayMonth.CustomFormat = "MMMM"
        Me.dtp_PayMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_PayMonth.Location = New System.Drawing.Point(200, 209)
        Me.dtp_PayMonth.Name = "dtp_PayMonth"
        Me.dtp_PayMonth.ShowUpDown = True
        Me.dtp_PayMonth.Size = New System.Drawing.Size(85, 22)
        Me.dtp_PayMonth.TabIndex = 7
        Me.dtp_PayMonth.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(17, 216)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 14)
        Me.Label5.TabIndex = 160
        Me.Label5.Text = "Payable Month"
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHA_NUMERIC_SPACE
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(200, 263)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.WHOLE
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(226, 22)
        Me.txt_remarks.TabIndex = 9
        '
        'lbl_remarks
        '
        Me.lbl_remarks.AutoSize = True
        Me.lbl_remarks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_remarks.Location = New System.Drawing.Point(16, 266)
        Me.lbl_remarks.Name = "lbl_remarks"
        Me.lbl_remarks.Size = New System.Drawing.Size(52, 14)
        Me.lbl_remarks.TabIndex = 158
        Me.lbl_remarks.Text = "Remarks"
        '
        'chk_isactive
        '
        Me.chk_isactive.AutoSize = True
        Me.chk_isactive.Location = New System.Drawing.Point(20, 338)
        Me.chk_isactive.Name = "chk_isactive"
        Me.chk_isactive.Size = New System.Drawing.Size(73, 18)
        Me.chk_isactive.TabIndex = 12
        Me.chk_isactive.Text = "Is Active"
        Me.chk_isactive.UseVisualStyleBackColor = True
        '
        'dpl_ApplDate
        '
        Me.dpl_ApplDate.CustomFormat = "MMM/yyyy"
        Me.dpl_ApplDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpl_ApplDate.Location = New System.Drawing.Point(200, 54)
        Me.dpl_ApplDate.Name = "dpl_ApplDate"
        Me.dpl_ApplDate.Size = New System.Drawing.Size(99, 22)
        Me.dpl_ApplDate.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 14)
        Me.Label4.TabIndex = 156
        Me.Label4.Text = "Applicable Month"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(183, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 155
        Me.Label9.Text = "*"
        '
        'txt_bonname
        '
        Me.txt_bonname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_bonname.CustomInputTypeString = Nothing
        Me.txt_bonname.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_bonname.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_bonname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_bonname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHA_NUMERIC_SPACE
        Me.txt_bonname.IsValidated = False
        Me.txt_bonname.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_bonname.Location = New System.Drawing.Point(200, 29)
        Me.txt_bonname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_bonname.MandatoryField = False
        Me.txt_bonname.MaxLength = 30
        Me.txt_bonname.Name = "txt_bonname"
        Me.txt_bonname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.WHOLE
        Me.txt_bonname.RegularExpression = Nothing
        Me.txt_bonname.RegularExpressionErrorMessage = Nothing
        Me.txt_bonname.ShowMessage = True
        Me.txt_bonname.Size = New System.Drawing.Size(226, 22)
        Me.txt_bonname.TabIndex = 0
        '
        'lbl_bonname
        '
        Me.lbl_bonname.AutoSize = True
        Me.lbl_bonname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_bonname.Location = New System.Drawing.Point(17, 32)
        Me.lbl_bonname.Name = "lbl_bonname"
        Me.lbl_bonname.Size = New System.Drawing.Size(75, 14)
        Me.lbl_bonname.TabIndex = 153
        Me.lbl_bonname.Text = "Setup Name"
        '
        'lbl_percentage
        '
        Me.lbl_percentage.AutoSize = True
        Me.lbl_percentage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_percentage.Location = New System.Drawing.Point(263, 135)
        Me.lbl_percentage.Name = "lbl_percentage"
        Me.lbl_percentage.Size = New System.Drawing.Size(18, 13)
        Me.lbl_percentage.TabIndex = 152
        Me.lbl_percentage.Text = "%"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(263, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 151
        Me.Label3.Text = "per year"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(263, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 150
        Me.Label2.Text = "per month"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(244, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 149
        Me.Label1.Text = "per year"
        '
        'txt_bonamnt
        '
        Me.txt_bonamnt.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_bonamnt.CustomInputTypeString = Nothing
        Me.txt_bonamnt.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_bonamnt.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_bonamnt.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_bonamnt.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NUMERIC_STRING
        Me.txt_bonamnt.IsValidated = False
        Me.txt_bonamnt.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_bonamnt.Location = New System.Drawing.Point(200, 183)
        Me.txt_bonamnt.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_bonamnt.MandatoryField = False
        Me.txt_bonamnt.MaxLength = 7
        Me.txt_bonamnt.Name = "txt_bonamnt"
        Me.txt_bonamnt.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.WHOLE
        Me.txt_bonamnt.RegularExpression = Nothing
        Me.txt_bonamnt.RegularExpressionErrorMessage = Nothing
        Me.txt_bonamnt.ShowMessage = True
        Me.txt_bonamnt.Size = New System.Drawing.Size(61, 22)
        Me.txt_bonamnt.TabIndex = 6
        Me.txt_bonamnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chk_crsarrear
        '
        Me.chk_crsarrear.AutoSize = True
        Me.chk_crsarrear.Location = New System.Drawing.Point(20, 314)
        Me.chk_crsarrear.Name = "chk_crsarrear"
        Me.chk_crsarrear.Size = New System.Drawing.Size(227, 18)
        Me.chk_crsarrear.TabIndex = 11
        Me.chk_crsarrear.Text = "Cross Bonus Limit  in Case of Arrears "
        Me.chk_crsarrear.UseVisualStyleBackColor = True
        '
        'chk_arrear
        '
        Me.chk_arrear.AutoSize = True
        Me.chk_arrear.Location = New System.Drawing.Point(20, 290)
        Me.chk_arrear.Name = "chk_arrear"
        Me.chk_arrear.Size = New System.Drawing.Size(129, 18)
        Me.chk_arrear.TabIndex = 10
        Me.chk_arrear.Text = "Bonus on Arrears ?"
        Me.chk_arrear.UseVisualStyleBackColor = True
        '
        'txt_wages
        '
        Me.txt_wages.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_wages.CustomInputTypeString = Nothing
        Me.txt_wages.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_wages.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_wages.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_wages.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NUMERIC_STRING
        Me.txt_wages.IsValidated = False
        Me.txt_wages.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_wages.Location = New System.Drawing.Point(200, 157)
        Me.txt_wages.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_wages.MandatoryField = False
        Me.txt_wages.MaxLength = 6
        Me.txt_wages.Name = "txt_wages"
        Me.txt_wages.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.WHOLE
        Me.txt_wages.RegularExpression = Nothing
        Me.txt_wages.RegularExpressionErrorMessage = Nothing
        Me.txt_wages.ShowMessage = True
        Me.txt_wages.Size = New System.Drawing.Size(61, 22)
        Me.txt_wages.TabIndex = 5
        Me.txt_wages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_bonamnt
        '
        Me.lbl_bonamnt.AutoSize = True
        Me.lbl_bonamnt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_bonamnt.Location = New System.Drawing.Point(17, 186)
        Me.lbl_bonamnt.Name = "lbl_bonamnt"
        Me.lbl_bonamnt.Size = New System.Drawing.Size(117, 14)
        Me.lbl_bonamnt.TabIndex = 142
        Me.lbl_bonamnt.Text = "Max. Bonus Amount"
        '
        'txt_enterval
        '
        Me.txt_enterval.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_enterval.CustomInputTypeString = Nothing
        Me.txt_enterval.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_enterval.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_enterval.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_enterval.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHA_NUMERIC_SPACE
        Me.txt_enterval.IsValidated = False
        Me.txt_enterval.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_enterval.Location = New System.Drawing.Point(200, 131)
        Me.txt_enterval.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_enterval.MandatoryField = False
        Me.txt_enterval.MaxLength = 5
        Me.txt_enterval.Name = "txt_enterval"
        Me.txt_enterval.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.TWOPLACE
        Me.txt_enterval.RegularExpression = Nothing
        Me.txt_enterval.RegularExpressionErrorMessage = Nothing
        Me.txt_enterval.ShowMessage = True
        Me.txt_enterval.Size = New System.Drawing.Size(61, 22)
        Me.txt_enterval.TabIndex = 4
        Me.txt_enterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_wages
        '
        Me.lbl_wages.AutoSize = True
        Me.lbl_wages.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_wages.Location = New System.Drawing.Point(16, 160)
        Me.lbl_wages.Name = "lbl_wages"
        Me.lbl_wages.Size = New System.Drawing.Size(100, 14)
        Me.lbl_wages.TabIndex = 140
        Me.lbl_wages.Text = "Wages for Bonus"
        '
        'lbl_entrval
        '
        Me.lbl_entrval.AutoSize = True
        Me.lbl_entrval.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_entrval.Location = New System.Drawing.Point(16, 134)
        Me.lbl_entrval.Name = "lbl_entrval"
        Me.lbl_entrval.Size = New System.Drawing.Size(71, 14)
        Me.lbl_entrval.TabIndex = 139
        Me.lbl_entrval.Text = "Enter Value"
        '
        'ddl_boncalc
        '
        Me.ddl_boncalc.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_boncalc.ArrowColor = System.Drawing.Color.Black
        Me.ddl_boncalc.BindedControl = Nothing
        Me.ddl_boncalc.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_boncalc.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_boncalc.ColumnNum = 1
        Me.ddl_boncalc.ColumnWidth = "121"
        Me.ddl_boncalc.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_boncalc.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_boncalc.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_boncalc.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_boncalc.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_boncalc.DisplayMember = "Text"
        Me.ddl_boncalc.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_boncalc.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_boncalc.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_boncalc.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_boncalc.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_boncalc.DropDownWidth = 141
        Me.ddl_boncalc.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_boncalc.GridLineHorizontal = False
        Me.ddl_boncalc.GridLineVertical = False
        Me.ddl_boncalc.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_boncalc.HighlightBorderOnMouseEvents = True
        Me.ddl_boncalc.IntegralHeight = False
        Me.ddl_boncalc.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_boncalc.Location = New System.Drawing.Point(200, 104)
        Me.ddl_boncalc.ManagingFastMouseMoving = True
        Me.ddl_boncalc.ManagingFastMouseMovingInterval = 30
        Me.ddl_boncalc.Name = "ddl_boncalc"
        Me.ddl_boncalc.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_boncalc.SelectedItem = Nothing
        Me.ddl_boncalc.SelectedValue = Nothing
        Me.ddl_boncalc.Size = New System.Drawing.Size(92, 23)
        Me.ddl_boncalc.TabIndex = 3
        '
        'lbl_boncalc
        '
        Me.lbl_boncalc.AutoSize = True
        Me.lbl_boncalc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_boncalc.Location = New System.Drawing.Point(16, 108)
        Me.lbl_boncalc.Name = "lbl_boncalc"
        Me.lbl_boncalc.Size = New System.Drawing.Size(182, 14)
        Me.lbl_boncalc.TabIndex = 96
        Me.lbl_boncalc.Text = "Bonus Calculation Mode Monthly"
        '
        'lbl_pfoffcname
        '
        Me.lbl_pfoffcname.AutoSize = True
        Me.lbl_pfoffcname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pfoffcname.Location = New System.Drawing.Point(16, 83)
        Me.lbl_pfoffcname.Name = "lbl_pfoffcname"
        Me.lbl_pfoffcname.Size = New System.Drawing.Size(167, 14)
        Me.lbl_pfoffcname.TabIndex = 95
        Me.lbl_pfoffcname.Text = "Min. Working Days  for Bonus"
        '
        'txt_min
        '
        Me.txt_min.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_min.CustomInputTypeString = Nothing
        Me.txt_min.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_min.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_min.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_min.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NUMERIC_STRING
        Me.txt_min.IsValidated = False
        Me.txt_min.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_min.Location = New System.Drawing.Point(200, 79)
        Me.txt_min.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_min.MandatoryField = False
        Me.txt_min.MaxLength = 3
        Me.txt_min.Name = "txt_min"
        Me.txt_min.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.WHOLE
        Me.txt_min.RegularExpression = Nothing
        Me.txt_min.RegularExpressionErrorMessage = Nothing
        Me.txt_min.ShowMessage = True
        Me.txt_min.Size = New System.Drawing.Size(42, 22)
        Me.txt_min.TabIndex = 2
        Me.txt_min.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'frm_bonusSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 405)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnl_Header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_bonusSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_min As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_pfoffcname As System.Windows.Forms.Label
    Friend WithEvents lbl_boncalc As System.Windows.Forms.Label
    Friend WithEvents ddl_boncalc As CustomComboBox
    Friend WithEvents lbl_entrval As System.Windows.Forms.Label
    Friend WithEvents lbl_bonamnt As System.Windows.Forms.Label
    Friend WithEvents txt_enterval As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_wages As System.Windows.Forms.Label
    Friend WithEvents txt_wages As CustomTextBox.CustomTextBox
    Friend WithEvents chk_arrear As System.Windows.Forms.CheckBox
    Friend WithEvents chk_crsarrear As System.Windows.Forms.CheckBox
    Friend WithEvents txt_bonamnt As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_percentage As System.Windows.Forms.Label
    Friend WithEvents txt_bonname As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_bonname As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dpl_ApplDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chk_isactive As System.Windows.Forms.CheckBox
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_remarks As System.Windows.Forms.Label
    Friend WithEvents dtp_BonusFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtp_PayMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtp_BonusTo As System.Windows.Forms.DateTimePicker
End Class
