Partial Class frm_logReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_logReport))
        Me.TC_Filteration = New System.Windows.Forms.TabControl
        Me.tp_MasterLog = New System.Windows.Forms.TabPage
        Me.Lbl_SearchMasterLog = New System.Windows.Forms.Label
        Me.txt_SearchMasterLog = New CustomTextBox.CustomTextBox(Me.components)
        Me.btn_ClearMasterLog = New System.Windows.Forms.Button
        Me.dgv_MasterLog = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Label7 = New System.Windows.Forms.Label
        Me.chk_Rpt_Delete_ML = New System.Windows.Forms.CheckBox
        Me.chk_Rpt_Modify_ML = New System.Windows.Forms.CheckBox
        Me.chk_Rpt_New_ML = New System.Windows.Forms.CheckBox
        Me.ddl_FilterBy_ML = New CustomComboBox
        Me.lbl_Master_ML = New System.Windows.Forms.Label
        Me.ddl_Master_ML = New CustomComboBox
        Me.lbl_FilterBy_ML = New System.Windows.Forms.Label
        Me.dtp_DateFrom_ML = New CustomDateTimePicker
        Me.lbl_TillDate_ML = New System.Windows.Forms.Label
        Me.dtp_TillDate_ML = New CustomDateTimePicker
        Me.lbl_DateFrom_ML = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.tp_TransactionLog = New System.Windows.Forms.TabPage
        Me.Lbl_SearchTransactionLog = New System.Windows.Forms.Label
        Me.txt_SearchTransactionLog = New CustomTextBox.CustomTextBox(Me.components)
        Me.btn_ClearTransactionLog = New System.Windows.Forms.Button
        Me.dgv_TransactionLog = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.lbl_SelectReport_TL = New System.Windows.Forms.Label
        Me.chk_Rpt_Delete_TL = New System.Windows.Forms.CheckBox
        Me.chk_Rpt_Modify_TL = New System.Windows.Forms.CheckBox
        Me.chk_Rpt_New_TL = New System.Windows.Forms.CheckBox
        Me.ddl_FilterBy_TL = New CustomComboBox
        Me.lbl_Transaction_TL = New System.Windows.Forms.Label
        Me.ddl_Transaction_TL = New CustomComboBox
        Me.lbl_Master_TL = New System.Windows.Forms.Label
        Me.ddl_Master_TL = New CustomComboBox
        Me.lbl_FilterBy_TL = New System.Windows.Forms.Label
        Me.dtp_DateFrom_TL = New CustomDateTimePicker
        Me.lbl_TillDate_TL = New System.Windows.Forms.Label
        Me.dtp_TillDate_TL = New CustomDateTimePicker
        Me.lbl_DateFrom_TL = New System.Windows.Forms.Label
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.tp_UserWiseLog = New System.Windows.Forms.TabPage
        Me.Lbl_SearchUserWiseLog = New System.Windows.Forms.Label
        Me.txt_SearchUserWiseLog = New CustomTextBox.CustomTextBox(Me.components)
        Me.btn_ClearUserWiseLog = New System.Windows.Forms.Button
        Me.dgv_UserWiseLog = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ddl_FilterBy_UWL = New CustomComboBox
        Me.lbl_Transaction_UWL = New System.Windows.Forms.Label
        Me.ddl_Transaction_UWL = New CustomComboBox
        Me.lbl_SelectReport_UWL = New System.Windows.Forms.Label
        Me.chk_Delete_UWL = New System.Windows.Forms.CheckBox
        Me.chk_Modify_UWL = New System.Windows.Forms.CheckBox
        Me.chk_New_UWL = New System.Windows.Forms.CheckBox
        Me.lbl_log_type_UWL = New System.Windows.Forms.Label
        Me.lbl_Master_UWL = New System.Windows.Forms.Label
        Me.lbl_User_UWL = New System.Windows.Forms.Label
        Me.ddl_Master_UWL = New CustomComboBox
        Me.ddl_User_UWL = New CustomComboBox
        Me.rdTransactionLog_UWL = New System.Windows.Forms.RadioButton
        Me.rdMasterLog_UWL = New System.Windows.Forms.RadioButton
        Me.lbl_FilterBy_UWL = New System.Windows.Forms.Label
        Me.dtp_DateFrom_UWL = New CustomDateTimePicker
        Me.lbl_TillDate_UWL = New System.Windows.Forms.Label
        Me.dtp_TillDate_UWL = New CustomDateTimePicker
        Me.lbl_DateFrom_UWL = New System.Windows.Forms.Label
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.Lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Process = New System.Windows.Forms.Button
        Me.TC_Filteration.SuspendLayout()
        Me.tp_MasterLog.SuspendLayout()
        CType(Me.dgv_MasterLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_TransactionLog.SuspendLayout()
        CType(Me.dgv_TransactionLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_UserWiseLog.SuspendLayout()
        CType(Me.dgv_UserWiseLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC_Filteration
        '
        Me.TC_Filteration.Controls.Add(Me.tp_MasterLog)
        Me.TC_Filteration.Controls.Add(Me.tp_TransactionLog)
        Me.TC_Filteration.Controls.Add(Me.tp_UserWiseLog)
        Me.TC_Filteration.Location = New System.Drawing.Point(6, 39)
        Me.TC_Filteration.Name = "TC_Filteration"
        Me.TC_Filteration.SelectedIndex = 0
        Me.TC_Filteration.Size = New System.Drawing.Size(681, 398)
        Me.TC_Filteration.TabIndex = 0
        '
        'tp_MasterLog
        '
        Me.tp_MasterLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_MasterLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_MasterLog.Controls.Add(Me.Lbl_SearchMasterLog)
        Me.tp_MasterLog.Controls.Add(Me.txt_SearchMasterLog)
        Me.tp_MasterLog.Controls.Add(Me.btn_ClearMasterLog)
        Me.tp_MasterLog.Controls.Add(Me.dgv_MasterLog)
        Me.tp_MasterLog.Controls.Add(Me.Label7)
        Me.tp_MasterLog.Controls.Add(Me.chk_Rpt_Delete_ML)
        Me.tp_MasterLog.Controls.Add(Me.chk_Rpt_Modify_ML)
        Me.tp_MasterLog.Controls.Add(Me.chk_Rpt_New_ML)
        Me.tp_MasterLog.Controls.Add(Me.ddl_FilterBy_ML)
        Me.tp_MasterLog.Controls.Add(Me.lbl_Master_ML)
        Me.tp_MasterLog.Controls.Add(Me.ddl_Master_ML)
        Me.tp_MasterLog.Controls.Add(Me.lbl_FilterBy_ML)
        Me.tp_MasterLog.Controls.Add(Me.dtp_DateFrom_ML)
        Me.tp_MasterLog.Controls.Add(Me.lbl_TillDate_ML)
        Me.tp_MasterLog.Controls.Add(Me.dtp_TillDate_ML)
        Me.tp_MasterLog.Controls.Add(Me.lbl_DateFrom_ML)
        Me.tp_MasterLog.Controls.Add(Me.ShapeContainer1)
        Me.tp_MasterLog.Location = New System.Drawing.Point(4, 23)
        Me.tp_MasterLog.Name = "tp_MasterLog"
        Me.tp_MasterLog.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_MasterLog.Size = New System.Drawing.Size(673, 371)
        Me.tp_MasterLog.TabIndex = 0
        Me.tp_MasterLog.Text = "Master Log"
        Me.tp_MasterLog.ToolTipText = "Master Log Report"
        '
        'Lbl_SearchMasterLog
        '
        Me.Lbl_SearchMasterLog.AutoSize = True
        Me.Lbl_SearchMasterLog.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchMasterLog.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchMasterLog.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchMasterLog.Location = New System.Drawing.Point(201, 64)
        Me.Lbl_SearchMasterLog.Name = "Lbl_SearchMasterLog"
        Me.Lbl_SearchMasterLog.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchMasterLog.TabIndex = 69
        Me.Lbl_SearchMasterLog.Text = "Search"
        Me.Lbl_SearchMasterLog.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_SearchMasterLog
        '
        Me.txt_SearchMasterLog.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_SearchMasterLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchMasterLog.CustomInputTypeString = Nothing
        Me.txt_SearchMasterLog.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchMasterLog.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchMasterLog.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchMasterLog.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchMasterLog.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_TEXT
        Me.txt_SearchMasterLog.IsValidated = False
        Me.txt_SearchMasterLog.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchMasterLog.Location = New System.Drawing.Point(40, 61)
        Me.txt_SearchMasterLog.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchMasterLog.MandatoryField = False
        Me.txt_SearchMasterLog.MaxLength = 20
        Me.txt_SearchMasterLog.Name = "txt_SearchMasterLog"
        Me.txt_SearchMasterLog.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_NONE
        Me.txt_SearchMasterLog.RegularExpression = Nothing
        Me.txt_SearchMasterLog.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchMasterLog.ShowMessage = True
        Me.txt_SearchMasterLog.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchMasterLog.TabIndex = 68
        '
        'btn_ClearMasterLog
        '
        Me.btn_ClearMasterLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearMasterLog.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearMasterLog.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearMasterLog.ForeColor = System.Drawing.Color.White
        Me.btn_ClearMasterLog.Image = My.Resources.Resources.cross_script
        Me.btn_ClearMasterLog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearMasterLog.Location = New System.Drawing.Point(8, 61)
        Me.btn_ClearMasterLog.Name = "btn_ClearMasterLog"
        Me.btn_ClearMasterLog.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearMasterLog.TabIndex = 67
        Me.btn_ClearMasterLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearMasterLog.UseVisualStyleBackColor = False
        '
        'dgv_MasterLog
        '
        Me.dgv_MasterLog.AllowUserToAddRows = False
        Me.dgv_MasterLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_MasterLog.BackgroundColor = System.Drawing.Color.White
        Me.dgv_MasterLog.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_MasterLog.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_MasterLog.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_MasterLog.CellForeColor = System.Drawing.Color.Black
        Me.dgv_MasterLog.GridDateFormat = Nothing
        Me.dgv_MasterLog.Location = New System.Drawing.Point(1, 85)
        Me.dgv_MasterLog.Name = "dgv_MasterLog"
        Me.dgv_MasterLog.RowHeadersVisible = False
        Me.dgv_MasterLog.RowHeadersWidth = 39
        Me.dgv_MasterLog.Size = New System.Drawing.Size(670, 285)
        Me.dgv_MasterLog.TabIndex = 66
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(305, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 14)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "Select Report"
        '
        'chk_Rpt_Delete_ML
        '
        Me.chk_Rpt_Delete_ML.AutoSize = True
        Me.chk_Rpt_Delete_ML.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_Rpt_Delete_ML.ForeColor = System.Drawing.Color.White
        Me.chk_Rpt_Delete_ML.Location = New System.Drawing.Point(575, 5)
        Me.chk_Rpt_Delete_ML.Name = "chk_Rpt_Delete_ML"
        Me.chk_Rpt_Delete_ML.Size = New System.Drawing.Size(62, 18)
        Me.chk_Rpt_Delete_ML.TabIndex = 64
        Me.chk_Rpt_Delete_ML.Text = "Delete"
        Me.chk_Rpt_Delete_ML.UseVisualStyleBackColor = False
        '
        'chk_Rpt_Modify_ML
        '
        Me.chk_Rpt_Modify_ML.AutoSize = True
        Me.chk_Rpt_Modify_ML.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_Rpt_Modify_ML.ForeColor = System.Drawing.Color.White
        Me.chk_Rpt_Modify_ML.Location = New System.Drawing.Point(487, 5)
        Me.chk_Rpt_Modify_ML.Name = "chk_Rpt_Modify_ML"
        Me.chk_Rpt_Modify_ML.Size = New System.Drawing.Size(61, 18)
        Me.chk_Rpt_Modify_ML.TabIndex = 63
        Me.chk_Rpt_Modify_ML.Text = "Modify"
        Me.chk_Rpt_Modify_ML.UseVisualStyleBackColor = False
        '
        'chk_Rpt_New_ML
        '
        Me.chk_Rpt_New_ML.AutoSize = True
        Me.chk_Rpt_New_ML.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_Rpt_New_ML.ForeColor = System.Drawing.Color.White
        Me.chk_Rpt_New_ML.Location = New System.Drawing.Point(416, 5)
        Me.chk_Rpt_New_ML.Name = "chk_Rpt_New_ML"
        Me.chk_Rpt_New_ML.Size = New System.Drawing.Size(51, 18)
        Me.chk_Rpt_New_ML.TabIndex = 62
        Me.chk_Rpt_New_ML.Text = "New"
        Me.chk_Rpt_New_ML.UseVisualStyleBackColor = False
        '
        'ddl_FilterBy_ML
        '
        Me.ddl_FilterBy_ML.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_FilterBy_ML.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_FilterBy_ML.BindedControl = CType(resources.GetObject("ddl_FilterBy_ML.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_FilterBy_ML.BorderStyle = CustomComboBox.TipiBordi.ssCustom
        Me.ddl_FilterBy_ML.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_FilterBy_ML.ColumnNum = 2
        Me.ddl_FilterBy_ML.ColumnWidth = "121;0"
        Me.ddl_FilterBy_ML.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_FilterBy_ML.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_FilterBy_ML.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_FilterBy_ML.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_FilterBy_ML.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_FilterBy_ML.DisplayMember = "Text"
        Me.ddl_FilterBy_ML.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_FilterBy_ML.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_FilterBy_ML.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_FilterBy_ML.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_FilterBy_ML.DropDownStyle = CustomComboBox.CustomDropDownStyle.cmbListStyle
        Me.ddl_FilterBy_ML.DropDownWidth = 141
        Me.ddl_FilterBy_ML.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_FilterBy_ML.GridLineHorizontal = False
        Me.ddl_FilterBy_ML.GridLineVertical = False
        Me.ddl_FilterBy_ML.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_FilterBy_ML.HighlightBorderOnMouseEvents = True
        Me.ddl_FilterBy_ML.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_FilterBy_ML.Location = New System.Drawing.Point(80, 28)
        Me.ddl_FilterBy_ML.ManagingFastMouseMoving = True
        Me.ddl_FilterBy_ML.ManagingFastMouseMovingInterval = 30
        Me.ddl_FilterBy_ML.MaxLength = 100
        Me.ddl_FilterBy_ML.Name = "ddl_FilterBy_ML"
        Me.ddl_FilterBy_ML.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_FilterBy_ML.SelectedItem = Nothing
        Me.ddl_FilterBy_ML.SelectedValue = Nothing
        Me.ddl_FilterBy_ML.Size = New System.Drawing.Size(196, 23)
        Me.ddl_FilterBy_ML.TabIndex = 61
        '
        'lbl_Master_ML
        '
        Me.lbl_Master_ML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Master_ML.AutoSize = True
        Me.lbl_Master_ML.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Master_ML.ForeColor = System.Drawing.Color.White
        Me.lbl_Master_ML.Location = New System.Drawing.Point(3, 5)
        Me.lbl_Master_ML.Name = "lbl_Master_ML"
        Me.lbl_Master_ML.Size = New System.Drawing.Size(43, 14)
        Me.lbl_Master_ML.TabIndex = 58
        Me.lbl_Master_ML.Text = "Master"
        '
        'ddl_Master_ML
        '
        Me.ddl_Master_ML.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Master_ML.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Master_ML.BindedControl = CType(resources.GetObject("ddl_Master_ML.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Master_ML.BorderStyle = CustomComboBox.TipiBordi.ssCustom
        Me.ddl_Master_ML.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Master_ML.ColumnNum = 2
        Me.ddl_Master_ML.ColumnWidth = "121;0"
        Me.ddl_Master_ML.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Master_ML.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Master_ML.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Master_ML.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Master_ML.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Master_ML.DisplayMember = "Text"
        Me.ddl_Master_ML.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Master_ML.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Master_ML.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Master_ML.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Master_ML.DropDownStyle = CustomComboBox.CustomDropDownStyle.cmbListStyle
        Me.ddl_Master_ML.DropDownWidth = 141
        Me.ddl_Master_ML.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Master_ML.GridLineHorizontal = False
        Me.ddl_Master_ML.GridLineVertical = False
        Me.ddl_Master_ML.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Master_ML.HighlightBorderOnMouseEvents = True
        Me.ddl_Master_ML.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Master_ML.Location = New System.Drawing.Point(80, 1)
        Me.ddl_Master_ML.ManagingFastMouseMoving = True
        Me.ddl_Master_ML.ManagingFastMouseMovingInterval = 30
        Me.ddl_Master_ML.MaxLength = 100
        Me.ddl_Master_ML.Name = "ddl_Master_ML"
        Me.ddl_Master_ML.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Master_ML.SelectedItem = Nothing
        Me.ddl_Master_ML.SelectedValue = Nothing
        Me.ddl_Master_ML.Size = New System.Drawing.Size(196, 23)
        Me.ddl_Master_ML.TabIndex = 56
        '
        'lbl_FilterBy_ML
        '
        Me.lbl_FilterBy_ML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_FilterBy_ML.AutoSize = True
        Me.lbl_FilterBy_ML.BackColor = System.Drawing.Color.Transparent
        Me.lbl_FilterBy_ML.ForeColor = System.Drawing.Color.White
        Me.lbl_FilterBy_ML.Location = New System.Drawing.Point(5, 30)
        Me.lbl_FilterBy_ML.Name = "lbl_FilterBy_ML"
        Me.lbl_FilterBy_ML.Size = New System.Drawing.Size(50, 14)
        Me.lbl_FilterBy_ML.TabIndex = 54
        Me.lbl_FilterBy_ML.Text = "Filter By"
        '
        'dtp_DateFrom_ML
        '
        Me.dtp_DateFrom_ML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_DateFrom_ML.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DateFrom_ML.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DateFrom_ML.Location = New System.Drawing.Point(380, 30)
        Me.dtp_DateFrom_ML.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DateFrom_ML.Name = "dtp_DateFrom_ML"
        Me.dtp_DateFrom_ML.Size = New System.Drawing.Size(104, 22)
        Me.dtp_DateFrom_ML.TabIndex = 50
        '
        'lbl_TillDate_ML
        '
        Me.lbl_TillDate_ML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_TillDate_ML.AutoSize = True
        Me.lbl_TillDate_ML.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TillDate_ML.ForeColor = System.Drawing.Color.White
        Me.lbl_TillDate_ML.Location = New System.Drawing.Point(500, 33)
        Me.lbl_TillDate_ML.Name = "lbl_TillDate_ML"
        Me.lbl_TillDate_ML.Size = New System.Drawing.Size(51, 14)
        Me.lbl_TillDate_ML.TabIndex = 53
        Me.lbl_TillDate_ML.Text = "Till Date"
        '
        'dtp_TillDate_ML
        '
        Me.dtp_TillDate_ML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_TillDate_ML.CustomFormat = "dd/MM/yyyy"
        Me.dtp_TillDate_ML.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_TillDate_ML.Location = New System.Drawing.Point(557, 30)
        Me.dtp_TillDate_ML.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_TillDate_ML.Name = "dtp_TillDate_ML"
        Me.dtp_TillDate_ML.Size = New System.Drawing.Size(109, 22)
        Me.dtp_TillDate_ML.TabIndex = 51
        '
        'lbl_DateFrom_ML
        '
        Me.lbl_DateFrom_ML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_DateFrom_ML.AutoSize = True
        Me.lbl_DateFrom_ML.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DateFrom_ML.ForeColor = System.Drawing.Color.White
        Me.lbl_DateFrom_ML.Location = New System.Drawing.Point(303, 33)
        Me.lbl_DateFrom_ML.Name = "lbl_DateFrom_ML"
        Me.lbl_DateFrom_ML.Size = New System.Drawing.Size(64, 14)
        Me.lbl_DateFrom_ML.TabIndex = 52
        Me.lbl_DateFrom_ML.Text = "Date From"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(665, 363)
        Me.ShapeContainer1.TabIndex = 2
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.White
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -2
        Me.LineShape1.X2 = 667
        Me.LineShape1.Y1 = 54
        Me.LineShape1.Y2 = 54
        '
        'tp_TransactionLog
        '
        Me.tp_TransactionLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_TransactionLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_TransactionLog.Controls.Add(Me.Lbl_SearchTransactionLog)
        Me.tp_TransactionLog.Controls.Add(Me.txt_SearchTransactionLog)
        Me.tp_TransactionLog.Controls.Add(Me.btn_ClearTransactionLog)
        Me.tp_TransactionLog.Controls.Add(Me.dgv_TransactionLog)
        Me.tp_TransactionLog.Controls.Add(Me.lbl_SelectReport_TL)
        Me.tp_TransactionLog.Controls.Add(Me.chk_Rpt_Delete_TL)
        Me.tp_TransactionLog.Controls.Add(Me.chk_Rpt_Modify_TL)
        Me.tp_TransactionLog.Controls.Add(Me.chk_Rpt_New_TL)
        Me.tp_TransactionLog.Controls.Add(Me.ddl_FilterBy_TL)
        Me.tp_TransactionLog.Controls.Add(Me.lbl_Transaction_TL)
        Me.tp_TransactionLog.Controls.Add(Me.ddl_Transaction_TL)
        Me.tp_TransactionLog.Controls.Add(Me.lbl_Master_TL)
        Me.tp_TransactionLog.Controls.Add(Me.ddl_Master_TL)
        Me.tp_TransactionLog.Controls.Add(Me.lbl_FilterBy_TL)
        Me.tp_TransactionLog.Controls.Add(Me.dtp_DateFrom_TL)
        Me.tp_TransactionLog.Controls.Add(Me.lbl_TillDate_TL)
        Me.tp_TransactionLog.Controls.Add(Me.dtp_TillDate_TL)
        Me.tp_TransactionLog.Controls.Add(Me.lbl_DateFrom_TL)
        Me.tp_TransactionLog.Controls.Add(Me.ShapeContainer2)
        Me.tp_TransactionLog.Location = New System.Drawing.Point(4, 23)
        Me.tp_TransactionLog.Name = "tp_TransactionLog"
        Me.tp_TransactionLog.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_TransactionLog.Size = New System.Drawing.Size(673, 371)
        Me.tp_TransactionLog.TabIndex = 1
        Me.tp_TransactionLog.Text = "Transaction Log"
        Me.tp_TransactionLog.ToolTipText = "Transation Log Report"
        '
        'Lbl_SearchTransactionLog
        '
        Me.Lbl_SearchTransactionLog.AutoSize = True
        Me.Lbl_SearchTransactionLog.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchTransactionLog.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchTransactionLog.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchTransactionLog.Location = New System.Drawing.Point(201, 88)
        Me.Lbl_SearchTransactionLog.Name = "Lbl_SearchTransactionLog"
        Me.Lbl_SearchTransactionLog.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchTransactionLog.TabIndex = 70
        Me.Lbl_SearchTransactionLog.Text = "Search"
        Me.Lbl_SearchTransactionLog.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_SearchTransactionLog
        '
        Me.txt_SearchTransactionLog.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_SearchTransactionLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchTransactionLog.CustomInputTypeString = Nothing
        Me.txt_SearchTransactionLog.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchTransactionLog.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchTransactionLog.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchTransactionLog.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchTransactionLog.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_TEXT
        Me.txt_SearchTransactionLog.IsValidated = False
        Me.txt_SearchTransactionLog.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchTransactionLog.Location = New System.Drawing.Point(40, 83)
        Me.txt_SearchTransactionLog.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchTransactionLog.MandatoryField = False
        Me.txt_SearchTransactionLog.MaxLength = 20
        Me.txt_SearchTransactionLog.Name = "txt_SearchTransactionLog"
        Me.txt_SearchTransactionLog.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_NONE
        Me.txt_SearchTransactionLog.RegularExpression = Nothing
        Me.txt_SearchTransactionLog.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchTransactionLog.ShowMessage = True
        Me.txt_SearchTransactionLog.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchTransactionLog.TabIndex = 56
        '
        'btn_ClearTransactionLog
        '
        Me.btn_ClearTransactionLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearTransactionLog.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearTransactionLog.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearTransactionLog.ForeColor = System.Drawing.Color.White
        Me.btn_ClearTransactionLog.Image = My.Resources.Resources.cross_script
        Me.btn_ClearTransactionLog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearTransactionLog.Location = New System.Drawing.Point(8, 82)
        Me.btn_ClearTransactionLog.Name = "btn_ClearTransactionLog"
        Me.btn_ClearTransactionLog.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearTransactionLog.TabIndex = 55
        Me.btn_ClearTransactionLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearTransactionLog.UseVisualStyleBackColor = False
        '
        'dgv_TransactionLog
        '
        Me.dgv_TransactionLog.AllowUserToAddRows = False
        Me.dgv_TransactionLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_TransactionLog.BackgroundColor = System.Drawing.Color.White
        Me.dgv_TransactionLog.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_TransactionLog.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_TransactionLog.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_TransactionLog.CellForeColor = System.Drawing.Color.Black
        Me.dgv_TransactionLog.GridDateFormat = Nothing
        Me.dgv_TransactionLog.Location = New System.Drawing.Point(0, 108)
        Me.dgv_TransactionLog.Name = "dgv_TransactionLog"
        Me.dgv_TransactionLog.RowHeadersVisible = False
        Me.dgv_TransactionLog.Size = New System.Drawing.Size(670, 262)
        Me.dgv_TransactionLog.TabIndex = 54
        '
        'lbl_SelectReport_TL
        '
        Me.lbl_SelectReport_TL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_SelectReport_TL.AutoSize = True
        Me.lbl_SelectReport_TL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_SelectReport_TL.ForeColor = System.Drawing.Color.White
        Me.lbl_SelectReport_TL.Location = New System.Drawing.Point(315, 11)
        Me.lbl_SelectReport_TL.Name = "lbl_SelectReport_TL"
        Me.lbl_SelectReport_TL.Size = New System.Drawing.Size(82, 14)
        Me.lbl_SelectReport_TL.TabIndex = 53
        Me.lbl_SelectReport_TL.Text = "Select Report"
        '
        'chk_Rpt_Delete_TL
        '
        Me.chk_Rpt_Delete_TL.AutoSize = True
        Me.chk_Rpt_Delete_TL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_Rpt_Delete_TL.ForeColor = System.Drawing.Color.White
        Me.chk_Rpt_Delete_TL.Location = New System.Drawing.Point(585, 9)
        Me.chk_Rpt_Delete_TL.Name = "chk_Rpt_Delete_TL"
        Me.chk_Rpt_Delete_TL.Size = New System.Drawing.Size(57, 17)
        Me.chk_Rpt_Delete_TL.TabIndex = 52
        Me.chk_Rpt_Delete_TL.Text = "Delete"
        Me.chk_Rpt_Delete_TL.UseVisualStyleBackColor = False
        '
        'chk_Rpt_Modify_TL
        '
        Me.chk_Rpt_Modify_TL.AutoSize = True
        Me.chk_Rpt_Modify_TL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_Rpt_Modify_TL.ForeColor = System.Drawing.Color.White
        Me.chk_Rpt_Modify_TL.Location = New System.Drawing.Point(497, 9)
        Me.chk_Rpt_Modify_TL.Name = "chk_Rpt_Modify_TL"
        Me.chk_Rpt_Modify_TL.Size = New System.Drawing.Size(57, 17)
        Me.chk_Rpt_Modify_TL.TabIndex = 51
        Me.chk_Rpt_Modify_TL.Text = "Modify"
        Me.chk_Rpt_Modify_TL.UseVisualStyleBackColor = False
        '
        'chk_Rpt_New_TL
        '
        Me.chk_Rpt_New_TL.AutoSize = True
        Me.chk_Rpt_New_TL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_Rpt_New_TL.ForeColor = System.Drawing.Color.White
        Me.chk_Rpt_New_TL.Location = New System.Drawing.Point(426, 9)
        Me.chk_Rpt_New_TL.Name = "chk_Rpt_New_TL"
        Me.chk_Rpt_New_TL.Size = New System.Drawing.Size(48, 17)
        Me.chk_Rpt_New_TL.TabIndex = 50
        Me.chk_Rpt_New_TL.Text = "New"
        Me.chk_Rpt_New_TL.UseVisualStyleBackColor = False
        '
        'ddl_FilterBy_TL
        '
        Me.ddl_FilterBy_TL.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_FilterBy_TL.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_FilterBy_TL.BindedControl = CType(resources.GetObject("ddl_FilterBy_TL.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_FilterBy_TL.BorderStyle = CustomComboBox.TipiBordi.ssCustom
        Me.ddl_FilterBy_TL.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_FilterBy_TL.ColumnNum = 2
        Me.ddl_FilterBy_TL.ColumnWidth = "121;0"
        Me.ddl_FilterBy_TL.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_FilterBy_TL.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_FilterBy_TL.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_FilterBy_TL.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_FilterBy_TL.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_FilterBy_TL.DisplayMember = "Text"
        Me.ddl_FilterBy_TL.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_FilterBy_TL.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_FilterBy_TL.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_FilterBy_TL.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_FilterBy_TL.DropDownStyle = CustomComboBox.CustomDropDownStyle.cmbListStyle
        Me.ddl_FilterBy_TL.DropDownWidth = 141
        Me.ddl_FilterBy_TL.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_FilterBy_TL.GridLineHorizontal = False
        Me.ddl_FilterBy_TL.GridLineVertical = False
        Me.ddl_FilterBy_TL.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_FilterBy_TL.HighlightBorderOnMouseEvents = True
        Me.ddl_FilterBy_TL.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_FilterBy_TL.Location = New System.Drawing.Point(80, 51)
        Me.ddl_FilterBy_TL.ManagingFastMouseMoving = True
        Me.ddl_FilterBy_TL.ManagingFastMouseMovingInterval = 30
        Me.ddl_FilterBy_TL.MaxLength = 100
        Me.ddl_FilterBy_TL.Name = "ddl_FilterBy_TL"
        Me.ddl_FilterBy_TL.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_FilterBy_TL.SelectedItem = Nothing
        Me.ddl_FilterBy_TL.SelectedValue = Nothing
        Me.ddl_FilterBy_TL.Size = New System.Drawing.Size(196, 23)
        Me.ddl_FilterBy_TL.TabIndex = 49
        '
        'lbl_Transaction_TL
        '
        Me.lbl_Transaction_TL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Transaction_TL.AutoSize = True
        Me.lbl_Transaction_TL.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Transaction_TL.ForeColor = System.Drawing.Color.White
        Me.lbl_Transaction_TL.Location = New System.Drawing.Point(3, 31)
        Me.lbl_Transaction_TL.Name = "lbl_Transaction_TL"
        Me.lbl_Transaction_TL.Size = New System.Drawing.Size(70, 14)
        Me.lbl_Transaction_TL.TabIndex = 48
        Me.lbl_Transaction_TL.Text = "Transaction"
        '
        'ddl_Transaction_TL
        '
        Me.ddl_Transaction_TL.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Transaction_TL.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Transaction_TL.BindedControl = CType(resources.GetObject("ddl_Transaction_TL.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Transaction_TL.BorderStyle = CustomComboBox.TipiBordi.ssCustom
        Me.ddl_Transaction_TL.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Transaction_TL.ColumnNum = 2
        Me.ddl_Transaction_TL.ColumnWidth = "121;0"
        Me.ddl_Transaction_TL.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Transaction_TL.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Transaction_TL.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Transaction_TL.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Transaction_TL.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Transaction_TL.DisplayMember = "Text"
        Me.ddl_Transaction_TL.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Transaction_TL.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Transaction_TL.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Transaction_TL.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Transaction_TL.DropDownStyle = CustomComboBox.CustomDropDownStyle.cmbListStyle
        Me.ddl_Transaction_TL.DropDownWidth = 141
        Me.ddl_Transaction_TL.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Transaction_TL.GridLineHorizontal = False
        Me.ddl_Transaction_TL.GridLineVertical = False
        Me.ddl_Transaction_TL.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Transaction_TL.HighlightBorderOnMouseEvents = True
        Me.ddl_Transaction_TL.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Transaction_TL.Location = New System.Drawing.Point(80, 26)
        Me.ddl_Transaction_TL.ManagingFastMouseMoving = True
        Me.ddl_Transaction_TL.ManagingFastMouseMovingInterval = 30
        Me.ddl_Transaction_TL.MaxLength = 100
        Me.ddl_Transaction_TL.Name = "ddl_Transaction_TL"
        Me.ddl_Transaction_TL.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Transaction_TL.SelectedItem = Nothing
        Me.ddl_Transaction_TL.SelectedValue = Nothing
        Me.ddl_Transaction_TL.Size = New System.Drawing.Size(196, 23)
        Me.ddl_Transaction_TL.TabIndex = 47
        '
        'lbl_Master_TL
        '
        Me.lbl_Master_TL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Master_TL.AutoSize = True
        Me.lbl_Master_TL.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Master_TL.ForeColor = System.Drawing.Color.White
        Me.lbl_Master_TL.Location = New System.Drawing.Point(3, 5)
        Me.lbl_Master_TL.Name = "lbl_Master_TL"
        Me.lbl_Master_TL.Size = New System.Drawing.Size(43, 14)
        Me.lbl_Master_TL.TabIndex = 46
        Me.lbl_Master_TL.Text = "Master"
        '
        'ddl_Master_TL
        '
        Me.ddl_Master_TL.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Master_TL.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Master_TL.BindedControl = CType(resources.GetObject("ddl_Master_TL.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Master_TL.BorderStyle = CustomComboBox.TipiBordi.ssCustom
        Me.ddl_Master_TL.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Master_TL.ColumnNum = 2
        Me.ddl_Master_TL.ColumnWidth = "121;0"
        Me.ddl_Master_TL.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Master_TL.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Master_TL.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Master_TL.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Master_TL.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Master_TL.DisplayMember = "Text"
        Me.ddl_Master_TL.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Master_TL.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Master_TL.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Master_TL.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Master_TL.DropDownStyle = CustomComboBox.CustomDropDownStyle.cmbListStyle
        Me.ddl_Master_TL.DropDownWidth = 141
        Me.ddl_Master_TL.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Master_TL.GridLineHorizontal = False
        Me.ddl_Master_TL.GridLineVertical = False
        Me.ddl_Master_TL.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Master_TL.HighlightBorderOnMouseEvents = True
        Me.ddl_Master_TL.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Master_TL.Location = New System.Drawing.Point(80, 1)
        Me.ddl_Master_TL.ManagingFastMouseMoving = True
        Me.ddl_Master_TL.ManagingFastMouseMovingInterval = 30
        Me.ddl_Master_TL.MaxLength = 100
        Me.ddl_Master_TL.Name = "ddl_Master_TL"
        Me.ddl_Master_TL.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Master_TL.SelectedItem = Nothing
        Me.ddl_Master_TL.SelectedValue = Nothing
        Me.ddl_Master_TL.Size = New System.Drawing.Size(196, 23)
        Me.ddl_Master_TL.TabIndex = 44
        '
        'lbl_FilterBy_TL
        '
        Me.lbl_FilterBy_TL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_FilterBy_TL.AutoSize = True
        Me.lbl_FilterBy_TL.BackColor = System.Drawing.Color.Transparent
        Me.lbl_FilterBy_TL.ForeColor = System.Drawing.Color.White
        Me.lbl_FilterBy_TL.Location = New System.Drawing.Point(5, 53)
        Me.lbl_FilterBy_TL.Name = "lbl_FilterBy_TL"
        Me.lbl_FilterBy_TL.Size = New System.Drawing.Size(50, 14)
        Me.lbl_FilterBy_TL.TabIndex = 42
        Me.lbl_FilterBy_TL.Text = "Filter By"
        '
        'dtp_DateFrom_TL
        '
        Me.dtp_DateFrom_TL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_DateFrom_TL.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DateFrom_TL.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DateFrom_TL.Location = New System.Drawing.Point(380, 49)
        Me.dtp_DateFrom_TL.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DateFrom_TL.Name = "dtp_DateFrom_TL"
        Me.dtp_DateFrom_TL.Size = New System.Drawing.Size(104, 22)
        Me.dtp_DateFrom_TL.TabIndex = 38
        '
        'lbl_TillDate_TL
        '
        Me.lbl_TillDate_TL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_TillDate_TL.AutoSize = True
        Me.lbl_TillDate_TL.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TillDate_TL.ForeColor = System.Drawing.Color.White
        Me.lbl_TillDate_TL.Location = New System.Drawing.Point(500, 52)
        Me.lbl_TillDate_TL.Name = "lbl_TillDate_TL"
        Me.lbl_TillDate_TL.Size = New System.Drawing.Size(51, 14)
        Me.lbl_TillDate_TL.TabIndex = 41
        Me.lbl_TillDate_TL.Text = "Till Date"
        '
        'dtp_TillDate_TL
        '
        Me.dtp_TillDate_TL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_TillDate_TL.CustomFormat = "dd/MM/yyyy"
        Me.dtp_TillDate_TL.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_TillDate_TL.Location = New System.Drawing.Point(557, 49)
        Me.dtp_TillDate_TL.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_TillDate_TL.Name = "dtp_TillDate_TL"
        Me.dtp_TillDate_TL.Size = New System.Drawing.Size(109, 22)
        Me.dtp_TillDate_TL.TabIndex = 39
        '
        'lbl_DateFrom_TL
        '
        Me.lbl_DateFrom_TL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_DateFrom_TL.AutoSize = True
        Me.lbl_DateFrom_TL.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DateFrom_TL.ForeColor = System.Drawing.Color.White
        Me.lbl_DateFrom_TL.Location = New System.Drawing.Point(303, 52)
        Me.lbl_DateFrom_TL.Name = "lbl_DateFrom_TL"
        Me.lbl_DateFrom_TL.Size = New System.Drawing.Size(64, 14)
        Me.lbl_DateFrom_TL.TabIndex = 40
        Me.lbl_DateFrom_TL.Text = "Date From"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(665, 363)
        Me.ShapeContainer2.TabIndex = 18
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.White
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -2
        Me.LineShape2.X2 = 667
        Me.LineShape2.Y1 = 74
        Me.LineShape2.Y2 = 74
        '
        'tp_UserWiseLog
        '
        Me.tp_UserWiseLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tp_UserWiseLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_UserWiseLog.Controls.Add(Me.Lbl_SearchUserWiseLog)
        Me.tp_UserWiseLog.Controls.Add(Me.txt_SearchUserWiseLog)
        Me.tp_UserWiseLog.Controls.Add(Me.btn_ClearUserWiseLog)
        Me.tp_UserWiseLog.Controls.Add(Me.dgv_UserWiseLog)
        Me.tp_UserWiseLog.Controls.Add(Me.ddl_FilterBy_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.lbl_Transaction_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.ddl_Transaction_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.lbl_SelectReport_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.chk_Delete_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.chk_Modify_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.chk_New_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.lbl_log_type_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.lbl_Master_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.lbl_User_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.ddl_Master_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.ddl_User_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.rdTransactionLog_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.rdMasterLog_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.lbl_FilterBy_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.dtp_DateFrom_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.lbl_TillDate_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.dtp_TillDate_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.lbl_DateFrom_UWL)
        Me.tp_UserWiseLog.Controls.Add(Me.ShapeContainer3)
        Me.tp_UserWiseLog.Location = New System.Drawing.Point(4, 23)
        Me.tp_UserWiseLog.Name = "tp_UserWiseLog"
        Me.tp_UserWiseLog.Size = New System.Drawing.Size(673, 371)
        Me.tp_UserWiseLog.TabIndex = 2
        Me.tp_UserWiseLog.Text = "User Wise Log"
        Me.tp_UserWiseLog.ToolTipText = "User Wise Log Report"
        '
        'Lbl_SearchUserWiseLog
        '
        Me.Lbl_SearchUserWiseLog.AutoSize = True
        Me.Lbl_SearchUserWiseLog.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SearchUserWiseLog.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchUserWiseLog.ForeColor = System.Drawing.Color.White
        Me.Lbl_SearchUserWiseLog.Location = New System.Drawing.Point(201, 113)
        Me.Lbl_SearchUserWiseLog.Name = "Lbl_SearchUserWiseLog"
        Me.Lbl_SearchUserWiseLog.Size = New System.Drawing.Size(44, 14)
        Me.Lbl_SearchUserWiseLog.TabIndex = 70
        Me.Lbl_SearchUserWiseLog.Text = "Search"
        Me.Lbl_SearchUserWiseLog.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_SearchUserWiseLog
        '
        Me.txt_SearchUserWiseLog.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_SETTINGS_NONE
        Me.txt_SearchUserWiseLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchUserWiseLog.CustomInputTypeString = Nothing
        Me.txt_SearchUserWiseLog.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_SearchUserWiseLog.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_SearchUserWiseLog.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchUserWiseLog.ForeColor = System.Drawing.Color.Black
        Me.txt_SearchUserWiseLog.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPES_SETTINGS_TEXT
        Me.txt_SearchUserWiseLog.IsValidated = False
        Me.txt_SearchUserWiseLog.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_SearchUserWiseLog.Location = New System.Drawing.Point(40, 108)
        Me.txt_SearchUserWiseLog.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_SearchUserWiseLog.MandatoryField = False
        Me.txt_SearchUserWiseLog.MaxLength = 20
        Me.txt_SearchUserWiseLog.Name = "txt_SearchUserWiseLog"
        Me.txt_SearchUserWiseLog.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SETTINGS_NONE
        Me.txt_SearchUserWiseLog.RegularExpression = Nothing
        Me.txt_SearchUserWiseLog.RegularExpressionErrorMessage = Nothing
        Me.txt_SearchUserWiseLog.ShowMessage = True
        Me.txt_SearchUserWiseLog.Size = New System.Drawing.Size(155, 22)
        Me.txt_SearchUserWiseLog.TabIndex = 69
        '
        'btn_ClearUserWiseLog
        '
        Me.btn_ClearUserWiseLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_ClearUserWiseLog.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearUserWiseLog.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearUserWiseLog.ForeColor = System.Drawing.Color.White
        Me.btn_ClearUserWiseLog.Image = My.Resources.Resources.cross_script
        Me.btn_ClearUserWiseLog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearUserWiseLog.Location = New System.Drawing.Point(8, 107)
        Me.btn_ClearUserWiseLog.Name = "btn_ClearUserWiseLog"
        Me.btn_ClearUserWiseLog.Size = New System.Drawing.Size(26, 20)
        Me.btn_ClearUserWiseLog.TabIndex = 68
        Me.btn_ClearUserWiseLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearUserWiseLog.UseVisualStyleBackColor = False
        '
        'dgv_UserWiseLog
        '
        Me.dgv_UserWiseLog.AllowUserToAddRows = False
        Me.dgv_UserWiseLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_UserWiseLog.BackgroundColor = System.Drawing.Color.White
        Me.dgv_UserWiseLog.CellBackgroundColor = System.Drawing.Color.White
        Me.dgv_UserWiseLog.CellEditColorAfter = System.Drawing.Color.White
        Me.dgv_UserWiseLog.CellEditColorBegin = System.Drawing.Color.White
        Me.dgv_UserWiseLog.CellForeColor = System.Drawing.Color.Black
        Me.dgv_UserWiseLog.GridDateFormat = Nothing
        Me.dgv_UserWiseLog.Location = New System.Drawing.Point(-2, 136)
        Me.dgv_UserWiseLog.Name = "dgv_UserWiseLog"
        Me.dgv_UserWiseLog.RowHeadersVisible = False
        Me.dgv_UserWiseLog.Size = New System.Drawing.Size(673, 234)
        Me.dgv_UserWiseLog.TabIndex = 67
        '
        'ddl_FilterBy_UWL
        '
        Me.ddl_FilterBy_UWL.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_FilterBy_UWL.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_FilterBy_UWL.BindedControl = CType(resources.GetObject("ddl_FilterBy_UWL.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_FilterBy_UWL.BorderStyle = CustomComboBox.TipiBordi.ssCustom
        Me.ddl_FilterBy_UWL.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_FilterBy_UWL.ColumnNum = 2
        Me.ddl_FilterBy_UWL.ColumnWidth = "121;0"
        Me.ddl_FilterBy_UWL.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_FilterBy_UWL.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_FilterBy_UWL.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_FilterBy_UWL.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_FilterBy_UWL.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_FilterBy_UWL.DisplayMember = "Text"
        Me.ddl_FilterBy_UWL.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_FilterBy_UWL.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_FilterBy_UWL.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_FilterBy_UWL.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_FilterBy_UWL.DropDownStyle = CustomComboBox.CustomDropDownStyle.cmbListStyle
        Me.ddl_FilterBy_UWL.DropDownWidth = 141
        Me.ddl_FilterBy_UWL.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_FilterBy_UWL.GridLineHorizontal = False
        Me.ddl_FilterBy_UWL.GridLineVertical = False
        Me.ddl_FilterBy_UWL.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_FilterBy_UWL.HighlightBorderOnMouseEvents = True
        Me.ddl_FilterBy_UWL.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_FilterBy_UWL.Location = New System.Drawing.Point(105, 77)
        Me.ddl_FilterBy_UWL.ManagingFastMouseMoving = True
        Me.ddl_FilterBy_UWL.ManagingFastMouseMovingInterval = 30
        Me.ddl_FilterBy_UWL.MaxLength = 100
        Me.ddl_FilterBy_UWL.Name = "ddl_FilterBy_UWL"
        Me.ddl_FilterBy_UWL.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_FilterBy_UWL.SelectedItem = Nothing
        Me.ddl_FilterBy_UWL.SelectedValue = Nothing
        Me.ddl_FilterBy_UWL.Size = New System.Drawing.Size(209, 23)
        Me.ddl_FilterBy_UWL.TabIndex = 37
        '
        'lbl_Transaction_UWL
        '
        Me.lbl_Transaction_UWL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Transaction_UWL.AutoSize = True
        Me.lbl_Transaction_UWL.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Transaction_UWL.ForeColor = System.Drawing.Color.White
        Me.lbl_Transaction_UWL.Location = New System.Drawing.Point(358, 32)
        Me.lbl_Transaction_UWL.Name = "lbl_Transaction_UWL"
        Me.lbl_Transaction_UWL.Size = New System.Drawing.Size(70, 14)
        Me.lbl_Transaction_UWL.TabIndex = 36
        Me.lbl_Transaction_UWL.Text = "Transaction"
        Me.lbl_Transaction_UWL.Visible = False
        '
        'ddl_Transaction_UWL
        '
        Me.ddl_Transaction_UWL.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Transaction_UWL.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Transaction_UWL.BindedControl = CType(resources.GetObject("ddl_Transaction_UWL.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Transaction_UWL.BorderStyle = CustomComboBox.TipiBordi.ssCustom
        Me.ddl_Transaction_UWL.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Transaction_UWL.ColumnNum = 2
        Me.ddl_Transaction_UWL.ColumnWidth = "121;0"
        Me.ddl_Transaction_UWL.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Transaction_UWL.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Transaction_UWL.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Transaction_UWL.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Transaction_UWL.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Transaction_UWL.DisplayMember = "Text"
        Me.ddl_Transaction_UWL.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Transaction_UWL.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Transaction_UWL.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Transaction_UWL.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Transaction_UWL.DropDownStyle = CustomComboBox.CustomDropDownStyle.cmbListStyle
        Me.ddl_Transaction_UWL.DropDownWidth = 141
        Me.ddl_Transaction_UWL.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Transaction_UWL.GridLineHorizontal = False
        Me.ddl_Transaction_UWL.GridLineVertical = False
        Me.ddl_Transaction_UWL.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Transaction_UWL.HighlightBorderOnMouseEvents = True
        Me.ddl_Transaction_UWL.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Transaction_UWL.Location = New System.Drawing.Point(437, 28)
        Me.ddl_Transaction_UWL.ManagingFastMouseMoving = True
        Me.ddl_Transaction_UWL.ManagingFastMouseMovingInterval = 30
        Me.ddl_Transaction_UWL.MaxLength = 100
        Me.ddl_Transaction_UWL.Name = "ddl_Transaction_UWL"
        Me.ddl_Transaction_UWL.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Transaction_UWL.SelectedItem = Nothing
        Me.ddl_Transaction_UWL.SelectedValue = Nothing
        Me.ddl_Transaction_UWL.Size = New System.Drawing.Size(225, 23)
        Me.ddl_Transaction_UWL.TabIndex = 35
        Me.ddl_Transaction_UWL.Visible = False
        '
        'lbl_SelectReport_UWL
        '
        Me.lbl_SelectReport_UWL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_SelectReport_UWL.AutoSize = True
        Me.lbl_SelectReport_UWL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_SelectReport_UWL.ForeColor = System.Drawing.Color.White
        Me.lbl_SelectReport_UWL.Location = New System.Drawing.Point(7, 56)
        Me.lbl_SelectReport_UWL.Name = "lbl_SelectReport_UWL"
        Me.lbl_SelectReport_UWL.Size = New System.Drawing.Size(82, 14)
        Me.lbl_SelectReport_UWL.TabIndex = 34
        Me.lbl_SelectReport_UWL.Text = "Select Report"
        '
        'chk_Delete_UWL
        '
        Me.chk_Delete_UWL.AutoSize = True
        Me.chk_Delete_UWL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_Delete_UWL.ForeColor = System.Drawing.Color.White
        Me.chk_Delete_UWL.Location = New System.Drawing.Point(250, 54)
        Me.chk_Delete_UWL.Name = "chk_Delete_UWL"
        Me.chk_Delete_UWL.Size = New System.Drawing.Size(57, 17)
        Me.chk_Delete_UWL.TabIndex = 33
        Me.chk_Delete_UWL.Text = "Delete"
        Me.chk_Delete_UWL.UseVisualStyleBackColor = False
        '
        'chk_Modify_UWL
        '
        Me.chk_Modify_UWL.AutoSize = True
        Me.chk_Modify_UWL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_Modify_UWL.ForeColor = System.Drawing.Color.White
        Me.chk_Modify_UWL.Location = New System.Drawing.Point(171, 54)
        Me.chk_Modify_UWL.Name = "chk_Modify_UWL"
        Me.chk_Modify_UWL.Size = New System.Drawing.Size(57, 17)
        Me.chk_Modify_UWL.TabIndex = 32
        Me.chk_Modify_UWL.Text = "Modify"
        Me.chk_Modify_UWL.UseVisualStyleBackColor = False
        '
        'chk_New_UWL
        '
        Me.chk_New_UWL.AutoSize = True
        Me.chk_New_UWL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_New_UWL.ForeColor = System.Drawing.Color.White
        Me.chk_New_UWL.Location = New System.Drawing.Point(109, 54)
        Me.chk_New_UWL.Name = "chk_New_UWL"
        Me.chk_New_UWL.Size = New System.Drawing.Size(48, 17)
        Me.chk_New_UWL.TabIndex = 31
        Me.chk_New_UWL.Text = "New"
        Me.chk_New_UWL.UseVisualStyleBackColor = False
        '
        'lbl_log_type_UWL
        '
        Me.lbl_log_type_UWL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_log_type_UWL.AutoSize = True
        Me.lbl_log_type_UWL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_log_type_UWL.ForeColor = System.Drawing.Color.White
        Me.lbl_log_type_UWL.Location = New System.Drawing.Point(4, 31)
        Me.lbl_log_type_UWL.Name = "lbl_log_type_UWL"
        Me.lbl_log_type_UWL.Size = New System.Drawing.Size(97, 14)
        Me.lbl_log_type_UWL.TabIndex = 30
        Me.lbl_log_type_UWL.Text = "Select Log Type"
        '
        'lbl_Master_UWL
        '
        Me.lbl_Master_UWL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Master_UWL.AutoSize = True
        Me.lbl_Master_UWL.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Master_UWL.ForeColor = System.Drawing.Color.White
        Me.lbl_Master_UWL.Location = New System.Drawing.Point(360, 7)
        Me.lbl_Master_UWL.Name = "lbl_Master_UWL"
        Me.lbl_Master_UWL.Size = New System.Drawing.Size(43, 14)
        Me.lbl_Master_UWL.TabIndex = 29
        Me.lbl_Master_UWL.Text = "Master"
        '
        'lbl_User_UWL
        '
        Me.lbl_User_UWL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_User_UWL.AutoSize = True
        Me.lbl_User_UWL.BackColor = System.Drawing.Color.Transparent
        Me.lbl_User_UWL.ForeColor = System.Drawing.Color.White
        Me.lbl_User_UWL.Location = New System.Drawing.Point(7, 6)
        Me.lbl_User_UWL.Name = "lbl_User_UWL"
        Me.lbl_User_UWL.Size = New System.Drawing.Size(31, 14)
        Me.lbl_User_UWL.TabIndex = 28
        Me.lbl_User_UWL.Text = "User"
        '
        'ddl_Master_UWL
        '
        Me.ddl_Master_UWL.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Master_UWL.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_Master_UWL.BindedControl = CType(resources.GetObject("ddl_Master_UWL.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Master_UWL.BorderStyle = CustomComboBox.TipiBordi.ssCustom
        Me.ddl_Master_UWL.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Master_UWL.ColumnNum = 2
        Me.ddl_Master_UWL.ColumnWidth = "121;0"
        Me.ddl_Master_UWL.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Master_UWL.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Master_UWL.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Master_UWL.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Master_UWL.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Master_UWL.DisplayMember = "Text"
        Me.ddl_Master_UWL.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Master_UWL.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Master_UWL.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Master_UWL.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Master_UWL.DropDownStyle = CustomComboBox.CustomDropDownStyle.cmbListStyle
        Me.ddl_Master_UWL.DropDownWidth = 141
        Me.ddl_Master_UWL.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Master_UWL.GridLineHorizontal = False
        Me.ddl_Master_UWL.GridLineVertical = False
        Me.ddl_Master_UWL.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Master_UWL.HighlightBorderOnMouseEvents = True
        Me.ddl_Master_UWL.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Master_UWL.Location = New System.Drawing.Point(437, 3)
        Me.ddl_Master_UWL.ManagingFastMouseMoving = True
        Me.ddl_Master_UWL.ManagingFastMouseMovingInterval = 30
        Me.ddl_Master_UWL.MaxLength = 100
        Me.ddl_Master_UWL.Name = "ddl_Master_UWL"
        Me.ddl_Master_UWL.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Master_UWL.SelectedItem = Nothing
        Me.ddl_Master_UWL.SelectedValue = Nothing
        Me.ddl_Master_UWL.Size = New System.Drawing.Size(225, 23)
        Me.ddl_Master_UWL.TabIndex = 27
        '
        'ddl_User_UWL
        '
        Me.ddl_User_UWL.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_User_UWL.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_User_UWL.BindedControl = CType(resources.GetObject("ddl_User_UWL.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_User_UWL.BorderStyle = CustomComboBox.TipiBordi.ssCustom
        Me.ddl_User_UWL.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_User_UWL.ColumnNum = 2
        Me.ddl_User_UWL.ColumnWidth = "121;0"
        Me.ddl_User_UWL.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_User_UWL.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_User_UWL.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_User_UWL.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_User_UWL.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_User_UWL.DisplayMember = "Text"
        Me.ddl_User_UWL.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_User_UWL.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_User_UWL.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_User_UWL.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_User_UWL.DropDownStyle = CustomComboBox.CustomDropDownStyle.cmbListStyle
        Me.ddl_User_UWL.DropDownWidth = 141
        Me.ddl_User_UWL.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_User_UWL.GridLineHorizontal = False
        Me.ddl_User_UWL.GridLineVertical = False
        Me.ddl_User_UWL.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_User_UWL.HighlightBorderOnMouseEvents = True
        Me.ddl_User_UWL.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_User_UWL.Location = New System.Drawing.Point(105, 2)
        Me.ddl_User_UWL.ManagingFastMouseMoving = True
        Me.ddl_User_UWL.ManagingFastMouseMovingInterval = 30
        Me.ddl_User_UWL.MaxLength = 100
        Me.ddl_User_UWL.Name = "ddl_User_UWL"
        Me.ddl_User_UWL.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_User_UWL.SelectedItem = Nothing
        Me.ddl_User_UWL.SelectedValue = Nothing
        Me.ddl_User_UWL.Size = New System.Drawing.Size(209, 23)
        Me.ddl_User_UWL.TabIndex = 26
        '
        'rdTransactionLog_UWL
        '
        Me.rdTransactionLog_UWL.AutoSize = True
        Me.rdTransactionLog_UWL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdTransactionLog_UWL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdTransactionLog_UWL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdTransactionLog_UWL.ForeColor = System.Drawing.Color.White
        Me.rdTransactionLog_UWL.Location = New System.Drawing.Point(205, 31)
        Me.rdTransactionLog_UWL.Name = "rdTransactionLog_UWL"
        Me.rdTransactionLog_UWL.Size = New System.Drawing.Size(102, 17)
        Me.rdTransactionLog_UWL.TabIndex = 25
        Me.rdTransactionLog_UWL.TabStop = True
        Me.rdTransactionLog_UWL.Text = "Transaction Log"
        Me.rdTransactionLog_UWL.UseVisualStyleBackColor = False
        '
        'rdMasterLog_UWL
        '
        Me.rdMasterLog_UWL.AutoSize = True
        Me.rdMasterLog_UWL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdMasterLog_UWL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.rdMasterLog_UWL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.rdMasterLog_UWL.ForeColor = System.Drawing.Color.White
        Me.rdMasterLog_UWL.Location = New System.Drawing.Point(110, 31)
        Me.rdMasterLog_UWL.Name = "rdMasterLog_UWL"
        Me.rdMasterLog_UWL.Size = New System.Drawing.Size(78, 17)
        Me.rdMasterLog_UWL.TabIndex = 24
        Me.rdMasterLog_UWL.TabStop = True
        Me.rdMasterLog_UWL.Text = "Master Log"
        Me.rdMasterLog_UWL.UseVisualStyleBackColor = False
        '
        'lbl_FilterBy_UWL
        '
        Me.lbl_FilterBy_UWL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_FilterBy_UWL.AutoSize = True
        Me.lbl_FilterBy_UWL.BackColor = System.Drawing.Color.Transparent
        Me.lbl_FilterBy_UWL.ForeColor = System.Drawing.Color.White
        Me.lbl_FilterBy_UWL.Location = New System.Drawing.Point(7, 79)
        Me.lbl_FilterBy_UWL.Name = "lbl_FilterBy_UWL"
        Me.lbl_FilterBy_UWL.Size = New System.Drawing.Size(50, 14)
        Me.lbl_FilterBy_UWL.TabIndex = 16
        Me.lbl_FilterBy_UWL.Text = "Filter By"
        '
        'dtp_DateFrom_UWL
        '
        Me.dtp_DateFrom_UWL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_DateFrom_UWL.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DateFrom_UWL.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DateFrom_UWL.Location = New System.Drawing.Point(390, 74)
        Me.dtp_DateFrom_UWL.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DateFrom_UWL.Name = "dtp_DateFrom_UWL"
        Me.dtp_DateFrom_UWL.Size = New System.Drawing.Size(104, 22)
        Me.dtp_DateFrom_UWL.TabIndex = 12
        '
        'lbl_TillDate_UWL
        '
        Me.lbl_TillDate_UWL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_TillDate_UWL.AutoSize = True
        Me.lbl_TillDate_UWL.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TillDate_UWL.ForeColor = System.Drawing.Color.White
        Me.lbl_TillDate_UWL.Location = New System.Drawing.Point(502, 78)
        Me.lbl_TillDate_UWL.Name = "lbl_TillDate_UWL"
        Me.lbl_TillDate_UWL.Size = New System.Drawing.Size(51, 14)
        Me.lbl_TillDate_UWL.TabIndex = 15
        Me.lbl_TillDate_UWL.Text = "Till Date"
        '
        'dtp_TillDate_UWL
        '
        Me.dtp_TillDate_UWL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_TillDate_UWL.CustomFormat = "dd/MM/yyyy"
        Me.dtp_TillDate_UWL.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_TillDate_UWL.Location = New System.Drawing.Point(559, 74)
        Me.dtp_TillDate_UWL.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_TillDate_UWL.Name = "dtp_TillDate_UWL"
        Me.dtp_TillDate_UWL.Size = New System.Drawing.Size(109, 22)
        Me.dtp_TillDate_UWL.TabIndex = 13
        '
        'lbl_DateFrom_UWL
        '
        Me.lbl_DateFrom_UWL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_DateFrom_UWL.AutoSize = True
        Me.lbl_DateFrom_UWL.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DateFrom_UWL.ForeColor = System.Drawing.Color.White
        Me.lbl_DateFrom_UWL.Location = New System.Drawing.Point(320, 78)
        Me.lbl_DateFrom_UWL.Name = "lbl_DateFrom_UWL"
        Me.lbl_DateFrom_UWL.Size = New System.Drawing.Size(64, 14)
        Me.lbl_DateFrom_UWL.TabIndex = 14
        Me.lbl_DateFrom_UWL.Text = "Date From"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(671, 369)
        Me.ShapeContainer3.TabIndex = 18
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.Color.White
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 0
        Me.LineShape3.X2 = 669
        Me.LineShape3.Y1 = 104
        Me.LineShape3.Y2 = 104
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.pnl_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.Lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Process)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(689, 36)
        Me.pnl_Header.TabIndex = 2
        '
        'Lbl_Header
        '
        Me.Lbl_Header.AutoSize = True
        Me.Lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Header.ForeColor = System.Drawing.Color.White
        Me.Lbl_Header.Location = New System.Drawing.Point(5, 9)
        Me.Lbl_Header.Name = "Lbl_Header"
        Me.Lbl_Header.Size = New System.Drawing.Size(56, 19)
        Me.Lbl_Header.TabIndex = 12
        Me.Lbl_Header.Text = "Report"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(596, 2)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(90, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Process
        '
        Me.btn_Process.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Process.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Process.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Process.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Process.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Process.ForeColor = System.Drawing.Color.White
        Me.btn_Process.Image = My.Resources.Resources.Save_icon
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.Location = New System.Drawing.Point(503, 2)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(90, 30)
        Me.btn_Process.TabIndex = 0
        Me.btn_Process.Text = "&Process"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.UseVisualStyleBackColor = False
        '
        'frm_logReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(689, 445)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.TC_Filteration)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_logReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TC_Filteration.ResumeLayout(False)
        Me.tp_MasterLog.ResumeLayout(False)
        Me.tp_MasterLog.PerformLayout()
        CType(Me.dgv_MasterLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_TransactionLog.ResumeLayout(False)
        Me.tp_TransactionLog.PerformLayout()
        CType(Me.dgv_TransactionLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_UserWiseLog.ResumeLayout(False)
        Me.tp_UserWiseLog.PerformLayout()
        CType(Me.dgv_UserWiseLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
