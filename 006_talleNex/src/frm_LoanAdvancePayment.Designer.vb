<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_LoanAdvancePayment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_LoanAdvancePayment))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_EmpName = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.lbl_Date = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtp_dedMonth = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Date = New System.Windows.Forms.DateTimePicker()
        Me.txt_amt = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_totalInst = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_InstmentAmt = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgvadvance = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.CMS_AdvancePayment = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteAltDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.txt_InterestRate = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbi_Loan = New System.Windows.Forms.Label()
        Me.lbI_interest = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ddl_loan = New CustomComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_ReceivableAmt = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_interest_amt = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_interest_amt = New System.Windows.Forms.Label()
        Me.ddl_Approver = New CustomComboBox()
        Me.lbl_amt_receive = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgvadvance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_AdvancePayment.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_EmpName)
        Me.pnl_Header.Controls.Add(Me.Label6)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(712, 34)
        Me.pnl_Header.TabIndex = 2
        '
        'lbl_EmpName
        '
        Me.lbl_EmpName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_EmpName.Location = New System.Drawing.Point(287, 7)
        Me.lbl_EmpName.Name = "lbl_EmpName"
        Me.lbl_EmpName.Size = New System.Drawing.Size(253, 14)
        Me.lbl_EmpName.TabIndex = 56
        Me.lbl_EmpName.Text = "lbl"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(213, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 14)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Emp Name :"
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
        Me.btn_Exit.Image = CType(resources.GetObject("btn_Exit.Image"), System.Drawing.Image)
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(627, 1)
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
        Me.btn_Save.Image = CType(resources.GetObject("btn_Save.Image"), System.Drawing.Image)
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(545, 1)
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
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(175, 19)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Loan/Advance Payment"
        '
        'lbl_Date
        '
        Me.lbl_Date.AutoSize = True
        Me.lbl_Date.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_Date.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Date.Location = New System.Drawing.Point(24, 22)
        Me.lbl_Date.Name = "lbl_Date"
        Me.lbl_Date.Size = New System.Drawing.Size(85, 14)
        Me.lbl_Date.TabIndex = 6
        Me.lbl_Date.Text = "Payment Date"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 14)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Installment Amount"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(384, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 14)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Deduction Start"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 14)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Amount"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Total Installment"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 185)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 14)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Remarks"
        '
        'dtp_dedMonth
        '
        Me.dtp_dedMonth.CustomFormat = "MMM/yyyy"
        Me.dtp_dedMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_dedMonth.Location = New System.Drawing.Point(482, 18)
        Me.dtp_dedMonth.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_dedMonth.Name = "dtp_dedMonth"
        Me.dtp_dedMonth.Size = New System.Drawing.Size(92, 22)
        Me.dtp_dedMonth.TabIndex = 1
        Me.dtp_dedMonth.Value = New Date(2016, 11, 1, 0, 0, 0, 0)
        '
        'dtp_Date
        '
        Me.dtp_Date.CustomFormat = "dd/MM/yyyy"
        Me.dtp_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Date.Location = New System.Drawing.Point(142, 18)
        Me.dtp_Date.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Date.Name = "dtp_Date"
        Me.dtp_Date.Size = New System.Drawing.Size(103, 22)
        Me.dtp_Date.TabIndex = 0
        Me.dtp_Date.Value = New Date(2015, 5, 5, 0, 0, 0, 0)
        '
        'txt_amt
        '
        Me.txt_amt.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_amt.CustomInputTypeString = Nothing
        Me.txt_amt.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_amt.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_amt.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_amt.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_NORMALTEXT
        Me.txt_amt.IsValidated = False
        Me.txt_amt.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_amt.Location = New System.Drawing.Point(142, 45)
        Me.txt_amt.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_amt.MandatoryField = False
        Me.txt_amt.MaxLength = 8
        Me.txt_amt.Name = "txt_amt"
        Me.txt_amt.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_NONE
        Me.txt_amt.RegularExpression = Nothing
        Me.txt_amt.RegularExpressionErrorMessage = Nothing
        Me.txt_amt.ShowMessage = True
        Me.txt_amt.Size = New System.Drawing.Size(180, 22)
        Me.txt_amt.TabIndex = 2
        '
        'txt_totalInst
        '
        Me.txt_totalInst.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_totalInst.CustomInputTypeString = Nothing
        Me.txt_totalInst.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_totalInst.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_totalInst.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_totalInst.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_NUMERIC
        Me.txt_totalInst.IsValidated = False
        Me.txt_totalInst.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_totalInst.Location = New System.Drawing.Point(143, 71)
        Me.txt_totalInst.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_totalInst.MandatoryField = False
        Me.txt_totalInst.MaxLength = 3
        Me.txt_totalInst.Name = "txt_totalInst"
        Me.txt_totalInst.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_NONE
        Me.txt_totalInst.RegularExpression = Nothing
        Me.txt_totalInst.RegularExpressionErrorMessage = Nothing
        Me.txt_totalInst.ShowMessage = True
        Me.txt_totalInst.Size = New System.Drawing.Size(42, 22)
        Me.txt_totalInst.TabIndex = 4
        '
        'txt_InstmentAmt
        '
        Me.txt_InstmentAmt.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_InstmentAmt.CustomInputTypeString = Nothing
        Me.txt_InstmentAmt.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_InstmentAmt.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_InstmentAmt.Enabled = False
        Me.txt_InstmentAmt.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_InstmentAmt.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_NORMALTEXT
        Me.txt_InstmentAmt.IsValidated = False
        Me.txt_InstmentAmt.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_InstmentAmt.Location = New System.Drawing.Point(142, 99)
        Me.txt_InstmentAmt.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_InstmentAmt.MandatoryField = False
        Me.txt_InstmentAmt.MaxLength = 8
        Me.txt_InstmentAmt.Name = "txt_InstmentAmt"
        Me.txt_InstmentAmt.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_2_PLACES
        Me.txt_InstmentAmt.RegularExpression = Nothing
        Me.txt_InstmentAmt.RegularExpressionErrorMessage = Nothing
        Me.txt_InstmentAmt.ShowMessage = True
        Me.txt_InstmentAmt.Size = New System.Drawing.Size(180, 22)
        Me.txt_InstmentAmt.TabIndex = 6
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_UPPERCASETEXT_NOSPACE
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(142, 181)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_NONE
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(519, 22)
        Me.txt_remarks.TabIndex = 10
        '
        'dgvadvance
        '
        Me.dgvadvance.AllowUserToAddRows = False
        Me.dgvadvance.AllowUserToDeleteRows = False
        Me.dgvadvance.AllowUserToResizeRows = False
        Me.dgvadvance.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvadvance.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvadvance.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgvadvance.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgvadvance.CellForeColor = System.Drawing.Color.Black
        Me.dgvadvance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvadvance.GridDateFormat = Nothing
        Me.dgvadvance.Location = New System.Drawing.Point(2, 264)
        Me.dgvadvance.MultiSelect = False
        Me.dgvadvance.Name = "dgvadvance"
        Me.dgvadvance.ReadOnly = True
        Me.dgvadvance.RowHeadersVisible = False
        Me.dgvadvance.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvadvance.Size = New System.Drawing.Size(708, 212)
        Me.dgvadvance.TabIndex = 0
        '
        'CMS_AdvancePayment
        '
        Me.CMS_AdvancePayment.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteAltDToolStripMenuItem})
        Me.CMS_AdvancePayment.Name = "CMS_Master"
        Me.CMS_AdvancePayment.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteAltDToolStripMenuItem
        '
        Me.DeleteAltDToolStripMenuItem.Image = CType(resources.GetObject("DeleteAltDToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteAltDToolStripMenuItem.Name = "DeleteAltDToolStripMenuItem"
        Me.DeleteAltDToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteAltDToolStripMenuItem.Text = "Delete"
        '
        'txt_InterestRate
        '
        Me.txt_InterestRate.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_InterestRate.CustomInputTypeString = Nothing
        Me.txt_InterestRate.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_InterestRate.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_InterestRate.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_InterestRate.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_NORMALTEXT
        Me.txt_InterestRate.IsValidated = False
        Me.txt_InterestRate.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_InterestRate.Location = New System.Drawing.Point(482, 45)
        Me.txt_InterestRate.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_InterestRate.MandatoryField = False
        Me.txt_InterestRate.MaxLength = 6
        Me.txt_InterestRate.Name = "txt_InterestRate"
        Me.txt_InterestRate.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_2_PLACES
        Me.txt_InterestRate.RegularExpression = Nothing
        Me.txt_InterestRate.RegularExpressionErrorMessage = Nothing
        Me.txt_InterestRate.ShowMessage = True
        Me.txt_InterestRate.Size = New System.Drawing.Size(180, 22)
        Me.txt_InterestRate.TabIndex = 3
        '
        'lbi_Loan
        '
        Me.lbi_Loan.AutoSize = True
        Me.lbi_Loan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbi_Loan.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbi_Loan.Location = New System.Drawing.Point(384, 103)
        Me.lbi_Loan.Name = "lbi_Loan"
        Me.lbi_Loan.Size = New System.Drawing.Size(65, 14)
        Me.lbi_Loan.TabIndex = 117
        Me.lbi_Loan.Text = "Loan Type"
        '
        'lbI_interest
        '
        Me.lbI_interest.AutoSize = True
        Me.lbI_interest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbI_interest.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbI_interest.Location = New System.Drawing.Point(384, 49)
        Me.lbI_interest.Name = "lbI_interest"
        Me.lbI_interest.Size = New System.Drawing.Size(77, 14)
        Me.lbI_interest.TabIndex = 118
        Me.lbI_interest.Text = "Interest rate"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ddl_loan)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txt_ReceivableAmt)
        Me.GroupBox1.Controls.Add(Me.txt_interest_amt)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txt_InstmentAmt)
        Me.GroupBox1.Controls.Add(Me.lbl_interest_amt)
        Me.GroupBox1.Controls.Add(Me.ddl_Approver)
        Me.GroupBox1.Controls.Add(Me.lbl_amt_receive)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lbl_Date)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txt_InterestRate)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lbI_interest)
        Me.GroupBox1.Controls.Add(Me.dtp_dedMonth)
        Me.GroupBox1.Controls.Add(Me.txt_remarks)
        Me.GroupBox1.Controls.Add(Me.txt_amt)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtp_Date)
        Me.GroupBox1.Controls.Add(Me.lbi_Loan)
        Me.GroupBox1.Controls.Add(Me.txt_totalInst)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(694, 216)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'ddl_loan
        '
        Me.ddl_loan.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_loan.ArrowColor = System.Drawing.Color.Black
        Me.ddl_loan.BindedControl = Nothing
        Me.ddl_loan.BorderStyle = CustomComboBox.TipiBordi.usrComboThemeOffice2007
        Me.ddl_loan.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_loan.ColumnNum = 1
        Me.ddl_loan.ColumnWidth = "121"
        Me.ddl_loan.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_loan.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_loan.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_loan.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_loan.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_loan.DisplayMember = "Text"
        Me.ddl_loan.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_loan.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_loan.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_loan.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_loan.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_loan.DropDownWidth = 141
        Me.ddl_loan.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_loan.GridLineHorizontal = False
        Me.ddl_loan.GridLineVertical = False
        Me.ddl_loan.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_loan.HighlightBorderOnMouseEvents = True
        Me.ddl_loan.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        Me.ddl_loan.Location = New System.Drawing.Point(482, 99)
        Me.ddl_loan.ManagingFastMouseMoving = True
        Me.ddl_loan.ManagingFastMouseMovingInterval = 30
        Me.ddl_loan.Name = "ddl_loan"
        Me.ddl_loan.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_loan.SelectedItem = Nothing
        Me.ddl_loan.SelectedValue = Nothing
        Me.ddl_loan.Size = New System.Drawing.Size(179, 23)
        Me.ddl_loan.TabIndex = 125
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(323, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 11)
        Me.Label8.TabIndex = 124
        Me.Label8.Text = "Rounded"
        '
        'txt_ReceivableAmt
        '
        Me.txt_ReceivableAmt.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_ReceivableAmt.CustomInputTypeString = Nothing
        Me.txt_ReceivableAmt.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_ReceivableAmt.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_ReceivableAmt.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ReceivableAmt.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_NORMALTEXT
        Me.txt_ReceivableAmt.IsValidated = False
        Me.txt_ReceivableAmt.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ReceivableAmt.Location = New System.Drawing.Point(142, 126)
        Me.txt_ReceivableAmt.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ReceivableAmt.MandatoryField = False
        Me.txt_ReceivableAmt.MaxLength = 8
        Me.txt_ReceivableAmt.Name = "txt_ReceivableAmt"
        Me.txt_ReceivableAmt.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_2_PLACES
        Me.txt_ReceivableAmt.RegularExpression = Nothing
        Me.txt_ReceivableAmt.RegularExpressionErrorMessage = Nothing
        Me.txt_ReceivableAmt.ShowMessage = True
        Me.txt_ReceivableAmt.Size = New System.Drawing.Size(180, 22)
        Me.txt_ReceivableAmt.TabIndex = 8
        '
        'txt_interest_amt
        '
        Me.txt_interest_amt.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_interest_amt.CustomInputTypeString = Nothing
        Me.txt_interest_amt.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_interest_amt.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_interest_amt.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_interest_amt.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_NORMALTEXT
        Me.txt_interest_amt.IsValidated = False
        Me.txt_interest_amt.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_interest_amt.Location = New System.Drawing.Point(482, 72)
        Me.txt_interest_amt.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_interest_amt.MandatoryField = False
        Me.txt_interest_amt.MaxLength = 5
        Me.txt_interest_amt.Name = "txt_interest_amt"
        Me.txt_interest_amt.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_2_PLACES
        Me.txt_interest_amt.RegularExpression = Nothing
        Me.txt_interest_amt.RegularExpressionErrorMessage = Nothing
        Me.txt_interest_amt.ShowMessage = True
        Me.txt_interest_amt.Size = New System.Drawing.Size(180, 22)
        Me.txt_interest_amt.TabIndex = 5
        '
        'lbl_interest_amt
        '
        Me.lbl_interest_amt.AutoSize = True
        Me.lbl_interest_amt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_interest_amt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_interest_amt.Location = New System.Drawing.Point(384, 76)
        Me.lbl_interest_amt.Name = "lbl_interest_amt"
        Me.lbl_interest_amt.Size = New System.Drawing.Size(82, 14)
        Me.lbl_interest_amt.TabIndex = 121
        Me.lbl_interest_amt.Text = "Interest  Amt"
        '
        'ddl_Approver
        '
        Me.ddl_Approver.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Approver.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Approver.BindedControl = Nothing
        Me.ddl_Approver.BorderStyle = CustomComboBox.TipiBordi.usrComboThemeOffice2007
        Me.ddl_Approver.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Approver.ColumnNum = 1
        Me.ddl_Approver.ColumnWidth = "121"
        Me.ddl_Approver.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Approver.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Approver.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Approver.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Approver.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Approver.DisplayMember = "Text"
        Me.ddl_Approver.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Approver.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Approver.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Approver.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Approver.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Approver.DropDownWidth = 141
        Me.ddl_Approver.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Approver.GridLineHorizontal = False
        Me.ddl_Approver.GridLineVertical = False
        Me.ddl_Approver.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Approver.HighlightBorderOnMouseEvents = True
        Me.ddl_Approver.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
        Me.ddl_Approver.Location = New System.Drawing.Point(142, 153)
        Me.ddl_Approver.ManagingFastMouseMoving = True
        Me.ddl_Approver.ManagingFastMouseMovingInterval = 30
        Me.ddl_Approver.Name = "ddl_Approver"
        Me.ddl_Approver.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Approver.SelectedItem = Nothing
        Me.ddl_Approver.SelectedValue = Nothing
        Me.ddl_Approver.Size = New System.Drawing.Size(179, 23)
        Me.ddl_Approver.TabIndex = 9
        '
        'lbl_amt_receive
        '
        Me.lbl_amt_receive.AutoSize = True
        Me.lbl_amt_receive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_amt_receive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_amt_receive.Location = New System.Drawing.Point(24, 130)
        Me.lbl_amt_receive.Name = "lbl_amt_receive"
        Me.lbl_amt_receive.Size = New System.Drawing.Size(91, 14)
        Me.lbl_amt_receive.TabIndex = 123
        Me.lbl_amt_receive.Text = "Amt Receivable"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(24, 157)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 14)
        Me.Label7.TabIndex = 120
        Me.Label7.Text = "Approved By"
        '
        'frm_LoanAdvancePayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(712, 477)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.dgvadvance)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_LoanAdvancePayment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_AdvancePayment"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgvadvance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_AdvancePayment.ResumeLayout(False)
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_Date As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtp_dedMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_amt As CustomTextBox.CustomTextBox
    Friend WithEvents txt_totalInst As CustomTextBox.CustomTextBox
    Friend WithEvents txt_InstmentAmt As CustomTextBox.CustomTextBox
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_EmpName As System.Windows.Forms.Label
    Friend WithEvents dgvadvance As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents CMS_AdvancePayment As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteAltDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txt_InterestRate As CustomTextBox.CustomTextBox
    Friend WithEvents lbi_Loan As System.Windows.Forms.Label
    Friend WithEvents lbI_interest As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ddl_Approver As CustomComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_ReceivableAmt As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_amt_receive As System.Windows.Forms.Label
    Friend WithEvents txt_interest_amt As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_interest_amt As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ddl_loan As CustomComboBox
End Class
