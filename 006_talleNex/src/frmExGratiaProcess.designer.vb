<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExGratiaProcess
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgv_ExGratia = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.lbl_SelectedDate = New System.Windows.Forms.Label()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Lbl_SearchEmployee = New System.Windows.Forms.Label()
        Me.btn_ClearEmp = New System.Windows.Forms.Button()
        Me.txt_SearchEmployee = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_AddAmount = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.dgv_ExGratia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv_ExGratia
        '
        Me.dgv_ExGratia.AllowUserToAddRows = False
        Me.dgv_ExGratia.AllowUserToDeleteRows = False
        Me.dgv_ExGratia.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ExGratia.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ExGratia.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_ExGratia.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_ExGratia.CellForeColor = System.Drawing.Color.Black
        Me.dgv_ExGratia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_ExGratia.GridDateFormat = Nothing
        Me.dgv_ExGratia.Location = New System.Drawing.Point(1, 65)
        Me.dgv_ExGratia.Name = "dgv_ExGratia"
        Me.dgv_ExGratia.RowHeadersVisible = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_ExGratia.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_ExGratia.Size = New System.Drawing.Size(658, 480)
        Me.dgv_ExGratia.TabIndex = 0
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Delete)
        Me.pnl_Header.Controls.Add(Me.lbl_SelectedDate)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Export)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(659, 35)
        Me.pnl_Header.TabIndex = 238
        '
        'btn_Delete
        '
        Me.btn_Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Delete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Delete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Delete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete.ForeColor = System.Drawing.Color.White
        Me.btn_Delete.Image = My.Resources.Resources.Save_icon
        Me.btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Delete.Location = New System.Drawing.Point(408, 1)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(82, 31)
        Me.btn_Delete.TabIndex = 254
        Me.btn_Delete.Text = "&Delete"
        Me.btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Delete.UseVisualStyleBackColor = False
        Me.btn_Delete.Visible = False
        '
        'lbl_SelectedDate
        '
        Me.lbl_SelectedDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_SelectedDate.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectedDate.ForeColor = System.Drawing.Color.White
        Me.lbl_SelectedDate.Location = New System.Drawing.Point(159, 5)
        Me.lbl_SelectedDate.Name = "lbl_SelectedDate"
        Me.lbl_SelectedDate.Size = New System.Drawing.Size(220, 23)
        Me.lbl_SelectedDate.TabIndex = 253
        Me.lbl_SelectedDate.Text = "Salary Month"
        Me.lbl_SelectedDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(4, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(145, 17)
        Me.lbl_Header.TabIndex = 8
        Me.lbl_Header.Text = "Add Ex-Gratia Amount"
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
        Me.btn_Exit.Location = New System.Drawing.Point(574, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(82, 31)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Export
        '
        Me.btn_Export.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Export.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Export.ForeColor = System.Drawing.Color.White
        Me.btn_Export.Image = My.Resources.Resources.import_export_icon
        Me.btn_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Export.Location = New System.Drawing.Point(828, 1)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(80, 30)
        Me.btn_Export.TabIndex = 251
        Me.btn_Export.Text = "&Export"
        Me.btn_Export.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Export.UseVisualStyleBackColor = False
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
        Me.btn_Save.Location = New System.Drawing.Point(491, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(82, 31)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'btn_Apply
        '
        Me.btn_Apply.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Apply.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Apply.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Apply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Apply.ForeColor = System.Drawing.Color.White
        Me.btn_Apply.Image = My.Resources.Resources.Ok_icon
        Me.btn_Apply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Apply.Location = New System.Drawing.Point(581, -2)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(73, 31)
        Me.btn_Apply.TabIndex = 252
        Me.btn_Apply.Text = "&Apply All"
        Me.btn_Apply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Apply.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(-337, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 243
        Me.Label2.Text = "In Time"
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(-204, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 16)
        Me.Label1.TabIndex = 245
        Me.Label1.Text = "Out Time"
        Me.Label1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Lbl_SearchEmployee)
        Me.Panel1.Controls.Add(Me.btn_ClearEmp)
        Me.Panel1.Controls.Add(Me.txt_SearchEmployee)
        Me.Panel1.Controls.Add(Me.txt_AddAmount)
        Me.Panel1.Controls.Add(Me.btn_Apply)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(1, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(656, 27)
        Me.Panel1.TabIndex = 250
        '
        'Lbl_SearchEmployee
        '
        Me.Lbl_SearchEmployee.AutoSize = True
        Me.Lbl_SearchEmployee.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_SearchEmployee.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchEmployee.ForeColor = System.Drawing.Color.Black
        Me.Lbl_SearchEmployee.Location = New System.Drawing.Point(192, 4)
        Me.Lbl_SearchEmployee.Name = "Lbl_SearchEmployee"
        Me.Lbl_SearchEmployee.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchEmployee.TabIndex = 255
        Me.Lbl_SearchEmployee.Text = "Search"
        Me.Lbl_SearchEmployee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_ClearEmp
        '
        Me.btn_ClearEmp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearEmp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearEmp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearEmp.ForeColor = System.Drawing.Color.White
        Me.btn_ClearEmp.Image = My.Resources.Resources.cross_script
        Me.btn_ClearEmp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearEmp.Location = New System.Drawing.Point(7, 2)
        Me.btn_ClearEmp.Name = "btn_ClearEmp"
        Me.btn_ClearEmp.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearEmp.TabIndex = 254
        Me.btn_ClearEmp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearEmp.UseVisualStyleBackColor = False
        '
        'txt_SearchEmployee
        '
        Me.txt_SearchEmployee.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_SearchEmployee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchEmployee.CustomInputTypeString = Nothing
        Me.txt_SearchEmployee.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchEmployee.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchEmployee.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmployee.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchEmployee.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CustomInputTypeString
        Me.txt_SearchEmployee.IsValidated = False
        Me.txt_SearchEmployee.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchEmployee.Location = New System.Drawing.Point(34, 2)
        Me.txt_SearchEmployee.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchEmployee.MandatoryField = False
        Me.txt_SearchEmployee.MaxLength = 20
        Me.txt_SearchEmployee.Name = "txt_SearchEmployee"
        Me.txt_SearchEmployee.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Nine_digit
        Me.txt_SearchEmployee.RegularExpression = Nothing
        Me.txt_SearchEmployee.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchEmployee.ShowMessage = True
        Me.txt_SearchEmployee.Size = New System.Drawing.Size(155, 21)
        Me.txt_SearchEmployee.TabIndex = 253
        '
        'txt_AddAmount
        '
        Me.txt_AddAmount.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_AddAmount.CustomInputTypeString = Nothing
        Me.txt_AddAmount.DisabledBackColor = System.Drawing.Color.White
        Me.txt_AddAmount.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_AddAmount.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_AddAmount.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Numeric_WithOrWthout_Decimal
        Me.txt_AddAmount.IsValidated = False
        Me.txt_AddAmount.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_AddAmount.Location = New System.Drawing.Point(450, 3)
        Me.txt_AddAmount.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_AddAmount.MandatoryField = False
        Me.txt_AddAmount.MaxLength = 8
        Me.txt_AddAmount.Name = "txt_AddAmount"
        Me.txt_AddAmount.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Two_digits
        Me.txt_AddAmount.RegularExpression = Nothing
        Me.txt_AddAmount.RegularExpressionErrorMessage = Nothing
        Me.txt_AddAmount.ShowMessage = True
        Me.txt_AddAmount.Size = New System.Drawing.Size(129, 21)
        Me.txt_AddAmount.TabIndex = 251
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(360, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 21)
        Me.Label3.TabIndex = 250
        Me.Label3.Text = "Enter Amount:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmExGratiaProcess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(659, 550)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.dgv_ExGratia)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmExGratiaProcess"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Manual Punch"
        CType(Me.dgv_ExGratia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv_ExGratia As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Export As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_AddAmount As CustomTextBox.CustomTextBox
    Friend WithEvents btn_Apply As System.Windows.Forms.Button
    Friend WithEvents lbl_SelectedDate As System.Windows.Forms.Label
    Friend WithEvents Lbl_SearchEmployee As System.Windows.Forms.Label
    Friend WithEvents btn_ClearEmp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchEmployee As CustomTextBox.CustomTextBox
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
End Class
