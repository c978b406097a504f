<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_GratuityMaster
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
        Me.lbl_remarks = New System.Windows.Forms.Label
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_isactive = New System.Windows.Forms.CheckBox
        Me.txt_maxeligibl = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_mineligbl = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_daysforcalc = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_saldays = New System.Windows.Forms.Label
        Me.lbl_maxyrs = New System.Windows.Forms.Label
        Me.lbl_minyrs = New System.Windows.Forms.Label
        Me.dpl_ApplDate = New CustomDateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_gratname = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_bonname = New System.Windows.Forms.Label
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txt_MaxAmtPayable = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_maxAmtPayable = New System.Windows.Forms.Label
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
        Me.pnl_Header.Size = New System.Drawing.Size(568, 34)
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
        Me.btn_Exit.Location = New System.Drawing.Point(485, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(403, 1)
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_MaxAmtPayable)
        Me.GroupBox1.Controls.Add(Me.lbl_maxAmtPayable)
        Me.GroupBox1.Controls.Add(Me.lbl_remarks)
        Me.GroupBox1.Controls.Add(Me.txt_remarks)
        Me.GroupBox1.Controls.Add(Me.chk_isactive)
        Me.GroupBox1.Controls.Add(Me.txt_maxeligibl)
        Me.GroupBox1.Controls.Add(Me.txt_mineligbl)
        Me.GroupBox1.Controls.Add(Me.txt_daysforcalc)
        Me.GroupBox1.Controls.Add(Me.lbl_saldays)
        Me.GroupBox1.Controls.Add(Me.lbl_maxyrs)
        Me.GroupBox1.Controls.Add(Me.lbl_minyrs)
        Me.GroupBox1.Controls.Add(Me.dpl_ApplDate)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txt_gratname)
        Me.GroupBox1.Controls.Add(Me.lbl_bonname)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(534, 199)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lbl_remarks
        '
        Me.lbl_remarks.AutoSize = True
        Me.lbl_remarks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_remarks.Location = New System.Drawing.Point(84, 138)
        Me.lbl_remarks.Name = "lbl_remarks"
        Me.lbl_remarks.Size = New System.Drawing.Size(52, 14)
        Me.lbl_remarks.TabIndex = 174
        Me.lbl_remarks.Text = "Remarks"
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.DEFAULT
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHANUMERICSPACE
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(152, 135)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(366, 22)
        Me.txt_remarks.TabIndex = 6
        '
        'chk_isactive
        '
        Me.chk_isactive.AutoSize = True
        Me.chk_isactive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_isactive.Location = New System.Drawing.Point(63, 166)
        Me.chk_isactive.Name = "chk_isactive"
        Me.chk_isactive.Size = New System.Drawing.Size(73, 18)
        Me.chk_isactive.TabIndex = 7
        Me.chk_isactive.Text = "Is Active"
        Me.chk_isactive.UseVisualStyleBackColor = True
        '
        'txt_maxeligibl
        '
        Me.txt_maxeligibl.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.DEFAULT
        Me.txt_maxeligibl.CustomInputTypeString = Nothing
        Me.txt_maxeligibl.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_maxeligibl.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_maxeligibl.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_maxeligibl.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NUMERIC
        Me.txt_maxeligibl.IsValidated = False
        Me.txt_maxeligibl.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_maxeligibl.Location = New System.Drawing.Point(426, 81)
        Me.txt_maxeligibl.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_maxeligibl.MandatoryField = False
        Me.txt_maxeligibl.MaxLength = 3
        Me.txt_maxeligibl.Name = "txt_maxeligibl"
        Me.txt_maxeligibl.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT
        Me.txt_maxeligibl.RegularExpression = Nothing
        Me.txt_maxeligibl.RegularExpressionErrorMessage = Nothing
        Me.txt_maxeligibl.ShowMessage = True
        Me.txt_maxeligibl.Size = New System.Drawing.Size(92, 22)
        Me.txt_maxeligibl.TabIndex = 4
        '
        'txt_mineligbl
        '
        Me.txt_mineligbl.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.DEFAULT
        Me.txt_mineligbl.CustomInputTypeString = Nothing
        Me.txt_mineligbl.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_mineligbl.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_mineligbl.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_mineligbl.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NUMERIC
        Me.txt_mineligbl.IsValidated = False
        Me.txt_mineligbl.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_mineligbl.Location = New System.Drawing.Point(152, 81)
        Me.txt_mineligbl.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_mineligbl.MandatoryField = False
        Me.txt_mineligbl.MaxLength = 3
        Me.txt_mineligbl.Name = "txt_mineligbl"
        Me.txt_mineligbl.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT
        Me.txt_mineligbl.RegularExpression = Nothing
        Me.txt_mineligbl.RegularExpressionErrorMessage = Nothing
        Me.txt_mineligbl.ShowMessage = True
        Me.txt_mineligbl.Size = New System.Drawing.Size(104, 22)
        Me.txt_mineligbl.TabIndex = 3
        '
        'txt_daysforcalc
        '
        Me.txt_daysforcalc.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.DEFAULT
        Me.txt_daysforcalc.CustomInputTypeString = Nothing
        Me.txt_daysforcalc.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_daysforcalc.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_daysforcalc.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_daysforcalc.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NUMERIC
        Me.txt_daysforcalc.IsValidated = False
        Me.txt_daysforcalc.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_daysforcalc.Location = New System.Drawing.Point(426, 52)
        Me.txt_daysforcalc.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_daysforcalc.MandatoryField = False
        Me.txt_daysforcalc.MaxLength = 3
        Me.txt_daysforcalc.Name = "txt_daysforcalc"
        Me.txt_daysforcalc.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT
        Me.txt_daysforcalc.RegularExpression = Nothing
        Me.txt_daysforcalc.RegularExpressionErrorMessage = Nothing
        Me.txt_daysforcalc.ShowMessage = True
        Me.txt_daysforcalc.Size = New System.Drawing.Size(92, 22)
        Me.txt_daysforcalc.TabIndex = 2
        '
        'lbl_saldays
        '
        Me.lbl_saldays.AutoSize = True
        Me.lbl_saldays.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_saldays.Location = New System.Drawing.Point(276, 55)
        Me.lbl_saldays.Name = "lbl_saldays"
        Me.lbl_saldays.Size = New System.Drawing.Size(145, 14)
        Me.lbl_saldays.TabIndex = 172
        Me.lbl_saldays.Text = "Days For Grat. Calculation"
        '
        'lbl_maxyrs
        '
        Me.lbl_maxyrs.AutoSize = True
        Me.lbl_maxyrs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_maxyrs.Location = New System.Drawing.Point(276, 84)
        Me.lbl_maxyrs.Name = "lbl_maxyrs"
        Me.lbl_maxyrs.Size = New System.Drawing.Size(114, 14)
        Me.lbl_maxyrs.TabIndex = 171
        Me.lbl_maxyrs.Text = "Max. Eligibility Years"
        '
        'lbl_minyrs
        '
        Me.lbl_minyrs.AutoSize = True
        Me.lbl_minyrs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_minyrs.Location = New System.Drawing.Point(25, 84)
        Me.lbl_minyrs.Name = "lbl_minyrs"
        Me.lbl_minyrs.Size = New System.Drawing.Size(111, 14)
        Me.lbl_minyrs.TabIndex = 170
        Me.lbl_minyrs.Text = "Min. Eligibility Years"
        '
        'dpl_ApplDate
        '
        Me.dpl_ApplDate.CustomFormat = "MMM/yyyy"
        Me.dpl_ApplDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpl_ApplDate.Location = New System.Drawing.Point(152, 51)
        Me.dpl_ApplDate.Name = "dpl_ApplDate"
        Me.dpl_ApplDate.Size = New System.Drawing.Size(104, 22)
        Me.dpl_ApplDate.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(36, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 14)
        Me.Label4.TabIndex = 169
        Me.Label4.Text = "Applicable Month"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(134, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 168
        Me.Label9.Text = "*"
        '
        'txt_gratname
        '
        Me.txt_gratname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.DEFAULT
        Me.txt_gratname.CustomInputTypeString = Nothing
        Me.txt_gratname.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_gratname.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_gratname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_gratname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALPHANUMERICSPACE
        Me.txt_gratname.IsValidated = False
        Me.txt_gratname.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_gratname.Location = New System.Drawing.Point(152, 16)
        Me.txt_gratname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_gratname.MandatoryField = False
        Me.txt_gratname.MaxLength = 30
        Me.txt_gratname.Name = "txt_gratname"
        Me.txt_gratname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.DEFAULT
        Me.txt_gratname.RegularExpression = Nothing
        Me.txt_gratname.RegularExpressionErrorMessage = Nothing
        Me.txt_gratname.ShowMessage = True
        Me.txt_gratname.Size = New System.Drawing.Size(366, 22)
        Me.txt_gratname.TabIndex = 0
        '
        'lbl_bonname
        '
        Me.lbl_bonname.AutoSize = True
        Me.lbl_bonname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_bonname.Location = New System.Drawing.Point(61, 18)
        Me.lbl_bonname.Name = "lbl_bonname"
        Me.lbl_bonname.Size = New System.Drawing.Size(75, 14)
        Me.lbl_bonname.TabIndex = 167
        Me.lbl_bonname.Text = "Setup Name"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'txt_MaxAmtPayable
        '
        Me.txt_MaxAmtPayable.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.DEFAULT
        Me.txt_MaxAmtPayable.CustomInputTypeString = Nothing
        Me.txt_MaxAmtPayable.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_MaxAmtPayable.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_MaxAmtPayable.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MaxAmtPayable.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.DECIMAL_NUMBERS
        Me.txt_MaxAmtPayable.IsValidated = False
        Me.txt_MaxAmtPayable.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MaxAmtPayable.Location = New System.Drawing.Point(152, 107)
        Me.txt_MaxAmtPayable.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MaxAmtPayable.MandatoryField = False
        Me.txt_MaxAmtPayable.MaxLength = 7
        Me.txt_MaxAmtPayable.Name = "txt_MaxAmtPayable"
        Me.txt_MaxAmtPayable.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.CUSTOM
        Me.txt_MaxAmtPayable.RegularExpression = Nothing
        Me.txt_MaxAmtPayable.RegularExpressionErrorMessage = Nothing
        Me.txt_MaxAmtPayable.ShowMessage = True
        Me.txt_MaxAmtPayable.Size = New System.Drawing.Size(366, 22)
        Me.txt_MaxAmtPayable.TabIndex = 5
        '
        'lbl_maxAmtPayable
        '
        Me.lbl_maxAmtPayable.AutoSize = True
        Me.lbl_maxAmtPayable.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_maxAmtPayable.Location = New System.Drawing.Point(11, 110)
        Me.lbl_maxAmtPayable.Name = "lbl_maxAmtPayable"
        Me.lbl_maxAmtPayable.Size = New System.Drawing.Size(125, 14)
        Me.lbl_maxAmtPayable.TabIndex = 176
        Me.lbl_maxAmtPayable.Text = "Max. Amount Payable"
        '
        'frm_GratuityMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(568, 256)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_GratuityMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_GratuityMaster"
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
    Friend WithEvents lbl_saldays As System.Windows.Forms.Label
    Friend WithEvents lbl_maxyrs As System.Windows.Forms.Label
    Friend WithEvents lbl_minyrs As System.Windows.Forms.Label
    Friend WithEvents dpl_ApplDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_gratname As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_bonname As System.Windows.Forms.Label
    Friend WithEvents txt_maxeligibl As CustomTextBox.CustomTextBox
    Friend WithEvents txt_mineligbl As CustomTextBox.CustomTextBox
    Friend WithEvents txt_daysforcalc As CustomTextBox.CustomTextBox
    Friend WithEvents chk_isactive As System.Windows.Forms.CheckBox
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents lbl_remarks As System.Windows.Forms.Label
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents txt_MaxAmtPayable As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_maxAmtPayable As System.Windows.Forms.Label
End Class
