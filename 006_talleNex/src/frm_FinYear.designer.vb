<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FinYear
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
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chk_isactive = New System.Windows.Forms.CheckBox()
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.Txt_YearName = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.dtp_DateStart = New CustomDateTimePicker()
        Me.Dtp_DateEnd = New CustomDateTimePicker()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_AssessmentYear = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.Location = New System.Drawing.Point(30, 29)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(61, 14)
        Me.Label92.TabIndex = 52
        Me.Label92.Text = "From April"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(289, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 14)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "To March"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(30, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 14)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Financial Year"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(30, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 14)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Remarks"
        '
        'chk_isactive
        '
        Me.chk_isactive.AutoSize = True
        Me.chk_isactive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_isactive.Location = New System.Drawing.Point(30, 114)
        Me.chk_isactive.Name = "chk_isactive"
        Me.chk_isactive.Size = New System.Drawing.Size(73, 18)
        Me.chk_isactive.TabIndex = 6
        Me.chk_isactive.Text = "Is Active"
        Me.chk_isactive.UseVisualStyleBackColor = True
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NO_AUTOFORMATTING
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.Color.White
        Me.txt_remarks.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALPHABETS_DIGITS_SPACEUNDERSCORE
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(114, 80)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 100
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_FREE
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(395, 22)
        Me.txt_remarks.TabIndex = 5
        '
        'Txt_YearName
        '
        Me.Txt_YearName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NO_AUTOFORMATTING
        Me.Txt_YearName.CustomInputTypeString = Nothing
        Me.Txt_YearName.DisabledBackColor = System.Drawing.Color.White
        Me.Txt_YearName.DisabledForeColor = System.Drawing.Color.Black
        Me.Txt_YearName.EnterFocusColor = System.Drawing.Color.Empty
        Me.Txt_YearName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Txt_YearName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALPHABETS_DIGITS_SPACEUNDERSCORE
        Me.Txt_YearName.IsValidated = False
        Me.Txt_YearName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.Txt_YearName.Location = New System.Drawing.Point(114, 52)
        Me.Txt_YearName.MandatoryColor = System.Drawing.Color.Empty
        Me.Txt_YearName.MandatoryField = False
        Me.Txt_YearName.MaxLength = 100
        Me.Txt_YearName.Name = "Txt_YearName"
        Me.Txt_YearName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_FREE
        Me.Txt_YearName.RegularExpression = Nothing
        Me.Txt_YearName.RegularExpressionErrorMessage = Nothing
        Me.Txt_YearName.ShowMessage = True
        Me.Txt_YearName.Size = New System.Drawing.Size(115, 22)
        Me.Txt_YearName.TabIndex = 3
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
        Me.pnl_Header.Size = New System.Drawing.Size(570, 36)
        Me.pnl_Header.TabIndex = 2
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(2, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(99, 19)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Finance Year"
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
        Me.btn_Exit.Location = New System.Drawing.Point(474, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(93, 32)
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
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(378, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(93, 32)
        Me.btn_Save.TabIndex = 1
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'dtp_DateStart
        '
        Me.dtp_DateStart.CustomFormat = "yyyy"
        Me.dtp_DateStart.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_DateStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DateStart.Location = New System.Drawing.Point(114, 25)
        Me.dtp_DateStart.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtp_DateStart.Name = "dtp_DateStart"
        Me.dtp_DateStart.ShowUpDown = True
        Me.dtp_DateStart.Size = New System.Drawing.Size(69, 22)
        Me.dtp_DateStart.TabIndex = 1
        Me.dtp_DateStart.Value = New Date(2016, 4, 1, 16, 16, 34, 0)
        '
        'Dtp_DateEnd
        '
        Me.Dtp_DateEnd.CustomFormat = "yyyy"
        Me.Dtp_DateEnd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtp_DateEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtp_DateEnd.Location = New System.Drawing.Point(397, 26)
        Me.Dtp_DateEnd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Dtp_DateEnd.Name = "Dtp_DateEnd"
        Me.Dtp_DateEnd.ShowUpDown = True
        Me.Dtp_DateEnd.Size = New System.Drawing.Size(69, 22)
        Me.Dtp_DateEnd.TabIndex = 2
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Txt_AssessmentYear)
        Me.GroupBox1.Controls.Add(Me.dtp_DateStart)
        Me.GroupBox1.Controls.Add(Me.Dtp_DateEnd)
        Me.GroupBox1.Controls.Add(Me.chk_isactive)
        Me.GroupBox1.Controls.Add(Me.txt_remarks)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Txt_YearName)
        Me.GroupBox1.Controls.Add(Me.Label92)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(530, 179)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(289, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 14)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Assessment Year "
        '
        'Txt_AssessmentYear
        '
        Me.Txt_AssessmentYear.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_NO_AUTOFORMATTING
        Me.Txt_AssessmentYear.CustomInputTypeString = Nothing
        Me.Txt_AssessmentYear.DisabledBackColor = System.Drawing.Color.White
        Me.Txt_AssessmentYear.DisabledForeColor = System.Drawing.Color.Black
        Me.Txt_AssessmentYear.EnterFocusColor = System.Drawing.Color.Empty
        Me.Txt_AssessmentYear.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Txt_AssessmentYear.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALPHABETS_DIGITS_SPACEUNDERSCORE
        Me.Txt_AssessmentYear.IsValidated = False
        Me.Txt_AssessmentYear.LeaveFocusColor = System.Drawing.Color.Empty
        Me.Txt_AssessmentYear.Location = New System.Drawing.Point(397, 53)
        Me.Txt_AssessmentYear.MandatoryColor = System.Drawing.Color.Empty
        Me.Txt_AssessmentYear.MandatoryField = False
        Me.Txt_AssessmentYear.MaxLength = 100
        Me.Txt_AssessmentYear.Name = "Txt_AssessmentYear"
        Me.Txt_AssessmentYear.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_FREE
        Me.Txt_AssessmentYear.RegularExpression = Nothing
        Me.Txt_AssessmentYear.RegularExpressionErrorMessage = Nothing
        Me.Txt_AssessmentYear.ShowMessage = True
        Me.Txt_AssessmentYear.Size = New System.Drawing.Size(112, 22)
        Me.Txt_AssessmentYear.TabIndex = 4
        '
        'frm_FinYear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(570, 260)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_FinYear"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_FIN_Year"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chk_isactive As System.Windows.Forms.CheckBox
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents Txt_YearName As CustomTextBox.CustomTextBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents dtp_DateStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dtp_DateEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_AssessmentYear As CustomTextBox.CustomTextBox
End Class
