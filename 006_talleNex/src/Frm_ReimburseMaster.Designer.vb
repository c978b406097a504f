Imports CustomGridView
Imports CustomCombobox
Imports CustomTextBox
Imports BCLWorkforce
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ReimburseMaster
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
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_amount = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_DispName = New System.Windows.Forms.Label()
        Me.txt_Remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.Lbl_Remarks = New System.Windows.Forms.Label()
        Me.Lbl_Name = New System.Windows.Forms.Label()
        Me.txt_Name = New CustomTextBox.CustomTextBox(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txt_printname = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_ApplDate = New System.Windows.Forms.Label()
        Me.dpl_ApplDate = New CustomDateTimePicker()
        Me.chk_isactive = New System.Windows.Forms.CheckBox()
        Me.pnl_Header.SuspendLayout()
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
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(559, 34)
        Me.pnl_Header.TabIndex = 4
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
        Me.btn_Exit.Location = New System.Drawing.Point(476, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(394, 1)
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
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(111, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 14)
        Me.Label1.TabIndex = 97
        Me.Label1.Text = "*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(111, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 96
        Me.Label9.Text = "*"
        '
        'txt_amount
        '
        Me.txt_amount.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_amount.CustomInputTypeString = Nothing
        Me.txt_amount.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_amount.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_amount.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_amount.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_INTEGER
        Me.txt_amount.IsValidated = False
        Me.txt_amount.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_amount.Location = New System.Drawing.Point(125, 74)
        Me.txt_amount.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_amount.MandatoryField = False
        Me.txt_amount.MaxLength = 8
        Me.txt_amount.Name = "txt_amount"
        Me.txt_amount.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PC_ZERO
        Me.txt_amount.RegularExpression = Nothing
        Me.txt_amount.RegularExpressionErrorMessage = Nothing
        Me.txt_amount.ShowMessage = True
        Me.txt_amount.Size = New System.Drawing.Size(102, 22)
        Me.txt_amount.TabIndex = 2
        '
        'lbl_DispName
        '
        Me.lbl_DispName.AutoSize = True
        Me.lbl_DispName.Location = New System.Drawing.Point(27, 77)
        Me.lbl_DispName.Name = "lbl_DispName"
        Me.lbl_DispName.Size = New System.Drawing.Size(80, 14)
        Me.lbl_DispName.TabIndex = 95
        Me.lbl_DispName.Text = "Max. Amount"
        '
        'txt_Remarks
        '
        Me.txt_Remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_Remarks.CustomInputTypeString = Nothing
        Me.txt_Remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ALL
        Me.txt_Remarks.IsValidated = False
        Me.txt_Remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.Location = New System.Drawing.Point(125, 99)
        Me.txt_Remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Remarks.MandatoryField = False
        Me.txt_Remarks.MaxLength = 100
        Me.txt_Remarks.Multiline = True
        Me.txt_Remarks.Name = "txt_Remarks"
        Me.txt_Remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PC_ZERO
        Me.txt_Remarks.RegularExpression = Nothing
        Me.txt_Remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_Remarks.ShowMessage = True
        Me.txt_Remarks.Size = New System.Drawing.Size(406, 48)
        Me.txt_Remarks.TabIndex = 4
        '
        'Lbl_Remarks
        '
        Me.Lbl_Remarks.AutoSize = True
        Me.Lbl_Remarks.Location = New System.Drawing.Point(27, 105)
        Me.Lbl_Remarks.Name = "Lbl_Remarks"
        Me.Lbl_Remarks.Size = New System.Drawing.Size(52, 14)
        Me.Lbl_Remarks.TabIndex = 94
        Me.Lbl_Remarks.Text = "Remarks"
        '
        'Lbl_Name
        '
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.Location = New System.Drawing.Point(27, 53)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(38, 14)
        Me.Lbl_Name.TabIndex = 93
        Me.Lbl_Name.Text = "Name"
        '
        'txt_Name
        '
        Me.txt_Name.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_Name.CustomInputTypeString = Nothing
        Me.txt_Name.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Name.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Name.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Name.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ALL
        Me.txt_Name.IsValidated = False
        Me.txt_Name.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Name.Location = New System.Drawing.Point(125, 50)
        Me.txt_Name.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Name.MandatoryField = False
        Me.txt_Name.MaxLength = 100
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PC_ZERO
        Me.txt_Name.RegularExpression = Nothing
        Me.txt_Name.RegularExpressionErrorMessage = Nothing
        Me.txt_Name.ShowMessage = True
        Me.txt_Name.Size = New System.Drawing.Size(150, 22)
        Me.txt_Name.TabIndex = 0
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'txt_printname
        '
        Me.txt_printname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AF_NONE
        Me.txt_printname.CustomInputTypeString = Nothing
        Me.txt_printname.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_printname.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_printname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_printname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ALL
        Me.txt_printname.IsValidated = False
        Me.txt_printname.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_printname.Location = New System.Drawing.Point(381, 51)
        Me.txt_printname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_printname.MandatoryField = False
        Me.txt_printname.MaxLength = 30
        Me.txt_printname.Name = "txt_printname"
        Me.txt_printname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PC_ZERO
        Me.txt_printname.RegularExpression = Nothing
        Me.txt_printname.RegularExpressionErrorMessage = Nothing
        Me.txt_printname.ShowMessage = True
        Me.txt_printname.Size = New System.Drawing.Size(150, 22)
        Me.txt_printname.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(281, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 14)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "Short Name"
        '
        'lbl_ApplDate
        '
        Me.lbl_ApplDate.AutoSize = True
        Me.lbl_ApplDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ApplDate.Location = New System.Drawing.Point(281, 77)
        Me.lbl_ApplDate.Name = "lbl_ApplDate"
        Me.lbl_ApplDate.Size = New System.Drawing.Size(92, 14)
        Me.lbl_ApplDate.TabIndex = 164
        Me.lbl_ApplDate.Text = "Applicable From"
        '
        'dpl_ApplDate
        '
        Me.dpl_ApplDate.CustomFormat = "MMM/yyyy"
        Me.dpl_ApplDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpl_ApplDate.Location = New System.Drawing.Point(381, 74)
        Me.dpl_ApplDate.Name = "dpl_ApplDate"
        Me.dpl_ApplDate.Size = New System.Drawing.Size(95, 22)
        Me.dpl_ApplDate.TabIndex = 3
        Me.dpl_ApplDate.Value = New Date(2015, 4, 1, 0, 0, 0, 0)
        '
        'chk_isactive
        '
        Me.chk_isactive.AutoSize = True
        Me.chk_isactive.Checked = True
        Me.chk_isactive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_isactive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_isactive.Location = New System.Drawing.Point(30, 167)
        Me.chk_isactive.Name = "chk_isactive"
        Me.chk_isactive.Size = New System.Drawing.Size(73, 18)
        Me.chk_isactive.TabIndex = 165
        Me.chk_isactive.Text = "Is Active"
        Me.chk_isactive.UseVisualStyleBackColor = True
        '
        'frm_ReimburseMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(559, 213)
        Me.Controls.Add(Me.chk_isactive)
        Me.Controls.Add(Me.lbl_ApplDate)
        Me.Controls.Add(Me.dpl_ApplDate)
        Me.Controls.Add(Me.txt_printname)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt_amount)
        Me.Controls.Add(Me.lbl_DispName)
        Me.Controls.Add(Me.txt_Remarks)
        Me.Controls.Add(Me.Lbl_Remarks)
        Me.Controls.Add(Me.Lbl_Name)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_ReimburseMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_ReimMaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_amount As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_DispName As System.Windows.Forms.Label
    Friend WithEvents txt_Remarks As CustomTextBox.CustomTextBox
    Friend WithEvents Lbl_Remarks As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents txt_Name As CustomTextBox.CustomTextBox
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents txt_printname As CustomTextBox.CustomTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ApplDate As System.Windows.Forms.Label
    Friend WithEvents dpl_ApplDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chk_isactive As System.Windows.Forms.CheckBox
End Class
