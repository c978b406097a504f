<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PerquisitesDetails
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
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_SelectedEmployee = New System.Windows.Forms.Label()
        Me.dtp_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgv_Perqusitis = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Txt_totalamt = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_Empcontr = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Perqusitis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.Label5)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(658, 35)
        Me.pnl_Header.TabIndex = 4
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
        Me.btn_Exit.Location = New System.Drawing.Point(570, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(86, 32)
        Me.btn_Exit.TabIndex = 57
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
        Me.btn_Save.Location = New System.Drawing.Point(475, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(93, 32)
        Me.btn_Save.TabIndex = 55
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(3, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(181, 14)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Employee Perquisites Details"
        '
        'lbl_SelectedEmployee
        '
        Me.lbl_SelectedEmployee.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lbl_SelectedEmployee.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectedEmployee.Location = New System.Drawing.Point(0, 35)
        Me.lbl_SelectedEmployee.Name = "lbl_SelectedEmployee"
        Me.lbl_SelectedEmployee.Size = New System.Drawing.Size(657, 34)
        Me.lbl_SelectedEmployee.TabIndex = 239
        Me.lbl_SelectedEmployee.Text = "Selected Employee"
        Me.lbl_SelectedEmployee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtp_Date
        '
        Me.dtp_Date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_Date.CustomFormat = "MMM/yyyy"
        Me.dtp_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Date.Location = New System.Drawing.Point(552, 42)
        Me.dtp_Date.Name = "dtp_Date"
        Me.dtp_Date.Size = New System.Drawing.Size(94, 20)
        Me.dtp_Date.TabIndex = 240
        Me.dtp_Date.Value = New Date(2016, 10, 1, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(490, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 241
        Me.Label1.Text = "Month"
        '
        'dgv_Perqusitis
        '
        Me.dgv_Perqusitis.AllowUserToAddRows = False
        Me.dgv_Perqusitis.AllowUserToDeleteRows = False
        Me.dgv_Perqusitis.AllowUserToResizeRows = False
        Me.dgv_Perqusitis.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Perqusitis.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Perqusitis.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Perqusitis.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Perqusitis.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Perqusitis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Perqusitis.GridDateFormat = Nothing
        Me.dgv_Perqusitis.Location = New System.Drawing.Point(0, 69)
        Me.dgv_Perqusitis.MultiSelect = False
        Me.dgv_Perqusitis.Name = "dgv_Perqusitis"
        Me.dgv_Perqusitis.RowHeadersVisible = False
        Me.dgv_Perqusitis.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        Me.dgv_Perqusitis.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv_Perqusitis.Size = New System.Drawing.Size(657, 356)
        Me.dgv_Perqusitis.TabIndex = 242
        '
        'Txt_totalamt
        '
        Me.Txt_totalamt.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.Txt_totalamt.BackColor = System.Drawing.SystemColors.MenuBar
        Me.Txt_totalamt.CustomInputTypeString = Nothing
        Me.Txt_totalamt.DisabledBackColor = System.Drawing.Color.LightGray
        Me.Txt_totalamt.DisabledForeColor = System.Drawing.Color.Black
        Me.Txt_totalamt.EnterFocusColor = System.Drawing.Color.Empty
        Me.Txt_totalamt.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Txt_totalamt.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_POSITIVENUMBER
        Me.Txt_totalamt.IsValidated = False
        Me.Txt_totalamt.LeaveFocusColor = System.Drawing.Color.Empty
        Me.Txt_totalamt.Location = New System.Drawing.Point(452, 425)
        Me.Txt_totalamt.MandatoryColor = System.Drawing.Color.Empty
        Me.Txt_totalamt.MandatoryField = False
        Me.Txt_totalamt.MaxLength = 100
        Me.Txt_totalamt.Name = "Txt_totalamt"
        Me.Txt_totalamt.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
        Me.Txt_totalamt.RegularExpression = Nothing
        Me.Txt_totalamt.RegularExpressionErrorMessage = Nothing
        Me.Txt_totalamt.ShowMessage = True
        Me.Txt_totalamt.Size = New System.Drawing.Size(83, 22)
        Me.Txt_totalamt.TabIndex = 243
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(411, 430)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 14)
        Me.Label2.TabIndex = 244
        Me.Label2.Text = "Total"
        '
        'txt_Empcontr
        '
        Me.txt_Empcontr.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Empcontr.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txt_Empcontr.CustomInputTypeString = Nothing
        Me.txt_Empcontr.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Empcontr.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Empcontr.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Empcontr.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txt_Empcontr.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_POSITIVENUMBER
        Me.txt_Empcontr.IsValidated = False
        Me.txt_Empcontr.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Empcontr.Location = New System.Drawing.Point(548, 425)
        Me.txt_Empcontr.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Empcontr.MandatoryField = False
        Me.txt_Empcontr.MaxLength = 100
        Me.txt_Empcontr.Name = "txt_Empcontr"
        Me.txt_Empcontr.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
        Me.txt_Empcontr.RegularExpression = Nothing
        Me.txt_Empcontr.RegularExpressionErrorMessage = Nothing
        Me.txt_Empcontr.ShowMessage = True
        Me.txt_Empcontr.Size = New System.Drawing.Size(87, 22)
        Me.txt_Empcontr.TabIndex = 245
        '
        'frm_PerquisitesDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(658, 453)
        Me.Controls.Add(Me.txt_Empcontr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Txt_totalamt)
        Me.Controls.Add(Me.dgv_Perqusitis)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtp_Date)
        Me.Controls.Add(Me.lbl_SelectedEmployee)
        Me.Controls.Add(Me.pnl_Header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_PerquisitesDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_PerquisitesDetails"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Perqusitis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectedEmployee As System.Windows.Forms.Label
    Friend WithEvents dtp_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgv_Perqusitis As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Txt_totalamt As CustomTextBox.CustomTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Empcontr As CustomTextBox.CustomTextBox
End Class
