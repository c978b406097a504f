<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShift_Master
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShift_Master))
        Me.ddl_Brk = New CustomComboBox()
        Me.txt_ShiftNm = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblShiftStatus = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbl_Annual_Leaved = New System.Windows.Forms.Label()
        Me.txt_ShiftHr = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_ShiftMinute = New CustomTextBox.CustomTextBox(Me.components)
        Me.dtp_EndTime = New System.Windows.Forms.DateTimePicker()
        Me.dtp_StartTime = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_Exp_Minute = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Exp_Hrs = New CustomTextBox.CustomTextBox(Me.components)
        Me.Lbl_TotBreak = New System.Windows.Forms.Label()
        Me.dgvBreak = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_DispNm = New CustomTextBox.CustomTextBox(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnl_RuleSetting = New System.Windows.Forms.Panel()
        Me.txt_EndGrace = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_StartGrace = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_MinworkHalfday = New CustomTextBox.CustomTextBox(Me.components)
        Me.dtp_Halfday = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chk_RulesOption = New System.Windows.Forms.CheckBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgvBreak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_RuleSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'ddl_Brk
        '
        Me.ddl_Brk.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_Brk.ArrowColor = System.Drawing.Color.Green
        Me.ddl_Brk.BindedControl = CType(resources.GetObject("ddl_Brk.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_Brk.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_Brk.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Brk.ColumnNum = CType(1, Byte)
        Me.ddl_Brk.ColumnWidth = "121"
        Me.ddl_Brk.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Brk.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Brk.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Brk.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Brk.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Brk.DisplayMember = "Text"
        Me.ddl_Brk.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Brk.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Brk.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Brk.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Brk.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_Brk.DropDownWidth = 141
        Me.ddl_Brk.Enabled = False
        Me.ddl_Brk.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Brk.GridLineHorizontal = False
        Me.ddl_Brk.GridLineVertical = False
        Me.ddl_Brk.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Brk.HighlightBorderOnMouseEvents = True
        Me.ddl_Brk.LoadingType = CustomComboBox.CaricamentoCombo.IncrementiDiDieci
        Me.ddl_Brk.Location = New System.Drawing.Point(92, 132)
        Me.ddl_Brk.ManagingFastMouseMoving = True
        Me.ddl_Brk.ManagingFastMouseMovingInterval = 30
        Me.ddl_Brk.Name = "ddl_Brk"
        Me.ddl_Brk.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Brk.SelectedItem = Nothing
        Me.ddl_Brk.SelectedValue = Nothing
        Me.ddl_Brk.Size = New System.Drawing.Size(55, 23)
        Me.ddl_Brk.TabIndex = 8
        '
        'txt_ShiftNm
        '
        Me.txt_ShiftNm.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_ShiftNm.CustomInputTypeString = Nothing
        Me.txt_ShiftNm.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ShiftNm.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_ShiftNm.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ShiftNm.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NONE
        Me.txt_ShiftNm.IsValidated = False
        Me.txt_ShiftNm.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ShiftNm.Location = New System.Drawing.Point(87, 41)
        Me.txt_ShiftNm.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ShiftNm.MandatoryField = False
        Me.txt_ShiftNm.MaxLength = 50
        Me.txt_ShiftNm.Name = "txt_ShiftNm"
        Me.txt_ShiftNm.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMAL
        Me.txt_ShiftNm.RegularExpression = Nothing
        Me.txt_ShiftNm.RegularExpressionErrorMessage = Nothing
        Me.txt_ShiftNm.ShowMessage = True
        Me.txt_ShiftNm.Size = New System.Drawing.Size(227, 22)
        Me.txt_ShiftNm.TabIndex = 0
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
        Me.pnl_Header.Size = New System.Drawing.Size(588, 33)
        Me.pnl_Header.TabIndex = 56
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(5, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(83, 14)
        Me.lbl_Header.TabIndex = 249
        Me.lbl_Header.Text = "Shift Master"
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
        Me.btn_Exit.Location = New System.Drawing.Point(506, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(424, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 14)
        Me.Label1.TabIndex = 213
        Me.Label1.Text = "Shift Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblShiftStatus
        '
        Me.LblShiftStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblShiftStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblShiftStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblShiftStatus.Location = New System.Drawing.Point(0, 313)
        Me.LblShiftStatus.Name = "LblShiftStatus"
        Me.LblShiftStatus.Size = New System.Drawing.Size(588, 23)
        Me.LblShiftStatus.TabIndex = 214
        Me.LblShiftStatus.Text = "Shift  Status"
        Me.LblShiftStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(488, 69)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 14)
        Me.Label15.TabIndex = 216
        Me.Label15.Text = "Minute"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Visible = False
        '
        'lbl_Annual_Leaved
        '
        Me.lbl_Annual_Leaved.AutoSize = True
        Me.lbl_Annual_Leaved.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Annual_Leaved.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Annual_Leaved.ForeColor = System.Drawing.Color.Black
        Me.lbl_Annual_Leaved.Location = New System.Drawing.Point(16, 72)
        Me.lbl_Annual_Leaved.Name = "lbl_Annual_Leaved"
        Me.lbl_Annual_Leaved.Size = New System.Drawing.Size(67, 14)
        Me.lbl_Annual_Leaved.TabIndex = 215
        Me.lbl_Annual_Leaved.Text = "Shift Hours"
        Me.lbl_Annual_Leaved.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_ShiftHr
        '
        Me.txt_ShiftHr.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_ShiftHr.CustomInputTypeString = Nothing
        Me.txt_ShiftHr.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ShiftHr.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_ShiftHr.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ShiftHr.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NUMERIC
        Me.txt_ShiftHr.IsValidated = False
        Me.txt_ShiftHr.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ShiftHr.Location = New System.Drawing.Point(87, 69)
        Me.txt_ShiftHr.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ShiftHr.MandatoryField = False
        Me.txt_ShiftHr.MaxLength = 5
        Me.txt_ShiftHr.Name = "txt_ShiftHr"
        Me.txt_ShiftHr.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_TWO_DECIMALS
        Me.txt_ShiftHr.RegularExpression = Nothing
        Me.txt_ShiftHr.RegularExpressionErrorMessage = Nothing
        Me.txt_ShiftHr.ShowMessage = True
        Me.txt_ShiftHr.Size = New System.Drawing.Size(40, 22)
        Me.txt_ShiftHr.TabIndex = 2
        '
        'txt_ShiftMinute
        '
        Me.txt_ShiftMinute.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_ShiftMinute.CustomInputTypeString = Nothing
        Me.txt_ShiftMinute.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ShiftMinute.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_ShiftMinute.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ShiftMinute.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NONE
        Me.txt_ShiftMinute.IsValidated = False
        Me.txt_ShiftMinute.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ShiftMinute.Location = New System.Drawing.Point(535, 66)
        Me.txt_ShiftMinute.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ShiftMinute.MandatoryField = False
        Me.txt_ShiftMinute.MaxLength = 50
        Me.txt_ShiftMinute.Name = "txt_ShiftMinute"
        Me.txt_ShiftMinute.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMAL
        Me.txt_ShiftMinute.RegularExpression = Nothing
        Me.txt_ShiftMinute.RegularExpressionErrorMessage = Nothing
        Me.txt_ShiftMinute.ShowMessage = True
        Me.txt_ShiftMinute.Size = New System.Drawing.Size(39, 22)
        Me.txt_ShiftMinute.TabIndex = 3
        Me.txt_ShiftMinute.Visible = False
        '
        'dtp_EndTime
        '
        Me.dtp_EndTime.CustomFormat = "HH:mm"
        Me.dtp_EndTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_EndTime.Location = New System.Drawing.Point(420, 69)
        Me.dtp_EndTime.Name = "dtp_EndTime"
        Me.dtp_EndTime.ShowUpDown = True
        Me.dtp_EndTime.Size = New System.Drawing.Size(60, 22)
        Me.dtp_EndTime.TabIndex = 7
        Me.dtp_EndTime.Value = New Date(1900, 1, 1, 10, 30, 0, 0)
        '
        'dtp_StartTime
        '
        Me.dtp_StartTime.CustomFormat = "HH:mm"
        Me.dtp_StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_StartTime.Location = New System.Drawing.Point(289, 69)
        Me.dtp_StartTime.Name = "dtp_StartTime"
        Me.dtp_StartTime.ShowUpDown = True
        Me.dtp_StartTime.Size = New System.Drawing.Size(60, 22)
        Me.dtp_StartTime.TabIndex = 6
        Me.dtp_StartTime.Value = New Date(1900, 1, 1, 10, 30, 0, 0)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(221, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 14)
        Me.Label4.TabIndex = 221
        Me.Label4.Text = "Start Time"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(360, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 14)
        Me.Label5.TabIndex = 222
        Me.Label5.Text = "End Time"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(486, 117)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 14)
        Me.Label16.TabIndex = 224
        Me.Label16.Text = "Minute"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label16.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(486, 91)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 14)
        Me.Label17.TabIndex = 223
        Me.Label17.Text = "Expected Hrs."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Visible = False
        '
        'txt_Exp_Minute
        '
        Me.txt_Exp_Minute.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Exp_Minute.CustomInputTypeString = Nothing
        Me.txt_Exp_Minute.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Exp_Minute.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Exp_Minute.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Exp_Minute.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NONE
        Me.txt_Exp_Minute.IsValidated = False
        Me.txt_Exp_Minute.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Exp_Minute.Location = New System.Drawing.Point(528, 114)
        Me.txt_Exp_Minute.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Exp_Minute.MandatoryField = False
        Me.txt_Exp_Minute.MaxLength = 50
        Me.txt_Exp_Minute.Name = "txt_Exp_Minute"
        Me.txt_Exp_Minute.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMAL
        Me.txt_Exp_Minute.RegularExpression = Nothing
        Me.txt_Exp_Minute.RegularExpressionErrorMessage = Nothing
        Me.txt_Exp_Minute.ShowMessage = True
        Me.txt_Exp_Minute.Size = New System.Drawing.Size(46, 22)
        Me.txt_Exp_Minute.TabIndex = 5
        Me.txt_Exp_Minute.Visible = False
        '
        'txt_Exp_Hrs
        '
        Me.txt_Exp_Hrs.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Exp_Hrs.CustomInputTypeString = Nothing
        Me.txt_Exp_Hrs.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Exp_Hrs.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Exp_Hrs.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Exp_Hrs.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NUMERIC
        Me.txt_Exp_Hrs.IsValidated = False
        Me.txt_Exp_Hrs.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Exp_Hrs.Location = New System.Drawing.Point(567, 89)
        Me.txt_Exp_Hrs.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Exp_Hrs.MandatoryField = False
        Me.txt_Exp_Hrs.MaxLength = 5
        Me.txt_Exp_Hrs.Name = "txt_Exp_Hrs"
        Me.txt_Exp_Hrs.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_TWO_DECIMALS
        Me.txt_Exp_Hrs.RegularExpression = Nothing
        Me.txt_Exp_Hrs.RegularExpressionErrorMessage = Nothing
        Me.txt_Exp_Hrs.ShowMessage = True
        Me.txt_Exp_Hrs.Size = New System.Drawing.Size(20, 22)
        Me.txt_Exp_Hrs.TabIndex = 4
        Me.txt_Exp_Hrs.Visible = False
        '
        'Lbl_TotBreak
        '
        Me.Lbl_TotBreak.AutoSize = True
        Me.Lbl_TotBreak.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_TotBreak.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotBreak.ForeColor = System.Drawing.Color.Black
        Me.Lbl_TotBreak.Location = New System.Drawing.Point(16, 136)
        Me.Lbl_TotBreak.Name = "Lbl_TotBreak"
        Me.Lbl_TotBreak.Size = New System.Drawing.Size(74, 14)
        Me.Lbl_TotBreak.TabIndex = 228
        Me.Lbl_TotBreak.Text = "Total Breaks"
        Me.Lbl_TotBreak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvBreak
        '
        Me.dgvBreak.AllowUserToAddRows = False
        Me.dgvBreak.AllowUserToDeleteRows = False
        Me.dgvBreak.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvBreak.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvBreak.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgvBreak.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgvBreak.CellForeColor = System.Drawing.Color.Black
        Me.dgvBreak.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBreak.GridDateFormat = Nothing
        Me.dgvBreak.Location = New System.Drawing.Point(1, 158)
        Me.dgvBreak.Name = "dgvBreak"
        Me.dgvBreak.RowHeadersVisible = False
        Me.dgvBreak.Size = New System.Drawing.Size(586, 155)
        Me.dgvBreak.TabIndex = 229
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(345, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 14)
        Me.Label2.TabIndex = 231
        Me.Label2.Text = "Short Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DispNm
        '
        Me.txt_DispNm.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_DispNm.CustomInputTypeString = Nothing
        Me.txt_DispNm.DisabledBackColor = System.Drawing.Color.White
        Me.txt_DispNm.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_DispNm.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_DispNm.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_NONE
        Me.txt_DispNm.IsValidated = False
        Me.txt_DispNm.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_DispNm.Location = New System.Drawing.Point(420, 41)
        Me.txt_DispNm.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_DispNm.MandatoryField = False
        Me.txt_DispNm.MaxLength = 10
        Me.txt_DispNm.Name = "txt_DispNm"
        Me.txt_DispNm.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMAL
        Me.txt_DispNm.RegularExpression = Nothing
        Me.txt_DispNm.RegularExpressionErrorMessage = Nothing
        Me.txt_DispNm.ShowMessage = True
        Me.txt_DispNm.Size = New System.Drawing.Size(146, 22)
        Me.txt_DispNm.TabIndex = 1
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(316, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 232
        Me.Label9.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(568, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 14)
        Me.Label3.TabIndex = 233
        Me.Label3.Text = "*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(132, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 14)
        Me.Label6.TabIndex = 234
        Me.Label6.Text = "(HH.mm)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDelete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Image = My.Resources.Resources.delete
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(239, 131)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 25)
        Me.btnDelete.TabIndex = 236
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.ForeColor = System.Drawing.Color.White
        Me.btnAdd.Image = My.Resources.Resources.plus
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(163, 131)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 25)
        Me.btnAdd.TabIndex = 235
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(25, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(267, 14)
        Me.Label7.TabIndex = 237
        Me.Label7.Text = "Time  (End time for I-Half/Start time for II-Half)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl_RuleSetting
        '
        Me.pnl_RuleSetting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_RuleSetting.Controls.Add(Me.txt_EndGrace)
        Me.pnl_RuleSetting.Controls.Add(Me.txt_StartGrace)
        Me.pnl_RuleSetting.Controls.Add(Me.txt_MinworkHalfday)
        Me.pnl_RuleSetting.Controls.Add(Me.dtp_Halfday)
        Me.pnl_RuleSetting.Controls.Add(Me.Label12)
        Me.pnl_RuleSetting.Controls.Add(Me.Label10)
        Me.pnl_RuleSetting.Controls.Add(Me.Label8)
        Me.pnl_RuleSetting.Controls.Add(Me.chk_RulesOption)
        Me.pnl_RuleSetting.Controls.Add(Me.Label7)
        Me.pnl_RuleSetting.Location = New System.Drawing.Point(16, 103)
        Me.pnl_RuleSetting.Name = "pnl_RuleSetting"
        Me.pnl_RuleSetting.Size = New System.Drawing.Size(464, 22)
        Me.pnl_RuleSetting.TabIndex = 238
        '
        'txt_EndGrace
        '
        Me.txt_EndGrace.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_EndGrace.CustomInputTypeString = Nothing
        Me.txt_EndGrace.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EndGrace.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EndGrace.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EndGrace.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_POSITIVE_INTEGER
        Me.txt_EndGrace.IsValidated = False
        Me.txt_EndGrace.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EndGrace.Location = New System.Drawing.Point(344, 96)
        Me.txt_EndGrace.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EndGrace.MandatoryField = False
        Me.txt_EndGrace.MaxLength = 3
        Me.txt_EndGrace.Name = "txt_EndGrace"
        Me.txt_EndGrace.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMAL
        Me.txt_EndGrace.RegularExpression = Nothing
        Me.txt_EndGrace.RegularExpressionErrorMessage = Nothing
        Me.txt_EndGrace.ShowMessage = True
        Me.txt_EndGrace.Size = New System.Drawing.Size(56, 22)
        Me.txt_EndGrace.TabIndex = 245
        '
        'txt_StartGrace
        '
        Me.txt_StartGrace.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_StartGrace.CustomInputTypeString = Nothing
        Me.txt_StartGrace.DisabledBackColor = System.Drawing.Color.White
        Me.txt_StartGrace.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_StartGrace.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_StartGrace.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_POSITIVE_INTEGER
        Me.txt_StartGrace.IsValidated = False
        Me.txt_StartGrace.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_StartGrace.Location = New System.Drawing.Point(344, 72)
        Me.txt_StartGrace.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_StartGrace.MandatoryField = False
        Me.txt_StartGrace.MaxLength = 3
        Me.txt_StartGrace.Name = "txt_StartGrace"
        Me.txt_StartGrace.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMAL
        Me.txt_StartGrace.RegularExpression = Nothing
        Me.txt_StartGrace.RegularExpressionErrorMessage = Nothing
        Me.txt_StartGrace.ShowMessage = True
        Me.txt_StartGrace.Size = New System.Drawing.Size(56, 22)
        Me.txt_StartGrace.TabIndex = 244
        '
        'txt_MinworkHalfday
        '
        Me.txt_MinworkHalfday.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_MinworkHalfday.CustomInputTypeString = Nothing
        Me.txt_MinworkHalfday.DisabledBackColor = System.Drawing.Color.White
        Me.txt_MinworkHalfday.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_MinworkHalfday.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MinworkHalfday.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_POSITIVE_INTEGER
        Me.txt_MinworkHalfday.IsValidated = False
        Me.txt_MinworkHalfday.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MinworkHalfday.Location = New System.Drawing.Point(344, 24)
        Me.txt_MinworkHalfday.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MinworkHalfday.MandatoryField = False
        Me.txt_MinworkHalfday.MaxLength = 3
        Me.txt_MinworkHalfday.Name = "txt_MinworkHalfday"
        Me.txt_MinworkHalfday.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMAL
        Me.txt_MinworkHalfday.RegularExpression = Nothing
        Me.txt_MinworkHalfday.RegularExpressionErrorMessage = Nothing
        Me.txt_MinworkHalfday.ShowMessage = True
        Me.txt_MinworkHalfday.Size = New System.Drawing.Size(56, 22)
        Me.txt_MinworkHalfday.TabIndex = 243
        '
        'dtp_Halfday
        '
        Me.dtp_Halfday.CustomFormat = "HH:mm"
        Me.dtp_Halfday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Halfday.Location = New System.Drawing.Point(344, 48)
        Me.dtp_Halfday.Name = "dtp_Halfday"
        Me.dtp_Halfday.ShowUpDown = True
        Me.dtp_Halfday.Size = New System.Drawing.Size(56, 22)
        Me.dtp_Halfday.TabIndex = 242
        Me.dtp_Halfday.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(25, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(306, 14)
        Me.Label12.TabIndex = 241
        Me.Label12.Text = "Grace time after for End/Start I-Half/II-Half (in minute)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(25, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(316, 14)
        Me.Label10.TabIndex = 239
        Me.Label10.Text = "Grace time before for End/Start I-Half/II-Half (in minute)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(25, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(280, 14)
        Me.Label8.TabIndex = 238
        Me.Label8.Text = "To be present for (I-Half/II-Half) min work minute"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_RulesOption
        '
        Me.chk_RulesOption.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_RulesOption.BackColor = System.Drawing.SystemColors.Control
        Me.chk_RulesOption.FlatAppearance.BorderSize = 0
        Me.chk_RulesOption.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_RulesOption.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_RulesOption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_RulesOption.ForeColor = System.Drawing.Color.Black
        Me.chk_RulesOption.Location = New System.Drawing.Point(0, -1)
        Me.chk_RulesOption.Name = "chk_RulesOption"
        Me.chk_RulesOption.Size = New System.Drawing.Size(463, 22)
        Me.chk_RulesOption.TabIndex = 35
        Me.chk_RulesOption.Text = "Rule Setting (If Applicable) (+)"
        Me.chk_RulesOption.UseVisualStyleBackColor = False
        '
        'frmShift_Master
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 337)
        Me.Controls.Add(Me.pnl_RuleSetting)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_DispNm)
        Me.Controls.Add(Me.dgvBreak)
        Me.Controls.Add(Me.Lbl_TotBreak)
        Me.Controls.Add(Me.txt_Exp_Minute)
        Me.Controls.Add(Me.txt_Exp_Hrs)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.dtp_EndTime)
        Me.Controls.Add(Me.dtp_StartTime)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_ShiftMinute)
        Me.Controls.Add(Me.txt_ShiftHr)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lbl_Annual_Leaved)
        Me.Controls.Add(Me.LblShiftStatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.ddl_Brk)
        Me.Controls.Add(Me.txt_ShiftNm)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmShift_Master"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Shift Master"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgvBreak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_RuleSetting.ResumeLayout(False)
        Me.pnl_RuleSetting.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddl_Brk As CustomComboBox
    Friend WithEvents txt_ShiftNm As CustomTextBox.CustomTextBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblShiftStatus As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl_Annual_Leaved As System.Windows.Forms.Label
    Friend WithEvents txt_ShiftHr As CustomTextBox.CustomTextBox
    Friend WithEvents txt_ShiftMinute As CustomTextBox.CustomTextBox
    Friend WithEvents dtp_EndTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_StartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt_Exp_Minute As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Exp_Hrs As CustomTextBox.CustomTextBox
    Friend WithEvents Lbl_TotBreak As System.Windows.Forms.Label
    Friend WithEvents dgvBreak As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_DispNm As CustomTextBox.CustomTextBox
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnl_RuleSetting As System.Windows.Forms.Panel
    Friend WithEvents chk_RulesOption As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_EndGrace As CustomTextBox.CustomTextBox
    Friend WithEvents txt_StartGrace As CustomTextBox.CustomTextBox
    Friend WithEvents txt_MinworkHalfday As CustomTextBox.CustomTextBox
    Friend WithEvents dtp_Halfday As System.Windows.Forms.DateTimePicker

End Class
