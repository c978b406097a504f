<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CategoryMaster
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_Remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_CategoryName = New CustomTextBox.CustomTextBox(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.dgv_RulesList = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Grp_Controls = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_ProbationPeriod = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtp_DayTill = New CustomDateTimePicker()
        Me.dtp_DayFrom = New CustomDateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ddl_WeeklyOff_II = New System.Windows.Forms.ComboBox()
        Me.ddl_WeeklyOff_I = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp_Applicable = New CustomDateTimePicker()
        Me.dgv_WeeklyII_Status = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.rbtn_Early_Late = New System.Windows.Forms.RadioButton()
        Me.rbtn_Work_ShiftHr = New System.Windows.Forms.RadioButton()
        Me.rbtn_Out_ShiftEnd = New System.Windows.Forms.RadioButton()
        Me.chk_OTOption = New System.Windows.Forms.CheckBox()
        Me.Grp_RuleList = New System.Windows.Forms.GroupBox()
        Me.Pnl_OtConfig = New System.Windows.Forms.Panel()
        Me.pnl_AutoShift = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_AutoShiftLate = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_AutoShiftEarly = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_AutoShift = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chk_AutoShift = New System.Windows.Forms.CheckBox()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_RulesList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp_Controls.SuspendLayout()
        CType(Me.dgv_WeeklyII_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.Grp_RuleList.SuspendLayout()
        Me.Pnl_OtConfig.SuspendLayout()
        Me.pnl_AutoShift.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 14)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Remarks"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 14)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Group Name"
        '
        'txt_Remarks
        '
        Me.txt_Remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Remarks.CustomInputTypeString = Nothing
        Me.txt_Remarks.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Remarks.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ALPHABETS_AND_SPACE_ONLY
        Me.txt_Remarks.IsValidated = False
        Me.txt_Remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.Location = New System.Drawing.Point(113, 61)
        Me.txt_Remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Remarks.MandatoryField = False
        Me.txt_Remarks.MaxLength = 200
        Me.txt_Remarks.Name = "txt_Remarks"
        Me.txt_Remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_ZERO
        Me.txt_Remarks.RegularExpression = Nothing
        Me.txt_Remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_Remarks.ShowMessage = True
        Me.txt_Remarks.Size = New System.Drawing.Size(272, 22)
        Me.txt_Remarks.TabIndex = 5
        '
        'txt_CategoryName
        '
        Me.txt_CategoryName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_CategoryName.CustomInputTypeString = Nothing
        Me.txt_CategoryName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_CategoryName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_CategoryName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_CategoryName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ALPHABETS_AND_SPACE_ONLY
        Me.txt_CategoryName.IsValidated = False
        Me.txt_CategoryName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_CategoryName.Location = New System.Drawing.Point(113, 12)
        Me.txt_CategoryName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_CategoryName.MandatoryField = False
        Me.txt_CategoryName.MaxLength = 50
        Me.txt_CategoryName.Name = "txt_CategoryName"
        Me.txt_CategoryName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_ZERO
        Me.txt_CategoryName.RegularExpression = Nothing
        Me.txt_CategoryName.RegularExpressionErrorMessage = Nothing
        Me.txt_CategoryName.ShowMessage = True
        Me.txt_CategoryName.Size = New System.Drawing.Size(272, 22)
        Me.txt_CategoryName.TabIndex = 0
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'dgv_RulesList
        '
        Me.dgv_RulesList.AllowUserToResizeRows = False
        Me.dgv_RulesList.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_RulesList.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_RulesList.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_RulesList.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_RulesList.CellForeColor = System.Drawing.Color.Black
        Me.dgv_RulesList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_RulesList.GridDateFormat = Nothing
        Me.dgv_RulesList.Location = New System.Drawing.Point(0, 17)
        Me.dgv_RulesList.Name = "dgv_RulesList"
        Me.dgv_RulesList.RowHeadersVisible = False
        Me.dgv_RulesList.Size = New System.Drawing.Size(796, 423)
        Me.dgv_RulesList.TabIndex = 2
        '
        'Grp_Controls
        '
        Me.Grp_Controls.Controls.Add(Me.Label12)
        Me.Grp_Controls.Controls.Add(Me.txt_ProbationPeriod)
        Me.Grp_Controls.Controls.Add(Me.Label11)
        Me.Grp_Controls.Controls.Add(Me.Label10)
        Me.Grp_Controls.Controls.Add(Me.dtp_DayTill)
        Me.Grp_Controls.Controls.Add(Me.dtp_DayFrom)
        Me.Grp_Controls.Controls.Add(Me.Label9)
        Me.Grp_Controls.Controls.Add(Me.ddl_WeeklyOff_II)
        Me.Grp_Controls.Controls.Add(Me.ddl_WeeklyOff_I)
        Me.Grp_Controls.Controls.Add(Me.Label5)
        Me.Grp_Controls.Controls.Add(Me.Label6)
        Me.Grp_Controls.Controls.Add(Me.Label1)
        Me.Grp_Controls.Controls.Add(Me.dtp_Applicable)
        Me.Grp_Controls.Controls.Add(Me.Label2)
        Me.Grp_Controls.Controls.Add(Me.txt_CategoryName)
        Me.Grp_Controls.Controls.Add(Me.Label4)
        Me.Grp_Controls.Controls.Add(Me.txt_Remarks)
        Me.Grp_Controls.Location = New System.Drawing.Point(6, 31)
        Me.Grp_Controls.Name = "Grp_Controls"
        Me.Grp_Controls.Size = New System.Drawing.Size(596, 86)
        Me.Grp_Controls.TabIndex = 0
        Me.Grp_Controls.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(550, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 101
        Me.Label12.Text = "Month"
        '
        'txt_ProbationPeriod
        '
        Me.txt_ProbationPeriod.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_ProbationPeriod.CustomInputTypeString = Nothing
        Me.txt_ProbationPeriod.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ProbationPeriod.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_ProbationPeriod.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ProbationPeriod.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NUMERIC_INTEGERS_ONLY
        Me.txt_ProbationPeriod.IsValidated = False
        Me.txt_ProbationPeriod.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ProbationPeriod.Location = New System.Drawing.Point(510, 61)
        Me.txt_ProbationPeriod.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ProbationPeriod.MandatoryField = False
        Me.txt_ProbationPeriod.MaxLength = 1
        Me.txt_ProbationPeriod.Name = "txt_ProbationPeriod"
        Me.txt_ProbationPeriod.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_ZERO
        Me.txt_ProbationPeriod.RegularExpression = Nothing
        Me.txt_ProbationPeriod.RegularExpressionErrorMessage = Nothing
        Me.txt_ProbationPeriod.ShowMessage = True
        Me.txt_ProbationPeriod.Size = New System.Drawing.Size(35, 22)
        Me.txt_ProbationPeriod.TabIndex = 100
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(408, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 14)
        Me.Label11.TabIndex = 99
        Me.Label11.Text = "Probation Period"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(408, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 14)
        Me.Label10.TabIndex = 98
        Me.Label10.Text = "Att. Cal. Period"
        '
        'dtp_DayTill
        '
        Me.dtp_DayTill.CustomFormat = "dd"
        Me.dtp_DayTill.Enabled = False
        Me.dtp_DayTill.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DayTill.Location = New System.Drawing.Point(547, 37)
        Me.dtp_DayTill.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DayTill.Name = "dtp_DayTill"
        Me.dtp_DayTill.ShowUpDown = True
        Me.dtp_DayTill.Size = New System.Drawing.Size(43, 22)
        Me.dtp_DayTill.TabIndex = 97
        '
        'dtp_DayFrom
        '
        Me.dtp_DayFrom.CustomFormat = "dd"
        Me.dtp_DayFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DayFrom.Location = New System.Drawing.Point(501, 37)
        Me.dtp_DayFrom.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DayFrom.Name = "dtp_DayFrom"
        Me.dtp_DayFrom.ShowUpDown = True
        Me.dtp_DayFrom.Size = New System.Drawing.Size(43, 22)
        Me.dtp_DayFrom.TabIndex = 4
        Me.dtp_DayFrom.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(97, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 88
        Me.Label9.Text = "*"
        '
        'ddl_WeeklyOff_II
        '
        Me.ddl_WeeklyOff_II.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_WeeklyOff_II.FormattingEnabled = True
        Me.ddl_WeeklyOff_II.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "None"})
        Me.ddl_WeeklyOff_II.Location = New System.Drawing.Point(295, 37)
        Me.ddl_WeeklyOff_II.Name = "ddl_WeeklyOff_II"
        Me.ddl_WeeklyOff_II.Size = New System.Drawing.Size(90, 22)
        Me.ddl_WeeklyOff_II.TabIndex = 3
        '
        'ddl_WeeklyOff_I
        '
        Me.ddl_WeeklyOff_I.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_WeeklyOff_I.FormattingEnabled = True
        Me.ddl_WeeklyOff_I.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "None"})
        Me.ddl_WeeklyOff_I.Location = New System.Drawing.Point(113, 37)
        Me.ddl_WeeklyOff_I.Name = "ddl_WeeklyOff_I"
        Me.ddl_WeeklyOff_I.Size = New System.Drawing.Size(90, 22)
        Me.ddl_WeeklyOff_I.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 14)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Weekly Off-I"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(212, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 14)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Weekly Off-II"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(392, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 14)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Applicable Date"
        '
        'dtp_Applicable
        '
        Me.dtp_Applicable.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Applicable.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Applicable.Location = New System.Drawing.Point(487, 12)
        Me.dtp_Applicable.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Applicable.Name = "dtp_Applicable"
        Me.dtp_Applicable.Size = New System.Drawing.Size(103, 22)
        Me.dtp_Applicable.TabIndex = 1
        '
        'dgv_WeeklyII_Status
        '
        Me.dgv_WeeklyII_Status.AllowUserToAddRows = False
        Me.dgv_WeeklyII_Status.AllowUserToResizeRows = False
        Me.dgv_WeeklyII_Status.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_WeeklyII_Status.CellForeColor = System.Drawing.Color.Black
        Me.dgv_WeeklyII_Status.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_WeeklyII_Status.GridDateFormat = Nothing
        Me.dgv_WeeklyII_Status.Location = New System.Drawing.Point(609, 37)
        Me.dgv_WeeklyII_Status.Name = "dgv_WeeklyII_Status"
        Me.dgv_WeeklyII_Status.RowHeadersVisible = False
        Me.dgv_WeeklyII_Status.Size = New System.Drawing.Size(190, 167)
        Me.dgv_WeeklyII_Status.TabIndex = 1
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
        Me.pnl_Header.Size = New System.Drawing.Size(802, 34)
        Me.pnl_Header.TabIndex = 5
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(178, 19)
        Me.lbl_Header.TabIndex = 53
        Me.lbl_Header.Text = "Employee Group Master"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = Global.talleNex.My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(718, 1)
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
        Me.btn_Save.Image = Global.talleNex.My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(636, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'rbtn_Early_Late
        '
        Me.rbtn_Early_Late.AutoSize = True
        Me.rbtn_Early_Late.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtn_Early_Late.Location = New System.Drawing.Point(40, 58)
        Me.rbtn_Early_Late.Name = "rbtn_Early_Late"
        Me.rbtn_Early_Late.Size = New System.Drawing.Size(152, 17)
        Me.rbtn_Early_Late.TabIndex = 2
        Me.rbtn_Early_Late.Text = "Early Coming + Late Going"
        Me.rbtn_Early_Late.UseVisualStyleBackColor = True
        '
        'rbtn_Work_ShiftHr
        '
        Me.rbtn_Work_ShiftHr.AutoSize = True
        Me.rbtn_Work_ShiftHr.Checked = True
        Me.rbtn_Work_ShiftHr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtn_Work_ShiftHr.Location = New System.Drawing.Point(40, 40)
        Me.rbtn_Work_ShiftHr.Name = "rbtn_Work_ShiftHr"
        Me.rbtn_Work_ShiftHr.Size = New System.Drawing.Size(158, 17)
        Me.rbtn_Work_ShiftHr.TabIndex = 1
        Me.rbtn_Work_ShiftHr.TabStop = True
        Me.rbtn_Work_ShiftHr.Text = "Working Hours - Shift Hours"
        Me.rbtn_Work_ShiftHr.UseVisualStyleBackColor = True
        '
        'rbtn_Out_ShiftEnd
        '
        Me.rbtn_Out_ShiftEnd.AutoSize = True
        Me.rbtn_Out_ShiftEnd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtn_Out_ShiftEnd.Location = New System.Drawing.Point(40, 22)
        Me.rbtn_Out_ShiftEnd.Name = "rbtn_Out_ShiftEnd"
        Me.rbtn_Out_ShiftEnd.Size = New System.Drawing.Size(146, 17)
        Me.rbtn_Out_ShiftEnd.TabIndex = 0
        Me.rbtn_Out_ShiftEnd.Text = "Out Time - Shift End Time"
        Me.rbtn_Out_ShiftEnd.UseVisualStyleBackColor = True
        '
        'chk_OTOption
        '
        Me.chk_OTOption.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_OTOption.BackColor = System.Drawing.SystemColors.Control
        Me.chk_OTOption.FlatAppearance.BorderSize = 0
        Me.chk_OTOption.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_OTOption.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_OTOption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_OTOption.ForeColor = System.Drawing.Color.Black
        Me.chk_OTOption.Location = New System.Drawing.Point(1, -2)
        Me.chk_OTOption.Name = "chk_OTOption"
        Me.chk_OTOption.Size = New System.Drawing.Size(246, 22)
        Me.chk_OTOption.TabIndex = 35
        Me.chk_OTOption.Text = "Over Time Options (If Applicable) (+)"
        Me.chk_OTOption.UseVisualStyleBackColor = False
        '
        'Grp_RuleList
        '
        Me.Grp_RuleList.Controls.Add(Me.dgv_RulesList)
        Me.Grp_RuleList.Location = New System.Drawing.Point(3, 206)
        Me.Grp_RuleList.Name = "Grp_RuleList"
        Me.Grp_RuleList.Size = New System.Drawing.Size(796, 440)
        Me.Grp_RuleList.TabIndex = 4
        Me.Grp_RuleList.TabStop = False
        Me.Grp_RuleList.Text = "Time Office Policy"
        '
        'Pnl_OtConfig
        '
        Me.Pnl_OtConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_OtConfig.Controls.Add(Me.rbtn_Early_Late)
        Me.Pnl_OtConfig.Controls.Add(Me.chk_OTOption)
        Me.Pnl_OtConfig.Controls.Add(Me.rbtn_Work_ShiftHr)
        Me.Pnl_OtConfig.Controls.Add(Me.rbtn_Out_ShiftEnd)
        Me.Pnl_OtConfig.Location = New System.Drawing.Point(7, 119)
        Me.Pnl_OtConfig.Name = "Pnl_OtConfig"
        Me.Pnl_OtConfig.Size = New System.Drawing.Size(252, 23)
        Me.Pnl_OtConfig.TabIndex = 2
        '
        'pnl_AutoShift
        '
        Me.pnl_AutoShift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_AutoShift.Controls.Add(Me.Label8)
        Me.pnl_AutoShift.Controls.Add(Me.Label7)
        Me.pnl_AutoShift.Controls.Add(Me.txt_AutoShiftLate)
        Me.pnl_AutoShift.Controls.Add(Me.txt_AutoShiftEarly)
        Me.pnl_AutoShift.Controls.Add(Me.ddl_AutoShift)
        Me.pnl_AutoShift.Controls.Add(Me.Label3)
        Me.pnl_AutoShift.Controls.Add(Me.chk_AutoShift)
        Me.pnl_AutoShift.Location = New System.Drawing.Point(333, 119)
        Me.pnl_AutoShift.Name = "pnl_AutoShift"
        Me.pnl_AutoShift.Size = New System.Drawing.Size(269, 23)
        Me.pnl_AutoShift.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(33, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(169, 13)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Late minute allowed for shift start"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(33, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(172, 13)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Early minute allowed for shift start"
        '
        'txt_AutoShiftLate
        '
        Me.txt_AutoShiftLate.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_AutoShiftLate.CustomInputTypeString = Nothing
        Me.txt_AutoShiftLate.DisabledBackColor = System.Drawing.Color.White
        Me.txt_AutoShiftLate.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_AutoShiftLate.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_AutoShiftLate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_AutoShiftLate.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NUMERIC_INTEGERS_ONLY
        Me.txt_AutoShiftLate.IsValidated = False
        Me.txt_AutoShiftLate.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_AutoShiftLate.Location = New System.Drawing.Point(214, 63)
        Me.txt_AutoShiftLate.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_AutoShiftLate.MandatoryField = False
        Me.txt_AutoShiftLate.MaxLength = 3
        Me.txt_AutoShiftLate.Name = "txt_AutoShiftLate"
        Me.txt_AutoShiftLate.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_ZERO
        Me.txt_AutoShiftLate.RegularExpression = Nothing
        Me.txt_AutoShiftLate.RegularExpressionErrorMessage = Nothing
        Me.txt_AutoShiftLate.ShowMessage = True
        Me.txt_AutoShiftLate.Size = New System.Drawing.Size(41, 21)
        Me.txt_AutoShiftLate.TabIndex = 2
        '
        'txt_AutoShiftEarly
        '
        Me.txt_AutoShiftEarly.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_AutoShiftEarly.CustomInputTypeString = Nothing
        Me.txt_AutoShiftEarly.DisabledBackColor = System.Drawing.Color.White
        Me.txt_AutoShiftEarly.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_AutoShiftEarly.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_AutoShiftEarly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_AutoShiftEarly.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NUMERIC_INTEGERS_ONLY
        Me.txt_AutoShiftEarly.IsValidated = False
        Me.txt_AutoShiftEarly.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_AutoShiftEarly.Location = New System.Drawing.Point(214, 42)
        Me.txt_AutoShiftEarly.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_AutoShiftEarly.MandatoryField = False
        Me.txt_AutoShiftEarly.MaxLength = 3
        Me.txt_AutoShiftEarly.Name = "txt_AutoShiftEarly"
        Me.txt_AutoShiftEarly.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_ZERO
        Me.txt_AutoShiftEarly.RegularExpression = Nothing
        Me.txt_AutoShiftEarly.RegularExpressionErrorMessage = Nothing
        Me.txt_AutoShiftEarly.ShowMessage = True
        Me.txt_AutoShiftEarly.Size = New System.Drawing.Size(41, 21)
        Me.txt_AutoShiftEarly.TabIndex = 1
        '
        'ddl_AutoShift
        '
        Me.ddl_AutoShift.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_AutoShift.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_AutoShift.FormattingEnabled = True
        Me.ddl_AutoShift.Items.AddRange(New Object() {"Yes", "No"})
        Me.ddl_AutoShift.Location = New System.Drawing.Point(214, 21)
        Me.ddl_AutoShift.Name = "ddl_AutoShift"
        Me.ddl_AutoShift.Size = New System.Drawing.Size(41, 21)
        Me.ddl_AutoShift.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Auto Shift Allowed ?"
        '
        'chk_AutoShift
        '
        Me.chk_AutoShift.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AutoShift.BackColor = System.Drawing.SystemColors.Control
        Me.chk_AutoShift.FlatAppearance.BorderSize = 0
        Me.chk_AutoShift.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_AutoShift.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_AutoShift.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_AutoShift.ForeColor = System.Drawing.Color.Black
        Me.chk_AutoShift.Location = New System.Drawing.Point(1, -2)
        Me.chk_AutoShift.Name = "chk_AutoShift"
        Me.chk_AutoShift.Size = New System.Drawing.Size(262, 22)
        Me.chk_AutoShift.TabIndex = 35
        Me.chk_AutoShift.Text = "Auto Shift Options (If Applicable) (+)"
        Me.chk_AutoShift.UseVisualStyleBackColor = False
        '
        'frm_CategoryMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(802, 649)
        Me.Controls.Add(Me.pnl_AutoShift)
        Me.Controls.Add(Me.Pnl_OtConfig)
        Me.Controls.Add(Me.Grp_RuleList)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.dgv_WeeklyII_Status)
        Me.Controls.Add(Me.Grp_Controls)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frm_CategoryMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Category Master"
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_RulesList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp_Controls.ResumeLayout(False)
        Me.Grp_Controls.PerformLayout()
        CType(Me.dgv_WeeklyII_Status, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.Grp_RuleList.ResumeLayout(False)
        Me.Pnl_OtConfig.ResumeLayout(False)
        Me.Pnl_OtConfig.PerformLayout()
        Me.pnl_AutoShift.ResumeLayout(False)
        Me.pnl_AutoShift.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Remarks As CustomTextBox.CustomTextBox
    Friend WithEvents txt_CategoryName As CustomTextBox.CustomTextBox
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Grp_Controls As System.Windows.Forms.GroupBox
    Friend WithEvents dgv_RulesList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp_Applicable As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ddl_WeeklyOff_II As System.Windows.Forms.ComboBox
    Friend WithEvents ddl_WeeklyOff_I As System.Windows.Forms.ComboBox
    Friend WithEvents dgv_WeeklyII_Status As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents rbtn_Early_Late As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_Work_ShiftHr As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_Out_ShiftEnd As System.Windows.Forms.RadioButton
    Friend WithEvents chk_OTOption As System.Windows.Forms.CheckBox
    Friend WithEvents Grp_RuleList As System.Windows.Forms.GroupBox
    Friend WithEvents Pnl_OtConfig As System.Windows.Forms.Panel
    Friend WithEvents pnl_AutoShift As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_AutoShiftLate As CustomTextBox.CustomTextBox
    Friend WithEvents txt_AutoShiftEarly As CustomTextBox.CustomTextBox
    Friend WithEvents ddl_AutoShift As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chk_AutoShift As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtp_DayTill As DateTimePicker
    Friend WithEvents dtp_DayFrom As DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_ProbationPeriod As CustomTextBox.CustomTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
