<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_EmpSalary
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
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.lbl_SelectedMonth = New System.Windows.Forms.Label()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Print = New System.Windows.Forms.Button()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.dgv_earning = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ExportEarn = New System.Windows.Forms.Button()
        Me.dgv_deduction = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.dgv_dummy = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.grpbox_earning = New System.Windows.Forms.GroupBox()
        Me.EmpSalaryDetail = New System.Windows.Forms.TabControl()
        Me.TabsalayDetail = New System.Windows.Forms.TabPage()
        Me.lblSearchby = New System.Windows.Forms.Label()
        Me.textsearchSalarydetail = New CustomTextBox.CustomTextBox(Me.components)
        Me.Btn_textClear = New System.Windows.Forms.Button()
        Me.pnlExport = New System.Windows.Forms.Panel()
        Me.pro_Export = New System.Windows.Forms.ProgressBar()
        Me.lbl_proPer = New System.Windows.Forms.Label()
        Me.dgv_Salary = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.TabNegsalary = New System.Windows.Forms.TabPage()
        Me.chk_All = New System.Windows.Forms.CheckBox()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.btn_Calculatesalary = New System.Windows.Forms.Button()
        Me.btnExportNeg = New System.Windows.Forms.Button()
        Me.btnadjustment = New System.Windows.Forms.Button()
        Me.dgv_employee_salary_neg = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.CustomGridView1 = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_earning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_deduction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_dummy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpbox_earning.SuspendLayout()
        Me.EmpSalaryDetail.SuspendLayout()
        Me.TabsalayDetail.SuspendLayout()
        Me.pnlExport.SuspendLayout()
        CType(Me.dgv_Salary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNegsalary.SuspendLayout()
        CType(Me.dgv_employee_salary_neg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Export)
        Me.pnl_Header.Controls.Add(Me.lbl_SelectedMonth)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Print)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1000, 35)
        Me.pnl_Header.TabIndex = 240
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
        Me.btn_Export.Location = New System.Drawing.Point(835, 2)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(80, 30)
        Me.btn_Export.TabIndex = 1
        Me.btn_Export.Text = "&Export"
        Me.btn_Export.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Export.UseVisualStyleBackColor = False
        '
        'lbl_SelectedMonth
        '
        Me.lbl_SelectedMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_SelectedMonth.AutoSize = True
        Me.lbl_SelectedMonth.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectedMonth.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_SelectedMonth.Location = New System.Drawing.Point(399, 9)
        Me.lbl_SelectedMonth.Name = "lbl_SelectedMonth"
        Me.lbl_SelectedMonth.Size = New System.Drawing.Size(105, 16)
        Me.lbl_SelectedMonth.TabIndex = 247
        Me.lbl_SelectedMonth.Text = "Selected Month :"
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(0, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(165, 19)
        Me.lbl_Header.TabIndex = 243
        Me.lbl_Header.Text = "Monthly Salary Details"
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
        Me.btn_Print.Image = My.Resources.Resources.report__pencil
        Me.btn_Print.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Print.Location = New System.Drawing.Point(753, 2)
        Me.btn_Print.Name = "btn_Print"
        Me.btn_Print.Size = New System.Drawing.Size(80, 30)
        Me.btn_Print.TabIndex = 0
        Me.btn_Print.Text = "&Pay Slip"
        Me.btn_Print.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Print.UseVisualStyleBackColor = False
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
        Me.btn_Exit.Location = New System.Drawing.Point(917, 2)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 2
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'dgv_earning
        '
        Me.dgv_earning.AllowUserToAddRows = False
        Me.dgv_earning.AllowUserToDeleteRows = False
        Me.dgv_earning.AllowUserToResizeRows = False
        Me.dgv_earning.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_earning.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_earning.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_earning.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_earning.CellForeColor = System.Drawing.Color.Black
        Me.dgv_earning.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_earning.GridDateFormat = Nothing
        Me.dgv_earning.Location = New System.Drawing.Point(7, 42)
        Me.dgv_earning.Name = "dgv_earning"
        Me.dgv_earning.RowHeadersVisible = False
        Me.dgv_earning.Size = New System.Drawing.Size(484, 170)
        Me.dgv_earning.TabIndex = 0
        '
        'btn_ExportEarn
        '
        Me.btn_ExportEarn.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ExportEarn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ExportEarn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ExportEarn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ExportEarn.ForeColor = System.Drawing.Color.White
        Me.btn_ExportEarn.Image = My.Resources.Resources.import_export_icon
        Me.btn_ExportEarn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ExportEarn.Location = New System.Drawing.Point(900, 13)
        Me.btn_ExportEarn.Name = "btn_ExportEarn"
        Me.btn_ExportEarn.Size = New System.Drawing.Size(80, 25)
        Me.btn_ExportEarn.TabIndex = 250
        Me.btn_ExportEarn.Text = "&Export"
        Me.btn_ExportEarn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ExportEarn.UseVisualStyleBackColor = False
        '
        'dgv_deduction
        '
        Me.dgv_deduction.AllowUserToAddRows = False
        Me.dgv_deduction.AllowUserToDeleteRows = False
        Me.dgv_deduction.AllowUserToResizeRows = False
        Me.dgv_deduction.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_deduction.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_deduction.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_deduction.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_deduction.CellForeColor = System.Drawing.Color.Black
        Me.dgv_deduction.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_deduction.GridDateFormat = Nothing
        Me.dgv_deduction.Location = New System.Drawing.Point(498, 41)
        Me.dgv_deduction.Name = "dgv_deduction"
        Me.dgv_deduction.RowHeadersVisible = False
        Me.dgv_deduction.Size = New System.Drawing.Size(480, 170)
        Me.dgv_deduction.TabIndex = 1
        '
        'dgv_dummy
        '
        Me.dgv_dummy.AllowUserToAddRows = False
        Me.dgv_dummy.AllowUserToDeleteRows = False
        Me.dgv_dummy.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_dummy.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_dummy.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_dummy.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_dummy.CellForeColor = System.Drawing.Color.Black
        Me.dgv_dummy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_dummy.GridDateFormat = Nothing
        Me.dgv_dummy.Location = New System.Drawing.Point(607, 16)
        Me.dgv_dummy.Name = "dgv_dummy"
        Me.dgv_dummy.RowHeadersVisible = False
        Me.dgv_dummy.Size = New System.Drawing.Size(63, 18)
        Me.dgv_dummy.TabIndex = 252
        Me.dgv_dummy.Visible = False
        '
        'grpbox_earning
        '
        Me.grpbox_earning.Controls.Add(Me.dgv_dummy)
        Me.grpbox_earning.Controls.Add(Me.dgv_deduction)
        Me.grpbox_earning.Controls.Add(Me.btn_ExportEarn)
        Me.grpbox_earning.Controls.Add(Me.dgv_earning)
        Me.grpbox_earning.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbox_earning.Location = New System.Drawing.Point(3, 313)
        Me.grpbox_earning.Name = "grpbox_earning"
        Me.grpbox_earning.Size = New System.Drawing.Size(978, 221)
        Me.grpbox_earning.TabIndex = 258
        Me.grpbox_earning.TabStop = False
        Me.grpbox_earning.Text = "Salary Detail"
        '
        'EmpSalaryDetail
        '
        Me.EmpSalaryDetail.Controls.Add(Me.TabsalayDetail)
        Me.EmpSalaryDetail.Controls.Add(Me.TabNegsalary)
        Me.EmpSalaryDetail.Location = New System.Drawing.Point(5, 39)
        Me.EmpSalaryDetail.Name = "EmpSalaryDetail"
        Me.EmpSalaryDetail.SelectedIndex = 0
        Me.EmpSalaryDetail.Size = New System.Drawing.Size(995, 564)
        Me.EmpSalaryDetail.TabIndex = 1
        '
        'TabsalayDetail
        '
        Me.TabsalayDetail.Controls.Add(Me.lblSearchby)
        Me.TabsalayDetail.Controls.Add(Me.textsearchSalarydetail)
        Me.TabsalayDetail.Controls.Add(Me.Btn_textClear)
        Me.TabsalayDetail.Controls.Add(Me.pnlExport)
        Me.TabsalayDetail.Controls.Add(Me.grpbox_earning)
        Me.TabsalayDetail.Controls.Add(Me.dgv_Salary)
        Me.TabsalayDetail.Location = New System.Drawing.Point(4, 23)
        Me.TabsalayDetail.Name = "TabsalayDetail"
        Me.TabsalayDetail.Padding = New System.Windows.Forms.Padding(3)
        Me.TabsalayDetail.Size = New System.Drawing.Size(987, 537)
        Me.TabsalayDetail.TabIndex = 0
        Me.TabsalayDetail.Text = "Emp Salary Detail"
        Me.TabsalayDetail.UseVisualStyleBackColor = True
        '
        'lblSearchby
        '
        Me.lblSearchby.AutoSize = True
        Me.lblSearchby.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchby.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblSearchby.Location = New System.Drawing.Point(181, 10)
        Me.lblSearchby.Name = "lblSearchby"
        Me.lblSearchby.Size = New System.Drawing.Size(48, 16)
        Me.lblSearchby.TabIndex = 261
        Me.lblSearchby.Text = "Search"
        '
        'textsearchSalarydetail
        '
        Me.textsearchSalarydetail.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_PADDING_NONE
        Me.textsearchSalarydetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textsearchSalarydetail.CustomInputTypeString = Nothing
        Me.textsearchSalarydetail.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.textsearchSalarydetail.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.textsearchSalarydetail.EnterFocusColor = System.Drawing.Color.Empty
        Me.textsearchSalarydetail.ForeColor = System.Drawing.Color.Black
        Me.textsearchSalarydetail.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ALPHANUMERIC
        Me.textsearchSalarydetail.IsValidated = False
        Me.textsearchSalarydetail.LeaveFocusColor = System.Drawing.Color.Empty
        Me.textsearchSalarydetail.Location = New System.Drawing.Point(36, 6)
        Me.textsearchSalarydetail.MandatoryColor = System.Drawing.Color.Empty
        Me.textsearchSalarydetail.MandatoryField = False
        Me.textsearchSalarydetail.MaxLength = 20
        Me.textsearchSalarydetail.Name = "textsearchSalarydetail"
        Me.textsearchSalarydetail.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.textsearchSalarydetail.RegularExpression = Nothing
        Me.textsearchSalarydetail.RegularExpressionErrorMessage = Nothing
        Me.textsearchSalarydetail.ShowMessage = True
        Me.textsearchSalarydetail.Size = New System.Drawing.Size(139, 22)
        Me.textsearchSalarydetail.TabIndex = 3
        '
        'Btn_textClear
        '
        Me.Btn_textClear.BackColor = System.Drawing.Color.Black
        Me.Btn_textClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_textClear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_textClear.ForeColor = System.Drawing.Color.White
        Me.Btn_textClear.Image = My.Resources.Resources.cross_script
        Me.Btn_textClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_textClear.Location = New System.Drawing.Point(6, 7)
        Me.Btn_textClear.Name = "Btn_textClear"
        Me.Btn_textClear.Size = New System.Drawing.Size(26, 20)
        Me.Btn_textClear.TabIndex = 260
        Me.Btn_textClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_textClear.UseVisualStyleBackColor = False
        '
        'pnlExport
        '
        Me.pnlExport.Controls.Add(Me.pro_Export)
        Me.pnlExport.Controls.Add(Me.lbl_proPer)
        Me.pnlExport.Location = New System.Drawing.Point(295, 130)
        Me.pnlExport.Name = "pnlExport"
        Me.pnlExport.Size = New System.Drawing.Size(335, 78)
        Me.pnlExport.TabIndex = 258
        Me.pnlExport.Visible = False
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
        'dgv_Salary
        '
        Me.dgv_Salary.AllowUserToAddRows = False
        Me.dgv_Salary.AllowUserToDeleteRows = False
        Me.dgv_Salary.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Salary.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Salary.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Salary.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Salary.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Salary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Salary.GridDateFormat = Nothing
        Me.dgv_Salary.Location = New System.Drawing.Point(3, 33)
        Me.dgv_Salary.Name = "dgv_Salary"
        Me.dgv_Salary.RowHeadersVisible = False
        Me.dgv_Salary.Size = New System.Drawing.Size(981, 274)
        Me.dgv_Salary.TabIndex = 0
        '
        'TabNegsalary
        '
        Me.TabNegsalary.Controls.Add(Me.chk_All)
        Me.TabNegsalary.Controls.Add(Me.lbl_Search)
        Me.TabNegsalary.Controls.Add(Me.txt_Search)
        Me.TabNegsalary.Controls.Add(Me.btn_Clear)
        Me.TabNegsalary.Controls.Add(Me.btn_Calculatesalary)
        Me.TabNegsalary.Controls.Add(Me.btnExportNeg)
        Me.TabNegsalary.Controls.Add(Me.btnadjustment)
        Me.TabNegsalary.Controls.Add(Me.dgv_employee_salary_neg)
        Me.TabNegsalary.Location = New System.Drawing.Point(4, 23)
        Me.TabNegsalary.Name = "TabNegsalary"
        Me.TabNegsalary.Padding = New System.Windows.Forms.Padding(3)
        Me.TabNegsalary.Size = New System.Drawing.Size(987, 537)
        Me.TabNegsalary.TabIndex = 1
        Me.TabNegsalary.Text = "Emp Negative Salary"
        Me.TabNegsalary.UseVisualStyleBackColor = True
        '
        'chk_All
        '
        Me.chk_All.AutoSize = True
        Me.chk_All.BackColor = System.Drawing.Color.Transparent
        Me.chk_All.ForeColor = System.Drawing.Color.Black
        Me.chk_All.Location = New System.Drawing.Point(12, 45)
        Me.chk_All.Name = "chk_All"
        Me.chk_All.Size = New System.Drawing.Size(15, 14)
        Me.chk_All.TabIndex = 250
        Me.chk_All.UseVisualStyleBackColor = False
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Search.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbl_Search.Location = New System.Drawing.Point(181, 14)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(48, 16)
        Me.lbl_Search.TabIndex = 249
        Me.lbl_Search.Text = "Search"
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_PADDING_NONE
        Me.txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.ForeColor = System.Drawing.Color.Black
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ALPHANUMERIC
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(36, 10)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.MaxLength = 20
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_NONE
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(139, 22)
        Me.txt_Search.TabIndex = 247
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.Black
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(6, 11)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(26, 20)
        Me.btn_Clear.TabIndex = 248
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'btn_Calculatesalary
        '
        Me.btn_Calculatesalary.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Calculatesalary.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Calculatesalary.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Calculatesalary.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Calculatesalary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Calculatesalary.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Calculatesalary.ForeColor = System.Drawing.Color.White
        Me.btn_Calculatesalary.Image = My.Resources.Resources.daily
        Me.btn_Calculatesalary.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Calculatesalary.Location = New System.Drawing.Point(665, 6)
        Me.btn_Calculatesalary.Name = "btn_Calculatesalary"
        Me.btn_Calculatesalary.Size = New System.Drawing.Size(157, 30)
        Me.btn_Calculatesalary.TabIndex = 143
        Me.btn_Calculatesalary.Text = "&Re-Calculate Salary"
        Me.btn_Calculatesalary.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Calculatesalary.UseVisualStyleBackColor = False
        '
        'btnExportNeg
        '
        Me.btnExportNeg.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExportNeg.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExportNeg.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExportNeg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportNeg.ForeColor = System.Drawing.Color.White
        Me.btnExportNeg.Image = My.Resources.Resources.import_export_icon
        Me.btnExportNeg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportNeg.Location = New System.Drawing.Point(902, 6)
        Me.btnExportNeg.Name = "btnExportNeg"
        Me.btnExportNeg.Size = New System.Drawing.Size(80, 30)
        Me.btnExportNeg.TabIndex = 3
        Me.btnExportNeg.Text = "Exp&ort"
        Me.btnExportNeg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExportNeg.UseVisualStyleBackColor = False
        '
        'btnadjustment
        '
        Me.btnadjustment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnadjustment.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnadjustment.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnadjustment.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnadjustment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnadjustment.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnadjustment.ForeColor = System.Drawing.Color.White
        Me.btnadjustment.Image = My.Resources.Resources.report__pencil
        Me.btnadjustment.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnadjustment.Location = New System.Drawing.Point(822, 6)
        Me.btnadjustment.Name = "btnadjustment"
        Me.btnadjustment.Size = New System.Drawing.Size(80, 30)
        Me.btnadjustment.TabIndex = 2
        Me.btnadjustment.Text = "&Adjust"
        Me.btnadjustment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnadjustment.UseVisualStyleBackColor = False
        '
        'dgv_employee_salary_neg
        '
        Me.dgv_employee_salary_neg.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_employee_salary_neg.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_employee_salary_neg.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_employee_salary_neg.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_employee_salary_neg.CellForeColor = System.Drawing.Color.Black
        Me.dgv_employee_salary_neg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_employee_salary_neg.GridDateFormat = Nothing
        Me.dgv_employee_salary_neg.Location = New System.Drawing.Point(3, 42)
        Me.dgv_employee_salary_neg.Name = "dgv_employee_salary_neg"
        Me.dgv_employee_salary_neg.RowHeadersVisible = False
        Me.dgv_employee_salary_neg.Size = New System.Drawing.Size(984, 459)
        Me.dgv_employee_salary_neg.TabIndex = 0
        '
        'CustomGridView1
        '
        Me.CustomGridView1.BackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView1.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.CustomGridView1.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.CustomGridView1.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.CustomGridView1.CellForeColor = System.Drawing.Color.Black
        Me.CustomGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CustomGridView1.GridDateFormat = Nothing
        Me.CustomGridView1.Location = New System.Drawing.Point(3, 57)
        Me.CustomGridView1.Name = "CustomGridView1"
        Me.CustomGridView1.RowHeadersVisible = False
        Me.CustomGridView1.Size = New System.Drawing.Size(984, 444)
        Me.CustomGridView1.TabIndex = 1
        '
        'frm_EmpSalary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.EmpSalaryDetail)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_EmpSalary"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_EmpSalary"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_earning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_deduction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_dummy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpbox_earning.ResumeLayout(False)
        Me.EmpSalaryDetail.ResumeLayout(False)
        Me.TabsalayDetail.ResumeLayout(False)
        Me.TabsalayDetail.PerformLayout()
        Me.pnlExport.ResumeLayout(False)
        Me.pnlExport.PerformLayout()
        CType(Me.dgv_Salary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNegsalary.ResumeLayout(False)
        Me.TabNegsalary.PerformLayout()
        CType(Me.dgv_employee_salary_neg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Export As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Print As System.Windows.Forms.Button
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents lbl_SelectedMonth As System.Windows.Forms.Label
    Friend WithEvents dgv_earning As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_ExportEarn As System.Windows.Forms.Button
    Friend WithEvents dgv_deduction As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_dummy As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents grpbox_earning As System.Windows.Forms.GroupBox
    Friend WithEvents EmpSalaryDetail As System.Windows.Forms.TabControl
    Friend WithEvents TabsalayDetail As System.Windows.Forms.TabPage
    Friend WithEvents pnlExport As System.Windows.Forms.Panel
    Friend WithEvents pro_Export As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_proPer As System.Windows.Forms.Label
    Friend WithEvents TabNegsalary As System.Windows.Forms.TabPage
    Friend WithEvents dgv_Salary As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_employee_salary_neg As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents CustomGridView1 As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btnExportNeg As System.Windows.Forms.Button
    Friend WithEvents btnadjustment As System.Windows.Forms.Button
    Friend WithEvents btn_Calculatesalary As System.Windows.Forms.Button
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents lblSearchby As System.Windows.Forms.Label
    Friend WithEvents textsearchSalarydetail As CustomTextBox.CustomTextBox
    Friend WithEvents Btn_textClear As System.Windows.Forms.Button
    Friend WithEvents chk_All As System.Windows.Forms.CheckBox
End Class
