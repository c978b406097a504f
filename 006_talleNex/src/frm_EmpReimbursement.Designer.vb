<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_EmpReimbursement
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EmpReimbursement))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Lbl_EmpName = New System.Windows.Forms.Label()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgv_ReimGrp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.dtp_AppDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_remarks = New System.Windows.Forms.Label()
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ddl_ApprovedBy = New CustomComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grp_Transaction = New System.Windows.Forms.GroupBox()
        Me.dgv_Transaction = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ddl_Year = New CustomComboBox()
        Me.ddl_month = New CustomComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CMS_SlabMaster = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteAltDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_VoucherNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv_ReimGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Transaction.SuspendLayout()
        CType(Me.dgv_Transaction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_SlabMaster.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.Label11)
        Me.pnl_Header.Controls.Add(Me.Lbl_EmpName)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(739, 36)
        Me.pnl_Header.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(224, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 14)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Emp Name  :"
        '
        'Lbl_EmpName
        '
        Me.Lbl_EmpName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EmpName.ForeColor = System.Drawing.Color.Yellow
        Me.Lbl_EmpName.Location = New System.Drawing.Point(310, 10)
        Me.Lbl_EmpName.Name = "Lbl_EmpName"
        Me.Lbl_EmpName.Size = New System.Drawing.Size(212, 14)
        Me.Lbl_EmpName.TabIndex = 54
        Me.Lbl_EmpName.Text = "Emp"
        Me.Lbl_EmpName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(2, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(148, 16)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Reimbursement Entry"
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
        Me.btn_Exit.Location = New System.Drawing.Point(642, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(93, 32)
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
        Me.btn_Save.Location = New System.Drawing.Point(545, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(93, 32)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgv_ReimGrp)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox1.Location = New System.Drawing.Point(314, 144)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(419, 254)
        Me.GroupBox1.TabIndex = 106
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Reimbursement Details"
        '
        'dgv_ReimGrp
        '
        Me.dgv_ReimGrp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ReimGrp.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ReimGrp.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_ReimGrp.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_ReimGrp.CellForeColor = System.Drawing.Color.Black
        Me.dgv_ReimGrp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_ReimGrp.GridDateFormat = Nothing
        Me.dgv_ReimGrp.Location = New System.Drawing.Point(2, 20)
        Me.dgv_ReimGrp.Name = "dgv_ReimGrp"
        Me.dgv_ReimGrp.RowHeadersVisible = False
        Me.dgv_ReimGrp.Size = New System.Drawing.Size(415, 227)
        Me.dgv_ReimGrp.TabIndex = 107
        '
        'dtp_AppDate
        '
        Me.dtp_AppDate.CustomFormat = "dd/MM/yyyy"
        Me.dtp_AppDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_AppDate.Location = New System.Drawing.Point(107, 54)
        Me.dtp_AppDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_AppDate.Name = "dtp_AppDate"
        Me.dtp_AppDate.Size = New System.Drawing.Size(104, 22)
        Me.dtp_AppDate.TabIndex = 1
        Me.dtp_AppDate.Value = New Date(2016, 3, 26, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(41, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 14)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "Pay Date"
        '
        'lbl_remarks
        '
        Me.lbl_remarks.AutoSize = True
        Me.lbl_remarks.Location = New System.Drawing.Point(41, 85)
        Me.lbl_remarks.Name = "lbl_remarks"
        Me.lbl_remarks.Size = New System.Drawing.Size(52, 14)
        Me.lbl_remarks.TabIndex = 111
        Me.lbl_remarks.Text = "Remarks"
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CBF_NO_AUTOFORMAT
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.Color.White
        Me.txt_remarks.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALL
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(107, 82)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(624, 22)
        Me.txt_remarks.TabIndex = 4
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'ddl_ApprovedBy
        '
        Me.ddl_ApprovedBy.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ApprovedBy.ArrowColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.BindedControl = CType(resources.GetObject("ddl_ApprovedBy.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ApprovedBy.BorderStyle = CustomComboBox.TipiBordi.Standard
        Me.ddl_ApprovedBy.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ApprovedBy.ColumnNum = 1
        Me.ddl_ApprovedBy.ColumnWidth = "121"
        Me.ddl_ApprovedBy.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ApprovedBy.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ApprovedBy.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ApprovedBy.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.DisplayMember = "Text"
        Me.ddl_ApprovedBy.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ApprovedBy.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ApprovedBy.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ApprovedBy.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_ApprovedBy.DropDownWidth = 141
        Me.ddl_ApprovedBy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_ApprovedBy.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ApprovedBy.GridLineHorizontal = False
        Me.ddl_ApprovedBy.GridLineVertical = False
        Me.ddl_ApprovedBy.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ApprovedBy.HighlightBorderOnMouseEvents = True
        Me.ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_ApprovedBy.Location = New System.Drawing.Point(552, 53)
        Me.ddl_ApprovedBy.ManagingFastMouseMoving = True
        Me.ddl_ApprovedBy.ManagingFastMouseMovingInterval = 30
        Me.ddl_ApprovedBy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_ApprovedBy.Name = "ddl_ApprovedBy"
        Me.ddl_ApprovedBy.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.SelectedItem = Nothing
        Me.ddl_ApprovedBy.SelectedValue = Nothing
        Me.ddl_ApprovedBy.Size = New System.Drawing.Size(179, 23)
        Me.ddl_ApprovedBy.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(471, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 14)
        Me.Label5.TabIndex = 168
        Me.Label5.Text = "Approved By"
        '
        'grp_Transaction
        '
        Me.grp_Transaction.Controls.Add(Me.dgv_Transaction)
        Me.grp_Transaction.Location = New System.Drawing.Point(12, 144)
        Me.grp_Transaction.Name = "grp_Transaction"
        Me.grp_Transaction.Size = New System.Drawing.Size(293, 254)
        Me.grp_Transaction.TabIndex = 169
        Me.grp_Transaction.TabStop = False
        Me.grp_Transaction.Text = "Transaction Summary"
        '
        'dgv_Transaction
        '
        Me.dgv_Transaction.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Transaction.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Transaction.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Transaction.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Transaction.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Transaction.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Transaction.GridDateFormat = Nothing
        Me.dgv_Transaction.Location = New System.Drawing.Point(5, 20)
        Me.dgv_Transaction.Name = "dgv_Transaction"
        Me.dgv_Transaction.RowHeadersVisible = False
        Me.dgv_Transaction.Size = New System.Drawing.Size(283, 227)
        Me.dgv_Transaction.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(294, 116)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 12)
        Me.Label8.TabIndex = 174
        Me.Label8.Text = "( Filter on Year/Month )"
        '
        'ddl_Year
        '
        Me.ddl_Year.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Year.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Year.BindedControl = CType(resources.GetObject("ddl_Year.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Year.BorderStyle = CustomComboBox.TipiBordi.Standard
        Me.ddl_Year.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Year.ColumnNum = 1
        Me.ddl_Year.ColumnWidth = "121"
        Me.ddl_Year.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Year.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Year.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Year.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_Year.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Year.DisplayMember = "Text"
        Me.ddl_Year.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Year.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Year.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Year.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Year.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Year.DropDownWidth = 141
        Me.ddl_Year.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Year.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Year.GridLineHorizontal = False
        Me.ddl_Year.GridLineVertical = False
        Me.ddl_Year.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Year.HighlightBorderOnMouseEvents = True
        Me.ddl_Year.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Year.Location = New System.Drawing.Point(50, 112)
        Me.ddl_Year.ManagingFastMouseMoving = True
        Me.ddl_Year.ManagingFastMouseMovingInterval = 30
        Me.ddl_Year.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Year.Name = "ddl_Year"
        Me.ddl_Year.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Year.SelectedItem = Nothing
        Me.ddl_Year.SelectedValue = Nothing
        Me.ddl_Year.Size = New System.Drawing.Size(73, 23)
        Me.ddl_Year.TabIndex = 5
        '
        'ddl_month
        '
        Me.ddl_month.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_month.ArrowColor = System.Drawing.Color.Black
        Me.ddl_month.BindedControl = CType(resources.GetObject("ddl_month.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_month.BorderStyle = CustomComboBox.TipiBordi.Standard
        Me.ddl_month.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_month.ColumnNum = 1
        Me.ddl_month.ColumnWidth = "121"
        Me.ddl_month.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_month.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_month.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_month.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_month.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_month.DisplayMember = "Text"
        Me.ddl_month.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_month.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_month.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_month.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_month.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_month.DropDownWidth = 141
        Me.ddl_month.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_month.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_month.GridLineHorizontal = False
        Me.ddl_month.GridLineVertical = False
        Me.ddl_month.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_month.HighlightBorderOnMouseEvents = True
        Me.ddl_month.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_month.Location = New System.Drawing.Point(192, 112)
        Me.ddl_month.ManagingFastMouseMoving = True
        Me.ddl_month.ManagingFastMouseMovingInterval = 30
        Me.ddl_month.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_month.Name = "ddl_month"
        Me.ddl_month.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_month.SelectedItem = Nothing
        Me.ddl_month.SelectedValue = Nothing
        Me.ddl_month.Size = New System.Drawing.Size(97, 23)
        Me.ddl_month.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 14)
        Me.Label9.TabIndex = 172
        Me.Label9.Text = "Year"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(146, 116)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 14)
        Me.Label10.TabIndex = 173
        Me.Label10.Text = "Month"
        '
        'CMS_SlabMaster
        '
        Me.CMS_SlabMaster.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteAltDToolStripMenuItem})
        Me.CMS_SlabMaster.Name = "CMS_Master"
        Me.CMS_SlabMaster.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteAltDToolStripMenuItem
        '
        Me.DeleteAltDToolStripMenuItem.Image = My.Resources.Resources.cross_script
        Me.DeleteAltDToolStripMenuItem.Name = "DeleteAltDToolStripMenuItem"
        Me.DeleteAltDToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteAltDToolStripMenuItem.Text = "Delete"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(228, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 14)
        Me.Label1.TabIndex = 175
        Me.Label1.Text = "Voucher No"
        '
        'txt_VoucherNo
        '
        Me.txt_VoucherNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.CBF_NO_AUTOFORMAT
        Me.txt_VoucherNo.CustomInputTypeString = Nothing
        Me.txt_VoucherNo.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_VoucherNo.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_VoucherNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_VoucherNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALL
        Me.txt_VoucherNo.IsValidated = False
        Me.txt_VoucherNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_VoucherNo.Location = New System.Drawing.Point(305, 54)
        Me.txt_VoucherNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_VoucherNo.MandatoryField = False
        Me.txt_VoucherNo.MaxLength = 20
        Me.txt_VoucherNo.Name = "txt_VoucherNo"
        Me.txt_VoucherNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txt_VoucherNo.RegularExpression = Nothing
        Me.txt_VoucherNo.RegularExpressionErrorMessage = Nothing
        Me.txt_VoucherNo.ShowMessage = True
        Me.txt_VoucherNo.Size = New System.Drawing.Size(150, 22)
        Me.txt_VoucherNo.TabIndex = 2
        '
        'frm_EmpReimbursement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(739, 401)
        Me.Controls.Add(Me.txt_VoucherNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ddl_Year)
        Me.Controls.Add(Me.ddl_month)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.grp_Transaction)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ddl_ApprovedBy)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtp_AppDate)
        Me.Controls.Add(Me.txt_remarks)
        Me.Controls.Add(Me.lbl_remarks)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_EmpReimbursement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_ReimburseGroup"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgv_ReimGrp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Transaction.ResumeLayout(False)
        CType(Me.dgv_Transaction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_SlabMaster.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtp_AppDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_remarks As System.Windows.Forms.Label
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_ReimGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ep As ErrorProvider
    Friend WithEvents Lbl_EmpName As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents ddl_ApprovedBy As CustomComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents grp_Transaction As GroupBox
    Friend WithEvents dgv_Transaction As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label8 As Label
    Friend WithEvents ddl_Year As CustomComboBox
    Friend WithEvents ddl_month As CustomComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents CMS_SlabMaster As ContextMenuStrip
    Friend WithEvents DeleteAltDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_VoucherNo As CustomTextBox.CustomTextBox
End Class
