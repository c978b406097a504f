<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportGroupSetTransaction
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
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtShortName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtApplyFrom = New System.Windows.Forms.DateTimePicker()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.TabReport = New System.Windows.Forms.TabPage()
        Me.dgvTransaction = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.TabEmp = New System.Windows.Forms.TabPage()
        Me.dgvEmpTransaction = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tcTeam = New System.Windows.Forms.TabPage()
        Me.dgvTeam = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.rdTeam = New System.Windows.Forms.RadioButton()
        Me.rdNormal = New System.Windows.Forms.RadioButton()
        Me.pnl_Header.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.TabReport.SuspendLayout()
        CType(Me.dgvTransaction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEmp.SuspendLayout()
        CType(Me.dgvEmpTransaction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcTeam.SuspendLayout()
        CType(Me.dgvTeam, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(800, 35)
        Me.pnl_Header.TabIndex = 2
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(8, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(156, 19)
        Me.lbl_Header.TabIndex = 51
        Me.lbl_Header.Text = "Report Group Master"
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
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(635, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(326, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 14)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Short Name"
        '
        'txtShortName
        '
        Me.txtShortName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None_Auto_Format
        Me.txtShortName.CustomInputTypeString = Nothing
        Me.txtShortName.DisabledBackColor = System.Drawing.Color.White
        Me.txtShortName.DisabledForeColor = System.Drawing.Color.Black
        Me.txtShortName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtShortName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Text_Invariant
        Me.txtShortName.IsValidated = False
        Me.txtShortName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtShortName.Location = New System.Drawing.Point(400, 41)
        Me.txtShortName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtShortName.MandatoryField = False
        Me.txtShortName.MaxLength = 50
        Me.txtShortName.Name = "txtShortName"
        Me.txtShortName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Precision_None
        Me.txtShortName.RegularExpression = Nothing
        Me.txtShortName.RegularExpressionErrorMessage = Nothing
        Me.txtShortName.ShowMessage = True
        Me.txtShortName.Size = New System.Drawing.Size(187, 22)
        Me.txtShortName.TabIndex = 27
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 14)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Name"
        '
        'txtName
        '
        Me.txtName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None_Auto_Format
        Me.txtName.CustomInputTypeString = Nothing
        Me.txtName.DisabledBackColor = System.Drawing.Color.White
        Me.txtName.DisabledForeColor = System.Drawing.Color.Black
        Me.txtName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Text_Invariant
        Me.txtName.IsValidated = False
        Me.txtName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtName.Location = New System.Drawing.Point(51, 41)
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.MandatoryField = False
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Precision_None
        Me.txtName.RegularExpression = Nothing
        Me.txtName.RegularExpressionErrorMessage = Nothing
        Me.txtName.ShowMessage = True
        Me.txtName.Size = New System.Drawing.Size(264, 22)
        Me.txtName.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(605, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 14)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Apply From"
        '
        'dtApplyFrom
        '
        Me.dtApplyFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtApplyFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtApplyFrom.Location = New System.Drawing.Point(679, 41)
        Me.dtApplyFrom.Name = "dtApplyFrom"
        Me.dtApplyFrom.Size = New System.Drawing.Size(110, 22)
        Me.dtApplyFrom.TabIndex = 31
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.TabReport)
        Me.tabMain.Controls.Add(Me.TabEmp)
        Me.tabMain.Controls.Add(Me.tcTeam)
        Me.tabMain.Location = New System.Drawing.Point(0, 92)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(800, 406)
        Me.tabMain.TabIndex = 32
        '
        'TabReport
        '
        Me.TabReport.Controls.Add(Me.dgvTransaction)
        Me.TabReport.Location = New System.Drawing.Point(4, 23)
        Me.TabReport.Name = "TabReport"
        Me.TabReport.Padding = New System.Windows.Forms.Padding(3)
        Me.TabReport.Size = New System.Drawing.Size(792, 379)
        Me.TabReport.TabIndex = 0
        Me.TabReport.Text = "Report Config."
        Me.TabReport.UseVisualStyleBackColor = True
        '
        'dgvTransaction
        '
        Me.dgvTransaction.AllowUserToAddRows = False
        Me.dgvTransaction.BackgroundColor = System.Drawing.Color.White
        Me.dgvTransaction.CellBackgroundColor = System.Drawing.Color.White
        Me.dgvTransaction.CellEditColorAfter = System.Drawing.Color.White
        Me.dgvTransaction.CellEditColorBegin = System.Drawing.Color.White
        Me.dgvTransaction.CellForeColor = System.Drawing.Color.Black
        Me.dgvTransaction.GridDateFormat = Nothing
        Me.dgvTransaction.Location = New System.Drawing.Point(3, 3)
        Me.dgvTransaction.Name = "dgvTransaction"
        Me.dgvTransaction.RowHeadersVisible = False
        Me.dgvTransaction.Size = New System.Drawing.Size(789, 374)
        Me.dgvTransaction.TabIndex = 30
        '
        'TabEmp
        '
        Me.TabEmp.Controls.Add(Me.dgvEmpTransaction)
        Me.TabEmp.Location = New System.Drawing.Point(4, 23)
        Me.TabEmp.Name = "TabEmp"
        Me.TabEmp.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEmp.Size = New System.Drawing.Size(792, 379)
        Me.TabEmp.TabIndex = 1
        Me.TabEmp.Text = "Employee Config."
        Me.TabEmp.UseVisualStyleBackColor = True
        '
        'dgvEmpTransaction
        '
        Me.dgvEmpTransaction.AllowUserToAddRows = False
        Me.dgvEmpTransaction.BackgroundColor = System.Drawing.Color.White
        Me.dgvEmpTransaction.CellBackgroundColor = System.Drawing.Color.White
        Me.dgvEmpTransaction.CellEditColorAfter = System.Drawing.Color.White
        Me.dgvEmpTransaction.CellEditColorBegin = System.Drawing.Color.White
        Me.dgvEmpTransaction.CellForeColor = System.Drawing.Color.Black
        Me.dgvEmpTransaction.GridDateFormat = Nothing
        Me.dgvEmpTransaction.Location = New System.Drawing.Point(3, 3)
        Me.dgvEmpTransaction.Name = "dgvEmpTransaction"
        Me.dgvEmpTransaction.RowHeadersVisible = False
        Me.dgvEmpTransaction.Size = New System.Drawing.Size(789, 374)
        Me.dgvEmpTransaction.TabIndex = 31
        '
        'tcTeam
        '
        Me.tcTeam.Controls.Add(Me.dgvTeam)
        Me.tcTeam.Location = New System.Drawing.Point(4, 23)
        Me.tcTeam.Name = "tcTeam"
        Me.tcTeam.Padding = New System.Windows.Forms.Padding(3)
        Me.tcTeam.Size = New System.Drawing.Size(792, 379)
        Me.tcTeam.TabIndex = 2
        Me.tcTeam.Text = "Team"
        Me.tcTeam.UseVisualStyleBackColor = True
        '
        'dgvTeam
        '
        Me.dgvTeam.AllowUserToAddRows = False
        Me.dgvTeam.BackgroundColor = System.Drawing.Color.White
        Me.dgvTeam.CellBackgroundColor = System.Drawing.Color.White
        Me.dgvTeam.CellEditColorAfter = System.Drawing.Color.White
        Me.dgvTeam.CellEditColorBegin = System.Drawing.Color.White
        Me.dgvTeam.CellForeColor = System.Drawing.Color.Black
        Me.dgvTeam.GridDateFormat = Nothing
        Me.dgvTeam.Location = New System.Drawing.Point(3, 6)
        Me.dgvTeam.Name = "dgvTeam"
        Me.dgvTeam.RowHeadersVisible = False
        Me.dgvTeam.Size = New System.Drawing.Size(789, 374)
        Me.dgvTeam.TabIndex = 38
        '
        'rdTeam
        '
        Me.rdTeam.AutoSize = True
        Me.rdTeam.Location = New System.Drawing.Point(400, 68)
        Me.rdTeam.Name = "rdTeam"
        Me.rdTeam.Size = New System.Drawing.Size(125, 18)
        Me.rdTeam.TabIndex = 56
        Me.rdTeam.Text = "Team Mangement"
        Me.rdTeam.UseVisualStyleBackColor = True
        '
        'rdNormal
        '
        Me.rdNormal.AutoSize = True
        Me.rdNormal.Checked = True
        Me.rdNormal.Location = New System.Drawing.Point(326, 68)
        Me.rdNormal.Name = "rdNormal"
        Me.rdNormal.Size = New System.Drawing.Size(62, 18)
        Me.rdNormal.TabIndex = 55
        Me.rdNormal.TabStop = True
        Me.rdNormal.Text = "Normal"
        Me.rdNormal.UseVisualStyleBackColor = True
        '
        'frmReportGroupSetTransaction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.rdTeam)
        Me.Controls.Add(Me.rdNormal)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.dtApplyFrom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtShortName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmReportGroupSetTransaction"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmReportGroupSetTransaction"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.TabReport.ResumeLayout(False)
        CType(Me.dgvTransaction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEmp.ResumeLayout(False)
        CType(Me.dgvEmpTransaction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcTeam.ResumeLayout(False)
        CType(Me.dgvTeam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtShortName As CustomTextBox.CustomTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtApplyFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabReport As System.Windows.Forms.TabPage
    Friend WithEvents dgvTransaction As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents TabEmp As System.Windows.Forms.TabPage
    Friend WithEvents dgvEmpTransaction As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tcTeam As System.Windows.Forms.TabPage
    Friend WithEvents dgvTeam As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents rdTeam As System.Windows.Forms.RadioButton
    Friend WithEvents rdNormal As System.Windows.Forms.RadioButton
End Class
