<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLevEntry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLevEntry))
        Me.dgv_LeaveBalance = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.Lbl_EmpName = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.dgv_LeaveTaken = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ddl_Year = New CustomComboBox
        Me.ddl_month = New CustomComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_reason = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtRemark = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label6 = New System.Windows.Forms.Label
        Me.ddl_ApprovedBy = New CustomComboBox
        Me.ddl_LeaveType = New CustomComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblLevType = New System.Windows.Forms.Label
        Me.dtpTo = New CustomDateTimePicker
        Me.dtpFrom = New CustomDateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ddl_Duration = New CustomComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.dtp_StartTime = New CustomDateTimePicker
        Me.LblTimeStart = New System.Windows.Forms.Label
        Me.LblTimeEnd = New System.Windows.Forms.Label
        Me.dtp_EndTime = New CustomDateTimePicker
        Me.Lbl_forPeriod = New System.Windows.Forms.Label
        Me.ddl_backupemp = New CustomComboBox
        Me.lb_backupemp = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.rbtn_WithPriority = New System.Windows.Forms.RadioButton
        Me.rbtn_WithoutPriority = New System.Windows.Forms.RadioButton
        CType(Me.dgv_LeaveBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_LeaveTaken, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv_LeaveBalance
        '
        Me.dgv_LeaveBalance.AllowUserToAddRows = False
        Me.dgv_LeaveBalance.AllowUserToDeleteRows = False
        Me.dgv_LeaveBalance.AllowUserToResizeRows = False
        Me.dgv_LeaveBalance.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_LeaveBalance.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgv_LeaveBalance.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgv_LeaveBalance.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgv_LeaveBalance.CellForeColor = System.Drawing.Color.White
        Me.dgv_LeaveBalance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_LeaveBalance.GridDateFormat = Nothing
        Me.dgv_LeaveBalance.Location = New System.Drawing.Point(530, 57)
        Me.dgv_LeaveBalance.MultiSelect = False
        Me.dgv_LeaveBalance.Name = "dgv_LeaveBalance"
        Me.dgv_LeaveBalance.RowHeadersVisible = False
        Me.dgv_LeaveBalance.Size = New System.Drawing.Size(507, 201)
        Me.dgv_LeaveBalance.TabIndex = 5
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.Lbl_EmpName)
        Me.pnl_Header.Controls.Add(Me.Label11)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1038, 33)
        Me.pnl_Header.TabIndex = 7
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(4, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(79, 14)
        Me.lbl_Header.TabIndex = 245
        Me.lbl_Header.Text = "Leave Entry"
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
        Me.btn_Exit.Location = New System.Drawing.Point(956, 1)
        Me.btn_Exit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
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
        Me.btn_Save.Location = New System.Drawing.Point(874, 1)
        Me.btn_Save.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Lbl_EmpName
        '
        Me.Lbl_EmpName.AutoSize = True
        Me.Lbl_EmpName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_EmpName.ForeColor = System.Drawing.Color.Yellow
        Me.Lbl_EmpName.Location = New System.Drawing.Point(390, 9)
        Me.Lbl_EmpName.Name = "Lbl_EmpName"
        Me.Lbl_EmpName.Size = New System.Drawing.Size(33, 14)
        Me.Lbl_EmpName.TabIndex = 28
        Me.Lbl_EmpName.Text = "Emp"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(255, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(137, 14)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Selected Employee  : "
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'dgv_LeaveTaken
        '
        Me.dgv_LeaveTaken.AllowUserToAddRows = False
        Me.dgv_LeaveTaken.AllowUserToDeleteRows = False
        Me.dgv_LeaveTaken.AllowUserToResizeRows = False
        Me.dgv_LeaveTaken.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_LeaveTaken.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgv_LeaveTaken.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgv_LeaveTaken.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgv_LeaveTaken.CellForeColor = System.Drawing.Color.White
        Me.dgv_LeaveTaken.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_LeaveTaken.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgv_LeaveTaken.GridDateFormat = Nothing
        Me.dgv_LeaveTaken.Location = New System.Drawing.Point(2, 279)
        Me.dgv_LeaveTaken.MultiSelect = False
        Me.dgv_LeaveTaken.Name = "dgv_LeaveTaken"
        Me.dgv_LeaveTaken.RowHeadersVisible = False
        Me.dgv_LeaveTaken.Size = New System.Drawing.Size(1035, 232)
        Me.dgv_LeaveTaken.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 244)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 14)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Year"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(198, 244)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 14)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Month"
        '
        'ddl_Year
        '
        Me.ddl_Year.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Year.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Year.BindedControl = CType(resources.GetObject("ddl_Year.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Year.BorderStyle = CustomComboBox.TipiBordi.NoBorder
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
        Me.ddl_Year.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleCombo
        Me.ddl_Year.DropDownWidth = 97
        Me.ddl_Year.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Year.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Year.GridLineHorizontal = False
        Me.ddl_Year.GridLineVertical = False
        Me.ddl_Year.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Year.HighlightBorderOnMouseEvents = True
        Me.ddl_Year.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Year.Location = New System.Drawing.Point(57, 240)
        Me.ddl_Year.ManagingFastMouseMoving = True
        Me.ddl_Year.ManagingFastMouseMovingInterval = 30
        Me.ddl_Year.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Year.Name = "ddl_Year"
        Me.ddl_Year.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Year.SelectedItem = Nothing
        Me.ddl_Year.SelectedValue = Nothing
        Me.ddl_Year.Size = New System.Drawing.Size(97, 23)
        Me.ddl_Year.TabIndex = 8
        '
        'ddl_month
        '
        Me.ddl_month.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_month.ArrowColor = System.Drawing.Color.Black
        Me.ddl_month.BindedControl = CType(resources.GetObject("ddl_month.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_month.BorderStyle = CustomComboBox.TipiBordi.NoBorder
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
        Me.ddl_month.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleCombo
        Me.ddl_month.DropDownWidth = 97
        Me.ddl_month.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_month.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_month.GridLineHorizontal = False
        Me.ddl_month.GridLineVertical = False
        Me.ddl_month.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_month.HighlightBorderOnMouseEvents = True
        Me.ddl_month.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_month.Location = New System.Drawing.Point(245, 240)
        Me.ddl_month.ManagingFastMouseMoving = True
        Me.ddl_month.ManagingFastMouseMovingInterval = 30
        Me.ddl_month.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_month.Name = "ddl_month"
        Me.ddl_month.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_month.SelectedItem = Nothing
        Me.ddl_month.SelectedValue = Nothing
        Me.ddl_month.Size = New System.Drawing.Size(97, 23)
        Me.ddl_month.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(23, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 14)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Reason"
        '
        'txt_reason
        '
        Me.txt_reason.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_reason.CustomInputTypeString = Nothing
        Me.txt_reason.DisabledBackColor = System.Drawing.Color.White
        Me.txt_reason.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_reason.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_reason.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_reason.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumricString
        Me.txt_reason.IsValidated = False
        Me.txt_reason.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_reason.Location = New System.Drawing.Point(97, 153)
        Me.txt_reason.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_reason.MandatoryField = False
        Me.txt_reason.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_reason.MaxLength = 100
        Me.txt_reason.Name = "txt_reason"
        Me.txt_reason.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_reason.RegularExpression = Nothing
        Me.txt_reason.RegularExpressionErrorMessage = Nothing
        Me.txt_reason.ShowMessage = True
        Me.txt_reason.Size = New System.Drawing.Size(425, 22)
        Me.txt_reason.TabIndex = 6
        '
        'txtRemark
        '
        Me.txtRemark.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txtRemark.CustomInputTypeString = Nothing
        Me.txtRemark.DisabledBackColor = System.Drawing.Color.White
        Me.txtRemark.DisabledForeColor = System.Drawing.Color.Black
        Me.txtRemark.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtRemark.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemark.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumricString
        Me.txtRemark.IsValidated = False
        Me.txtRemark.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtRemark.Location = New System.Drawing.Point(97, 180)
        Me.txtRemark.MandatoryColor = System.Drawing.Color.Empty
        Me.txtRemark.MandatoryField = False
        Me.txtRemark.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRemark.MaxLength = 200
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txtRemark.RegularExpression = Nothing
        Me.txtRemark.RegularExpressionErrorMessage = Nothing
        Me.txtRemark.ShowMessage = True
        Me.txtRemark.Size = New System.Drawing.Size(425, 22)
        Me.txtRemark.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(23, 182)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 14)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Remarks"
        '
        'ddl_ApprovedBy
        '
        Me.ddl_ApprovedBy.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ApprovedBy.ArrowColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.BindedControl = CType(resources.GetObject("ddl_ApprovedBy.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_ApprovedBy.BorderStyle = CustomComboBox.TipiBordi.NoBorder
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
        Me.ddl_ApprovedBy.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleCombo
        Me.ddl_ApprovedBy.DropDownWidth = 141
        Me.ddl_ApprovedBy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_ApprovedBy.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ApprovedBy.GridLineHorizontal = False
        Me.ddl_ApprovedBy.GridLineVertical = False
        Me.ddl_ApprovedBy.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ApprovedBy.HighlightBorderOnMouseEvents = True
        Me.ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_ApprovedBy.Location = New System.Drawing.Point(98, 124)
        Me.ddl_ApprovedBy.ManagingFastMouseMoving = True
        Me.ddl_ApprovedBy.ManagingFastMouseMovingInterval = 30
        Me.ddl_ApprovedBy.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_ApprovedBy.Name = "ddl_ApprovedBy"
        Me.ddl_ApprovedBy.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ApprovedBy.SelectedItem = Nothing
        Me.ddl_ApprovedBy.SelectedValue = Nothing
        Me.ddl_ApprovedBy.Size = New System.Drawing.Size(182, 23)
        Me.ddl_ApprovedBy.TabIndex = 5
        '
        'ddl_LeaveType
        '
        Me.ddl_LeaveType.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_LeaveType.ArrowColor = System.Drawing.Color.Black
        Me.ddl_LeaveType.BindedControl = CType(resources.GetObject("ddl_LeaveType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_LeaveType.BorderStyle = CustomComboBox.TipiBordi.NoBorder
        Me.ddl_LeaveType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_LeaveType.ColumnNum = 1
        Me.ddl_LeaveType.ColumnWidth = "121"
        Me.ddl_LeaveType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_LeaveType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_LeaveType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_LeaveType.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_LeaveType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_LeaveType.DisplayMember = "Text"
        Me.ddl_LeaveType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_LeaveType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_LeaveType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_LeaveType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_LeaveType.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleCombo
        Me.ddl_LeaveType.DropDownWidth = 141
        Me.ddl_LeaveType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_LeaveType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_LeaveType.GridLineHorizontal = False
        Me.ddl_LeaveType.GridLineVertical = False
        Me.ddl_LeaveType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_LeaveType.HighlightBorderOnMouseEvents = True
        Me.ddl_LeaveType.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_LeaveType.Location = New System.Drawing.Point(361, 125)
        Me.ddl_LeaveType.ManagingFastMouseMoving = True
        Me.ddl_LeaveType.ManagingFastMouseMovingInterval = 30
        Me.ddl_LeaveType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_LeaveType.Name = "ddl_LeaveType"
        Me.ddl_LeaveType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_LeaveType.SelectedItem = Nothing
        Me.ddl_LeaveType.SelectedValue = Nothing
        Me.ddl_LeaveType.Size = New System.Drawing.Size(161, 23)
        Me.ddl_LeaveType.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 14)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Approved By"
        '
        'lblLevType
        '
        Me.lblLevType.AutoSize = True
        Me.lblLevType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevType.Location = New System.Drawing.Point(287, 128)
        Me.lblLevType.Name = "lblLevType"
        Me.lblLevType.Size = New System.Drawing.Size(71, 14)
        Me.lblLevType.TabIndex = 40
        Me.lblLevType.Text = "Leave Type"
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(97, 94)
        Me.dtpTo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(103, 22)
        Me.dtpTo.TabIndex = 3
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(97, 66)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(103, 22)
        Me.dtpFrom.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(23, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 14)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "To Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 14)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "From Date"
        '
        'ddl_Duration
        '
        Me.ddl_Duration.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Duration.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Duration.BindedControl = CType(resources.GetObject("ddl_Duration.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Duration.BorderStyle = CustomComboBox.TipiBordi.NoBorder
        Me.ddl_Duration.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Duration.ColumnNum = 1
        Me.ddl_Duration.ColumnWidth = "121"
        Me.ddl_Duration.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Duration.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Duration.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Duration.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Duration.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Duration.DisplayMember = "Text"
        Me.ddl_Duration.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Duration.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Duration.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Duration.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Duration.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleCombo
        Me.ddl_Duration.DropDownWidth = 129
        Me.ddl_Duration.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_Duration.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Duration.GridLineHorizontal = False
        Me.ddl_Duration.GridLineVertical = False
        Me.ddl_Duration.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Duration.HighlightBorderOnMouseEvents = True
        Me.ddl_Duration.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Duration.Location = New System.Drawing.Point(97, 38)
        Me.ddl_Duration.ManagingFastMouseMoving = True
        Me.ddl_Duration.ManagingFastMouseMovingInterval = 30
        Me.ddl_Duration.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_Duration.Name = "ddl_Duration"
        Me.ddl_Duration.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Duration.SelectedItem = Nothing
        Me.ddl_Duration.SelectedValue = Nothing
        Me.ddl_Duration.Size = New System.Drawing.Size(129, 23)
        Me.ddl_Duration.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 14)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Duration"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(348, 246)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 14)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "( Filter on Year/Month)"
        '
        'dtp_StartTime
        '
        Me.dtp_StartTime.CustomFormat = "HH:mm"
        Me.dtp_StartTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_StartTime.Location = New System.Drawing.Point(362, 67)
        Me.dtp_StartTime.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtp_StartTime.Name = "dtp_StartTime"
        Me.dtp_StartTime.ShowUpDown = True
        Me.dtp_StartTime.Size = New System.Drawing.Size(64, 22)
        Me.dtp_StartTime.TabIndex = 45
        Me.dtp_StartTime.Value = New Date(1900, 1, 1, 10, 30, 0, 0)
        '
        'LblTimeStart
        '
        Me.LblTimeStart.AutoSize = True
        Me.LblTimeStart.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTimeStart.Location = New System.Drawing.Point(288, 73)
        Me.LblTimeStart.Name = "LblTimeStart"
        Me.LblTimeStart.Size = New System.Drawing.Size(65, 14)
        Me.LblTimeStart.TabIndex = 46
        Me.LblTimeStart.Text = "Start Time"
        '
        'LblTimeEnd
        '
        Me.LblTimeEnd.AutoSize = True
        Me.LblTimeEnd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTimeEnd.Location = New System.Drawing.Point(288, 103)
        Me.LblTimeEnd.Name = "LblTimeEnd"
        Me.LblTimeEnd.Size = New System.Drawing.Size(59, 14)
        Me.LblTimeEnd.TabIndex = 47
        Me.LblTimeEnd.Text = "End Time"
        '
        'dtp_EndTime
        '
        Me.dtp_EndTime.CustomFormat = "HH:mm"
        Me.dtp_EndTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_EndTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_EndTime.Location = New System.Drawing.Point(362, 95)
        Me.dtp_EndTime.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtp_EndTime.Name = "dtp_EndTime"
        Me.dtp_EndTime.ShowUpDown = True
        Me.dtp_EndTime.Size = New System.Drawing.Size(64, 22)
        Me.dtp_EndTime.TabIndex = 48
        Me.dtp_EndTime.Value = New Date(1900, 1, 1, 10, 30, 0, 0)
        '
        'Lbl_forPeriod
        '
        Me.Lbl_forPeriod.AutoSize = True
        Me.Lbl_forPeriod.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_forPeriod.ForeColor = System.Drawing.Color.Blue
        Me.Lbl_forPeriod.Location = New System.Drawing.Point(527, 38)
        Me.Lbl_forPeriod.Name = "Lbl_forPeriod"
        Me.Lbl_forPeriod.Size = New System.Drawing.Size(101, 14)
        Me.Lbl_forPeriod.TabIndex = 49
        Me.Lbl_forPeriod.Text = "Selected Period :"
        '
        'ddl_backupemp
        '
        Me.ddl_backupemp.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_backupemp.ArrowColor = System.Drawing.Color.Black
        Me.ddl_backupemp.BindedControl = CType(resources.GetObject("ddl_backupemp.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_backupemp.BorderStyle = CustomComboBox.TipiBordi.NoBorder
        Me.ddl_backupemp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_backupemp.ColumnNum = 2
        Me.ddl_backupemp.ColumnWidth = "300;125"
        Me.ddl_backupemp.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_backupemp.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_backupemp.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_backupemp.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_backupemp.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_backupemp.DisplayMember = "Text"
        Me.ddl_backupemp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_backupemp.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_backupemp.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_backupemp.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_backupemp.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleCombo
        Me.ddl_backupemp.DropDownWidth = 425
        Me.ddl_backupemp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_backupemp.GridLineColor = System.Drawing.Color.Gray
        Me.ddl_backupemp.GridLineHorizontal = True
        Me.ddl_backupemp.GridLineVertical = True
        Me.ddl_backupemp.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_backupemp.HighlightBorderOnMouseEvents = True
        Me.ddl_backupemp.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_backupemp.Location = New System.Drawing.Point(97, 207)
        Me.ddl_backupemp.ManagingFastMouseMoving = True
        Me.ddl_backupemp.ManagingFastMouseMovingInterval = 30
        Me.ddl_backupemp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_backupemp.Name = "ddl_backupemp"
        Me.ddl_backupemp.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_backupemp.SelectedItem = Nothing
        Me.ddl_backupemp.SelectedValue = Nothing
        Me.ddl_backupemp.Size = New System.Drawing.Size(425, 23)
        Me.ddl_backupemp.TabIndex = 52
        '
        'lb_backupemp
        '
        Me.lb_backupemp.AutoSize = True
        Me.lb_backupemp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_backupemp.Location = New System.Drawing.Point(23, 210)
        Me.lb_backupemp.Name = "lb_backupemp"
        Me.lb_backupemp.Size = New System.Drawing.Size(74, 14)
        Me.lb_backupemp.TabIndex = 53
        Me.lb_backupemp.Text = "Backup Emp"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'rbtn_WithPriority
        '
        Me.rbtn_WithPriority.AutoSize = True
        Me.rbtn_WithPriority.Location = New System.Drawing.Point(425, 41)
        Me.rbtn_WithPriority.Name = "rbtn_WithPriority"
        Me.rbtn_WithPriority.Size = New System.Drawing.Size(92, 18)
        Me.rbtn_WithPriority.TabIndex = 55
        Me.rbtn_WithPriority.Text = "With Priority"
        Me.rbtn_WithPriority.UseVisualStyleBackColor = True
        Me.rbtn_WithPriority.Visible = False
        '
        'rbtn_WithoutPriority
        '
        Me.rbtn_WithoutPriority.AutoSize = True
        Me.rbtn_WithoutPriority.Location = New System.Drawing.Point(292, 42)
        Me.rbtn_WithoutPriority.Name = "rbtn_WithoutPriority"
        Me.rbtn_WithoutPriority.Size = New System.Drawing.Size(111, 18)
        Me.rbtn_WithoutPriority.TabIndex = 54
        Me.rbtn_WithoutPriority.Text = "Without Priority"
        Me.rbtn_WithoutPriority.UseVisualStyleBackColor = True
        Me.rbtn_WithoutPriority.Visible = False
        '
        'frmLevEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1038, 513)
        Me.Controls.Add(Me.rbtn_WithPriority)
        Me.Controls.Add(Me.rbtn_WithoutPriority)
        Me.Controls.Add(Me.ddl_backupemp)
        Me.Controls.Add(Me.lb_backupemp)
        Me.Controls.Add(Me.Lbl_forPeriod)
        Me.Controls.Add(Me.dtp_EndTime)
        Me.Controls.Add(Me.LblTimeEnd)
        Me.Controls.Add(Me.LblTimeStart)
        Me.Controls.Add(Me.dtp_StartTime)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_reason)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ddl_LeaveType)
        Me.Controls.Add(Me.ddl_ApprovedBy)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.lblLevType)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ddl_Duration)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddl_Year)
        Me.Controls.Add(Me.ddl_month)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.dgv_LeaveTaken)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.dgv_LeaveBalance)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmLevEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leave Entry Screen"
        CType(Me.dgv_LeaveBalance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_LeaveTaken, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv_LeaveBalance As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents dgv_LeaveTaken As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ddl_month As CustomComboBox
    Friend WithEvents ddl_Year As CustomComboBox
    Friend WithEvents Lbl_EmpName As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_reason As CustomTextBox.CustomTextBox
    Friend WithEvents txtRemark As CustomTextBox.CustomTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ddl_ApprovedBy As CustomComboBox
    Friend WithEvents ddl_LeaveType As CustomComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblLevType As System.Windows.Forms.Label
    Friend WithEvents dtpTo As CustomDateTimePicker
    Friend WithEvents dtpFrom As CustomDateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddl_Duration As CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents dtp_EndTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTimeEnd As System.Windows.Forms.Label
    Friend WithEvents LblTimeStart As System.Windows.Forms.Label
    Friend WithEvents dtp_StartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_forPeriod As System.Windows.Forms.Label
    Friend WithEvents ddl_backupemp As CustomComboBox
    Friend WithEvents lb_backupemp As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents rbtn_WithPriority As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_WithoutPriority As System.Windows.Forms.RadioButton
End Class
