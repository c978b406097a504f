<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmpMonthly_Working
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
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Print = New System.Windows.Forms.Button()
        Me.btn_CalculateSalary = New System.Windows.Forms.Button()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.dgv_Attendance = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_SelectedMonth = New System.Windows.Forms.Label()
        Me.lbl_proPer = New System.Windows.Forms.Label()
        Me.pro_Export = New System.Windows.Forms.ProgressBar()
        Me.BackgroundWorker_Attendance = New System.ComponentModel.BackgroundWorker()
        Me.pnlExport = New System.Windows.Forms.Panel()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Attendance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExport.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Export)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Print)
        Me.pnl_Header.Controls.Add(Me.btn_CalculateSalary)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1000, 35)
        Me.pnl_Header.TabIndex = 239
        '
        'btn_Export
        '
        Me.btn_Export.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Export.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Export.ForeColor = System.Drawing.Color.White
        Me.btn_Export.Image = Global.talleNex.My.Resources.Resources.import_export_icon
        Me.btn_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Export.Location = New System.Drawing.Point(835, 2)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(80, 30)
        Me.btn_Export.TabIndex = 3
        Me.btn_Export.Text = "&Export"
        Me.btn_Export.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Export.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(0, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(201, 19)
        Me.lbl_Header.TabIndex = 243
        Me.lbl_Header.Text = "Monthly Attendance Details"
        '
        'btn_Print
        '
        Me.btn_Print.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Print.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Print.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Print.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Print.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Print.ForeColor = System.Drawing.Color.White
        Me.btn_Print.Image = Global.talleNex.My.Resources.Resources.report__pencil
        Me.btn_Print.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Print.Location = New System.Drawing.Point(752, 2)
        Me.btn_Print.Name = "btn_Print"
        Me.btn_Print.Size = New System.Drawing.Size(80, 30)
        Me.btn_Print.TabIndex = 2
        Me.btn_Print.Text = "&Pay Slip"
        Me.btn_Print.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Print.UseVisualStyleBackColor = False
        Me.btn_Print.Visible = False
        '
        'btn_CalculateSalary
        '
        Me.btn_CalculateSalary.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_CalculateSalary.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_CalculateSalary.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_CalculateSalary.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_CalculateSalary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_CalculateSalary.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_CalculateSalary.ForeColor = System.Drawing.Color.White
        Me.btn_CalculateSalary.Image = Global.talleNex.My.Resources.Resources.monthly
        Me.btn_CalculateSalary.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_CalculateSalary.Location = New System.Drawing.Point(599, 2)
        Me.btn_CalculateSalary.Name = "btn_CalculateSalary"
        Me.btn_CalculateSalary.Size = New System.Drawing.Size(151, 30)
        Me.btn_CalculateSalary.TabIndex = 1
        Me.btn_CalculateSalary.Text = "&Re Calculate  Salary"
        Me.btn_CalculateSalary.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_CalculateSalary.UseVisualStyleBackColor = False
        Me.btn_CalculateSalary.Visible = False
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
        Me.btn_Exit.Image = Global.talleNex.My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(917, 2)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 4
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
        Me.btn_Save.Image = Global.talleNex.My.Resources.Resources.money_bag_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(470, 2)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(127, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Calculate Salary"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        Me.btn_Save.Visible = False
        '
        'dgv_Attendance
        '
        Me.dgv_Attendance.AllowUserToAddRows = False
        Me.dgv_Attendance.AllowUserToDeleteRows = False
        Me.dgv_Attendance.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Attendance.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Attendance.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Attendance.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Attendance.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Attendance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Attendance.GridDateFormat = Nothing
        Me.dgv_Attendance.Location = New System.Drawing.Point(2, 63)
        Me.dgv_Attendance.Name = "dgv_Attendance"
        Me.dgv_Attendance.RowHeadersVisible = False
        Me.dgv_Attendance.Size = New System.Drawing.Size(996, 535)
        Me.dgv_Attendance.TabIndex = 240
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.Black
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = Global.talleNex.My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(4, 37)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(26, 20)
        Me.btn_Clear.TabIndex = 243
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbl_Search.Location = New System.Drawing.Point(175, 38)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(48, 16)
        Me.lbl_Search.TabIndex = 242
        Me.lbl_Search.Text = "Search"
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ANYTHING
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(32, 37)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_ZERO
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(139, 20)
        Me.txt_Search.TabIndex = 241
        '
        'lbl_SelectedMonth
        '
        Me.lbl_SelectedMonth.AutoSize = True
        Me.lbl_SelectedMonth.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectedMonth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_SelectedMonth.Location = New System.Drawing.Point(717, 41)
        Me.lbl_SelectedMonth.Name = "lbl_SelectedMonth"
        Me.lbl_SelectedMonth.Size = New System.Drawing.Size(105, 16)
        Me.lbl_SelectedMonth.TabIndex = 244
        Me.lbl_SelectedMonth.Text = "Selected Month :"
        '
        'lbl_proPer
        '
        Me.lbl_proPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_proPer.AutoSize = True
        Me.lbl_proPer.BackColor = System.Drawing.Color.Transparent
        Me.lbl_proPer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_proPer.ForeColor = System.Drawing.Color.Navy
        Me.lbl_proPer.Location = New System.Drawing.Point(278, 31)
        Me.lbl_proPer.Name = "lbl_proPer"
        Me.lbl_proPer.Size = New System.Drawing.Size(20, 16)
        Me.lbl_proPer.TabIndex = 255
        Me.lbl_proPer.Text = "%"
        Me.lbl_proPer.Visible = False
        '
        'pro_Export
        '
        Me.pro_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pro_Export.ForeColor = System.Drawing.Color.Green
        Me.pro_Export.Location = New System.Drawing.Point(26, 28)
        Me.pro_Export.Name = "pro_Export"
        Me.pro_Export.Size = New System.Drawing.Size(227, 19)
        Me.pro_Export.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pro_Export.TabIndex = 254
        Me.pro_Export.Visible = False
        '
        'BackgroundWorker_Attendance
        '
        '
        'pnlExport
        '
        Me.pnlExport.Controls.Add(Me.pro_Export)
        Me.pnlExport.Controls.Add(Me.lbl_proPer)
        Me.pnlExport.Location = New System.Drawing.Point(333, 261)
        Me.pnlExport.Name = "pnlExport"
        Me.pnlExport.Size = New System.Drawing.Size(335, 78)
        Me.pnlExport.TabIndex = 256
        Me.pnlExport.Visible = False
        '
        'frmEmpMonthly_Working
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.pnlExport)
        Me.Controls.Add(Me.lbl_SelectedMonth)
        Me.Controls.Add(Me.btn_Clear)
        Me.Controls.Add(Me.lbl_Search)
        Me.Controls.Add(Me.txt_Search)
        Me.Controls.Add(Me.dgv_Attendance)
        Me.Controls.Add(Me.pnl_Header)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmEmpMonthly_Working"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monthly Attendance Process"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Attendance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExport.ResumeLayout(False)
        Me.pnlExport.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents dgv_Attendance As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_CalculateSalary As System.Windows.Forms.Button
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SelectedMonth As System.Windows.Forms.Label
    Friend WithEvents btn_Print As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Export As System.Windows.Forms.Button
    Friend WithEvents lbl_proPer As System.Windows.Forms.Label
    Friend WithEvents pro_Export As System.Windows.Forms.ProgressBar
    Friend WithEvents BackgroundWorker_Attendance As System.ComponentModel.BackgroundWorker
    Friend WithEvents pnlExport As System.Windows.Forms.Panel
End Class
