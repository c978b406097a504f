<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PayGroupMaster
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
        Me.btn_OverrightAllowance = New System.Windows.Forms.Button()
        Me.btn_ApplyAllowance = New System.Windows.Forms.Button()
        Me.btn_AssignEmployee = New System.Windows.Forms.Button()
        Me.btn_RemoveALW = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.dgv_PayGrp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_PayGroupName = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.chk_IsActive = New System.Windows.Forms.CheckBox()
        Me.dtp_AppDate = New System.Windows.Forms.DateTimePicker()
        Me.rbtn_IsCalDay = New System.Windows.Forms.RadioButton()
        Me.rbtn_IsFixed = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_FixedDay = New CustomTextBox.CustomTextBox(Me.components)
        Me.grp_CalDays = New System.Windows.Forms.GroupBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_PayGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_CalDays.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_OverrightAllowance)
        Me.pnl_Header.Controls.Add(Me.btn_ApplyAllowance)
        Me.pnl_Header.Controls.Add(Me.btn_AssignEmployee)
        Me.pnl_Header.Controls.Add(Me.btn_RemoveALW)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1033, 34)
        Me.pnl_Header.TabIndex = 10
        '
        'btn_OverrightAllowance
        '
        Me.btn_OverrightAllowance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_OverrightAllowance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_OverrightAllowance.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_OverrightAllowance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_OverrightAllowance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_OverrightAllowance.ForeColor = System.Drawing.Color.White
        Me.btn_OverrightAllowance.Image = My.Resources.Resources.Ok_icon
        Me.btn_OverrightAllowance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_OverrightAllowance.Location = New System.Drawing.Point(561, 1)
        Me.btn_OverrightAllowance.Name = "btn_OverrightAllowance"
        Me.btn_OverrightAllowance.Size = New System.Drawing.Size(164, 31)
        Me.btn_OverrightAllowance.TabIndex = 10
        Me.btn_OverrightAllowance.Text = "&Overright Opening ALW"
        Me.btn_OverrightAllowance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_OverrightAllowance.UseVisualStyleBackColor = False
        '
        'btn_ApplyAllowance
        '
        Me.btn_ApplyAllowance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ApplyAllowance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ApplyAllowance.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ApplyAllowance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ApplyAllowance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ApplyAllowance.ForeColor = System.Drawing.Color.White
        Me.btn_ApplyAllowance.Image = My.Resources.Resources.Ok_icon
        Me.btn_ApplyAllowance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ApplyAllowance.Location = New System.Drawing.Point(409, 1)
        Me.btn_ApplyAllowance.Name = "btn_ApplyAllowance"
        Me.btn_ApplyAllowance.Size = New System.Drawing.Size(150, 30)
        Me.btn_ApplyAllowance.TabIndex = 9
        Me.btn_ApplyAllowance.Text = "&Apply New Allowance"
        Me.btn_ApplyAllowance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ApplyAllowance.UseVisualStyleBackColor = False
        '
        'btn_AssignEmployee
        '
        Me.btn_AssignEmployee.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_AssignEmployee.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_AssignEmployee.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_AssignEmployee.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_AssignEmployee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_AssignEmployee.ForeColor = System.Drawing.Color.White
        Me.btn_AssignEmployee.Image = My.Resources.Resources.Ok_icon
        Me.btn_AssignEmployee.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_AssignEmployee.Location = New System.Drawing.Point(269, 1)
        Me.btn_AssignEmployee.Name = "btn_AssignEmployee"
        Me.btn_AssignEmployee.Size = New System.Drawing.Size(138, 30)
        Me.btn_AssignEmployee.TabIndex = 8
        Me.btn_AssignEmployee.Text = "&Assign To Employee"
        Me.btn_AssignEmployee.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_AssignEmployee.UseVisualStyleBackColor = False
        '
        'btn_RemoveALW
        '
        Me.btn_RemoveALW.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_RemoveALW.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_RemoveALW.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_RemoveALW.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_RemoveALW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_RemoveALW.ForeColor = System.Drawing.Color.White
        Me.btn_RemoveALW.Image = My.Resources.Resources.Ok_icon
        Me.btn_RemoveALW.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_RemoveALW.Location = New System.Drawing.Point(727, 1)
        Me.btn_RemoveALW.Name = "btn_RemoveALW"
        Me.btn_RemoveALW.Size = New System.Drawing.Size(138, 30)
        Me.btn_RemoveALW.TabIndex = 2
        Me.btn_RemoveALW.Text = "&Remove Allowance"
        Me.btn_RemoveALW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_RemoveALW.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(134, 19)
        Me.lbl_Header.TabIndex = 7
        Me.lbl_Header.Text = "Pay Group Master"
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
        Me.btn_Exit.Location = New System.Drawing.Point(949, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(867, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'dgv_PayGrp
        '
        Me.dgv_PayGrp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_PayGrp.CellForeColor = System.Drawing.Color.Black
        Me.dgv_PayGrp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_PayGrp.GridDateFormat = Nothing
        Me.dgv_PayGrp.Location = New System.Drawing.Point(0, 137)
        Me.dgv_PayGrp.Name = "dgv_PayGrp"
        Me.dgv_PayGrp.RowHeadersVisible = False
        Me.dgv_PayGrp.Size = New System.Drawing.Size(1030, 239)
        Me.dgv_PayGrp.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 14)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "Applicable Month"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 14)
        Me.Label3.TabIndex = 93
        Me.Label3.Text = "Remarks"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 14)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Pay Group Name"
        '
        'txt_PayGroupName
        '
        Me.txt_PayGroupName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_PayGroupName.CustomInputTypeString = Nothing
        Me.txt_PayGroupName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_PayGroupName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_PayGroupName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PayGroupName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NAME
        Me.txt_PayGroupName.IsValidated = False
        Me.txt_PayGroupName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PayGroupName.Location = New System.Drawing.Point(141, 50)
        Me.txt_PayGroupName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PayGroupName.MandatoryField = False
        Me.txt_PayGroupName.MaxLength = 50
        Me.txt_PayGroupName.Name = "txt_PayGroupName"
        Me.txt_PayGroupName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.CARRYBRACKETS
        Me.txt_PayGroupName.RegularExpression = Nothing
        Me.txt_PayGroupName.RegularExpressionErrorMessage = Nothing
        Me.txt_PayGroupName.ShowMessage = True
        Me.txt_PayGroupName.Size = New System.Drawing.Size(260, 22)
        Me.txt_PayGroupName.TabIndex = 0
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.Color.White
        Me.txt_remarks.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NAME
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(141, 109)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.CARRYBRACKETS
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(393, 22)
        Me.txt_remarks.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(125, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 95
        Me.Label9.Text = "*"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'chk_IsActive
        '
        Me.chk_IsActive.AutoSize = True
        Me.chk_IsActive.Checked = True
        Me.chk_IsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_IsActive.ForeColor = System.Drawing.Color.Green
        Me.chk_IsActive.Location = New System.Drawing.Point(541, 110)
        Me.chk_IsActive.Name = "chk_IsActive"
        Me.chk_IsActive.Size = New System.Drawing.Size(73, 18)
        Me.chk_IsActive.TabIndex = 4
        Me.chk_IsActive.Text = "Is Active"
        Me.chk_IsActive.UseVisualStyleBackColor = True
        '
        'dtp_AppDate
        '
        Me.dtp_AppDate.CustomFormat = "MMM/yyyy"
        Me.dtp_AppDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_AppDate.Location = New System.Drawing.Point(141, 78)
        Me.dtp_AppDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_AppDate.Name = "dtp_AppDate"
        Me.dtp_AppDate.Size = New System.Drawing.Size(97, 22)
        Me.dtp_AppDate.TabIndex = 1
        '
        'rbtn_IsCalDay
        '
        Me.rbtn_IsCalDay.AutoSize = True
        Me.rbtn_IsCalDay.BackColor = System.Drawing.SystemColors.Control
        Me.rbtn_IsCalDay.Checked = True
        Me.rbtn_IsCalDay.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_IsCalDay.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_IsCalDay.ForeColor = System.Drawing.Color.Black
        Me.rbtn_IsCalDay.Location = New System.Drawing.Point(20, 17)
        Me.rbtn_IsCalDay.Name = "rbtn_IsCalDay"
        Me.rbtn_IsCalDay.Size = New System.Drawing.Size(110, 18)
        Me.rbtn_IsCalDay.TabIndex = 0
        Me.rbtn_IsCalDay.TabStop = True
        Me.rbtn_IsCalDay.Text = "Calendar Month"
        Me.rbtn_IsCalDay.UseVisualStyleBackColor = False
        '
        'rbtn_IsFixed
        '
        Me.rbtn_IsFixed.AutoSize = True
        Me.rbtn_IsFixed.BackColor = System.Drawing.SystemColors.Control
        Me.rbtn_IsFixed.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_IsFixed.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rbtn_IsFixed.ForeColor = System.Drawing.Color.Black
        Me.rbtn_IsFixed.Location = New System.Drawing.Point(20, 38)
        Me.rbtn_IsFixed.Name = "rbtn_IsFixed"
        Me.rbtn_IsFixed.Size = New System.Drawing.Size(82, 18)
        Me.rbtn_IsFixed.TabIndex = 1
        Me.rbtn_IsFixed.Text = "Fixed Days"
        Me.rbtn_IsFixed.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(107, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 14)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Days"
        '
        'txt_FixedDay
        '
        Me.txt_FixedDay.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_FixedDay.CustomInputTypeString = Nothing
        Me.txt_FixedDay.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_FixedDay.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_FixedDay.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_FixedDay.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.INTEGER_VALUE
        Me.txt_FixedDay.IsValidated = False
        Me.txt_FixedDay.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_FixedDay.Location = New System.Drawing.Point(142, 35)
        Me.txt_FixedDay.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_FixedDay.MandatoryField = False
        Me.txt_FixedDay.MaxLength = 2
        Me.txt_FixedDay.Name = "txt_FixedDay"
        Me.txt_FixedDay.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.CARRYBRACKETS
        Me.txt_FixedDay.RegularExpression = Nothing
        Me.txt_FixedDay.RegularExpressionErrorMessage = Nothing
        Me.txt_FixedDay.ShowMessage = True
        Me.txt_FixedDay.Size = New System.Drawing.Size(52, 22)
        Me.txt_FixedDay.TabIndex = 2
        '
        'grp_CalDays
        '
        Me.grp_CalDays.Controls.Add(Me.rbtn_IsCalDay)
        Me.grp_CalDays.Controls.Add(Me.txt_FixedDay)
        Me.grp_CalDays.Controls.Add(Me.rbtn_IsFixed)
        Me.grp_CalDays.Controls.Add(Me.Label4)
        Me.grp_CalDays.Location = New System.Drawing.Point(412, 42)
        Me.grp_CalDays.Name = "grp_CalDays"
        Me.grp_CalDays.Size = New System.Drawing.Size(205, 62)
        Me.grp_CalDays.TabIndex = 3
        Me.grp_CalDays.TabStop = False
        Me.grp_CalDays.Text = "Days for salary calculation"
        '
        'frm_PayGroupMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1033, 377)
        Me.Controls.Add(Me.grp_CalDays)
        Me.Controls.Add(Me.dtp_AppDate)
        Me.Controls.Add(Me.chk_IsActive)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_PayGroupName)
        Me.Controls.Add(Me.txt_remarks)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.dgv_PayGrp)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_PayGroupMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_PayGroupMaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_PayGrp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_CalDays.ResumeLayout(False)
        Me.grp_CalDays.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_RemoveALW As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents dgv_PayGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_PayGroupName As CustomTextBox.CustomTextBox
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents chk_IsActive As System.Windows.Forms.CheckBox
    Friend WithEvents dtp_AppDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbtn_IsCalDay As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_IsFixed As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_FixedDay As CustomTextBox.CustomTextBox
    Friend WithEvents grp_CalDays As System.Windows.Forms.GroupBox
    Friend WithEvents btn_AssignEmployee As System.Windows.Forms.Button
    Friend WithEvents btn_ApplyAllowance As System.Windows.Forms.Button
    Friend WithEvents btn_OverrightAllowance As System.Windows.Forms.Button
End Class
