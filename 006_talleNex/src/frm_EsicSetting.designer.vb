<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_EsicSetting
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
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk_isactive = New System.Windows.Forms.CheckBox()
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_remarks = New System.Windows.Forms.Label()
        Me.ddl_roffempr = New CustomComboBox()
        Me.ddl_roffemp = New CustomComboBox()
        Me.dpl_ApplDate = New CustomDateTimePicker()
        Me.txt_emplrcontr = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_empcontr = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_esicwages = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_esicname = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_roundoffempr = New System.Windows.Forms.Label()
        Me.lbl_roundoffempl = New System.Windows.Forms.Label()
        Me.lbl_emprcontr = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_empcontr = New System.Windows.Forms.Label()
        Me.lbl_applydate = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl_esicname = New System.Windows.Forms.Label()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(614, 34)
        Me.pnl_Header.TabIndex = 0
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
        Me.btn_Exit.Location = New System.Drawing.Point(531, 1)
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
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(449, 1)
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
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(55, 19)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Master"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk_isactive)
        Me.GroupBox1.Controls.Add(Me.txt_remarks)
        Me.GroupBox1.Controls.Add(Me.lbl_remarks)
        Me.GroupBox1.Controls.Add(Me.ddl_roffempr)
        Me.GroupBox1.Controls.Add(Me.ddl_roffemp)
        Me.GroupBox1.Controls.Add(Me.dpl_ApplDate)
        Me.GroupBox1.Controls.Add(Me.txt_emplrcontr)
        Me.GroupBox1.Controls.Add(Me.txt_empcontr)
        Me.GroupBox1.Controls.Add(Me.txt_esicwages)
        Me.GroupBox1.Controls.Add(Me.txt_esicname)
        Me.GroupBox1.Controls.Add(Me.lbl_roundoffempr)
        Me.GroupBox1.Controls.Add(Me.lbl_roundoffempl)
        Me.GroupBox1.Controls.Add(Me.lbl_emprcontr)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lbl_empcontr)
        Me.GroupBox1.Controls.Add(Me.lbl_applydate)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lbl_esicname)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(573, 193)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'chk_isactive
        '
        Me.chk_isactive.AutoSize = True
        Me.chk_isactive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_isactive.Location = New System.Drawing.Point(489, 144)
        Me.chk_isactive.Name = "chk_isactive"
        Me.chk_isactive.Size = New System.Drawing.Size(73, 18)
        Me.chk_isactive.TabIndex = 8
        Me.chk_isactive.Text = "Is Active"
        Me.chk_isactive.UseVisualStyleBackColor = True
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_MIXEDCASE
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_CUSTOMINPUT
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(130, 142)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NONE
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(349, 22)
        Me.txt_remarks.TabIndex = 7
        '
        'lbl_remarks
        '
        Me.lbl_remarks.AutoSize = True
        Me.lbl_remarks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_remarks.Location = New System.Drawing.Point(13, 144)
        Me.lbl_remarks.Name = "lbl_remarks"
        Me.lbl_remarks.Size = New System.Drawing.Size(52, 14)
        Me.lbl_remarks.TabIndex = 201
        Me.lbl_remarks.Text = "Remarks"
        '
        'ddl_roffempr
        '
        Me.ddl_roffempr.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_roffempr.ArrowColor = System.Drawing.Color.Black
        Me.ddl_roffempr.BindedControl = Nothing
        Me.ddl_roffempr.BorderStyle = CustomComboBox.TipiBordi.SingoloNero
        Me.ddl_roffempr.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_roffempr.ColumnNum = 1
        Me.ddl_roffempr.ColumnWidth = "121"
        Me.ddl_roffempr.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_roffempr.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_roffempr.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_roffempr.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_roffempr.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_roffempr.DisplayMember = "Text"
        Me.ddl_roffempr.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_roffempr.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_roffempr.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_roffempr.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_roffempr.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_roffempr.DropDownWidth = 67
        Me.ddl_roffempr.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_roffempr.GridLineHorizontal = False
        Me.ddl_roffempr.GridLineVertical = False
        Me.ddl_roffempr.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_roffempr.HighlightBorderOnMouseEvents = True
        Me.ddl_roffempr.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_roffempr.Location = New System.Drawing.Point(467, 113)
        Me.ddl_roffempr.ManagingFastMouseMoving = True
        Me.ddl_roffempr.ManagingFastMouseMovingInterval = 30
        Me.ddl_roffempr.Name = "ddl_roffempr"
        Me.ddl_roffempr.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_roffempr.SelectedItem = Nothing
        Me.ddl_roffempr.SelectedValue = Nothing
        Me.ddl_roffempr.Size = New System.Drawing.Size(77, 23)
        Me.ddl_roffempr.TabIndex = 6
        '
        'ddl_roffemp
        '
        Me.ddl_roffemp.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_roffemp.ArrowColor = System.Drawing.Color.Black
        Me.ddl_roffemp.BindedControl = Nothing
        Me.ddl_roffemp.BorderStyle = CustomComboBox.TipiBordi.SingoloNero
        Me.ddl_roffemp.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_roffemp.ColumnNum = 1
        Me.ddl_roffemp.ColumnWidth = "121"
        Me.ddl_roffemp.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_roffemp.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_roffemp.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_roffemp.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_roffemp.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_roffemp.DisplayMember = "Text"
        Me.ddl_roffemp.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_roffemp.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_roffemp.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_roffemp.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_roffemp.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.ddl_roffemp.DropDownWidth = 67
        Me.ddl_roffemp.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_roffemp.GridLineHorizontal = False
        Me.ddl_roffemp.GridLineVertical = False
        Me.ddl_roffemp.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_roffemp.HighlightBorderOnMouseEvents = True
        Me.ddl_roffemp.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_roffemp.Location = New System.Drawing.Point(130, 112)
        Me.ddl_roffemp.ManagingFastMouseMoving = True
        Me.ddl_roffemp.ManagingFastMouseMovingInterval = 30
        Me.ddl_roffemp.Name = "ddl_roffemp"
        Me.ddl_roffemp.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_roffemp.SelectedItem = Nothing
        Me.ddl_roffemp.SelectedValue = Nothing
        Me.ddl_roffemp.Size = New System.Drawing.Size(77, 23)
        Me.ddl_roffemp.TabIndex = 5
        '
        'dpl_ApplDate
        '
        Me.dpl_ApplDate.CustomFormat = "MMM/yyyy"
        Me.dpl_ApplDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpl_ApplDate.Location = New System.Drawing.Point(467, 52)
        Me.dpl_ApplDate.Name = "dpl_ApplDate"
        Me.dpl_ApplDate.Size = New System.Drawing.Size(93, 22)
        Me.dpl_ApplDate.TabIndex = 2
        Me.dpl_ApplDate.Value = New Date(2015, 3, 1, 0, 0, 0, 0)
        '
        'txt_emplrcontr
        '
        Me.txt_emplrcontr.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_MIXEDCASE
        Me.txt_emplrcontr.CustomInputTypeString = Nothing
        Me.txt_emplrcontr.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_emplrcontr.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_emplrcontr.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_emplrcontr.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_CUSTOMINPUT
        Me.txt_emplrcontr.IsValidated = False
        Me.txt_emplrcontr.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_emplrcontr.Location = New System.Drawing.Point(466, 82)
        Me.txt_emplrcontr.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_emplrcontr.MandatoryField = False
        Me.txt_emplrcontr.MaxLength = 5
        Me.txt_emplrcontr.Name = "txt_emplrcontr"
        Me.txt_emplrcontr.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NONE
        Me.txt_emplrcontr.RegularExpression = Nothing
        Me.txt_emplrcontr.RegularExpressionErrorMessage = Nothing
        Me.txt_emplrcontr.ShowMessage = True
        Me.txt_emplrcontr.Size = New System.Drawing.Size(52, 22)
        Me.txt_emplrcontr.TabIndex = 4
        Me.txt_emplrcontr.Text = "4.75"
        Me.txt_emplrcontr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_empcontr
        '
        Me.txt_empcontr.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_MIXEDCASE
        Me.txt_empcontr.CustomInputTypeString = Nothing
        Me.txt_empcontr.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_empcontr.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_empcontr.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_empcontr.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_CUSTOMINPUT
        Me.txt_empcontr.IsValidated = False
        Me.txt_empcontr.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_empcontr.Location = New System.Drawing.Point(130, 82)
        Me.txt_empcontr.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_empcontr.MandatoryField = False
        Me.txt_empcontr.MaxLength = 5
        Me.txt_empcontr.Name = "txt_empcontr"
        Me.txt_empcontr.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NONE
        Me.txt_empcontr.RegularExpression = ""
        Me.txt_empcontr.RegularExpressionErrorMessage = ""
        Me.txt_empcontr.ShowMessage = False
        Me.txt_empcontr.Size = New System.Drawing.Size(52, 22)
        Me.txt_empcontr.TabIndex = 3
        Me.txt_empcontr.Text = "1.75"
        Me.txt_empcontr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_esicwages
        '
        Me.txt_esicwages.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_MIXEDCASE
        Me.txt_esicwages.CustomInputTypeString = Nothing
        Me.txt_esicwages.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_esicwages.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_esicwages.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_esicwages.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMBER
        Me.txt_esicwages.IsValidated = False
        Me.txt_esicwages.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_esicwages.Location = New System.Drawing.Point(130, 51)
        Me.txt_esicwages.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_esicwages.MandatoryField = False
        Me.txt_esicwages.MaxLength = 5
        Me.txt_esicwages.Name = "txt_esicwages"
        Me.txt_esicwages.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NONE
        Me.txt_esicwages.RegularExpression = Nothing
        Me.txt_esicwages.RegularExpressionErrorMessage = Nothing
        Me.txt_esicwages.ShowMessage = True
        Me.txt_esicwages.Size = New System.Drawing.Size(52, 22)
        Me.txt_esicwages.TabIndex = 1
        Me.txt_esicwages.Text = "15000"
        Me.txt_esicwages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_esicname
        '
        Me.txt_esicname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_MIXEDCASE
        Me.txt_esicname.CustomInputTypeString = Nothing
        Me.txt_esicname.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_esicname.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_esicname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_esicname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_CUSTOMINPUT
        Me.txt_esicname.IsValidated = False
        Me.txt_esicname.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_esicname.Location = New System.Drawing.Point(130, 23)
        Me.txt_esicname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_esicname.MandatoryField = False
        Me.txt_esicname.MaxLength = 30
        Me.txt_esicname.Name = "txt_esicname"
        Me.txt_esicname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NONE
        Me.txt_esicname.RegularExpression = Nothing
        Me.txt_esicname.RegularExpressionErrorMessage = Nothing
        Me.txt_esicname.ShowMessage = True
        Me.txt_esicname.Size = New System.Drawing.Size(203, 22)
        Me.txt_esicname.TabIndex = 0
        '
        'lbl_roundoffempr
        '
        Me.lbl_roundoffempr.AutoSize = True
        Me.lbl_roundoffempr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_roundoffempr.Location = New System.Drawing.Point(353, 115)
        Me.lbl_roundoffempr.Name = "lbl_roundoffempr"
        Me.lbl_roundoffempr.Size = New System.Drawing.Size(102, 14)
        Me.lbl_roundoffempr.TabIndex = 111
        Me.lbl_roundoffempr.Text = "Roundoff ER Amt"
        '
        'lbl_roundoffempl
        '
        Me.lbl_roundoffempl.AutoSize = True
        Me.lbl_roundoffempl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_roundoffempl.Location = New System.Drawing.Point(13, 115)
        Me.lbl_roundoffempl.Name = "lbl_roundoffempl"
        Me.lbl_roundoffempl.Size = New System.Drawing.Size(112, 14)
        Me.lbl_roundoffempl.TabIndex = 110
        Me.lbl_roundoffempl.Text = "Roundoff Emp Amt"
        '
        'lbl_emprcontr
        '
        Me.lbl_emprcontr.AutoSize = True
        Me.lbl_emprcontr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_emprcontr.Location = New System.Drawing.Point(353, 85)
        Me.lbl_emprcontr.Name = "lbl_emprcontr"
        Me.lbl_emprcontr.Size = New System.Drawing.Size(113, 14)
        Me.lbl_emprcontr.TabIndex = 109
        Me.lbl_emprcontr.Text = "Employer Contr(%)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 14)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "Wages Limit"
        '
        'lbl_empcontr
        '
        Me.lbl_empcontr.AutoSize = True
        Me.lbl_empcontr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_empcontr.Location = New System.Drawing.Point(13, 85)
        Me.lbl_empcontr.Name = "lbl_empcontr"
        Me.lbl_empcontr.Size = New System.Drawing.Size(116, 14)
        Me.lbl_empcontr.TabIndex = 107
        Me.lbl_empcontr.Text = "Employee Contr(%)"
        '
        'lbl_applydate
        '
        Me.lbl_applydate.AutoSize = True
        Me.lbl_applydate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_applydate.Location = New System.Drawing.Point(353, 56)
        Me.lbl_applydate.Name = "lbl_applydate"
        Me.lbl_applydate.Size = New System.Drawing.Size(100, 14)
        Me.lbl_applydate.TabIndex = 106
        Me.lbl_applydate.Text = "Applicable Month"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(109, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 105
        Me.Label9.Text = "*"
        '
        'lbl_esicname
        '
        Me.lbl_esicname.AutoSize = True
        Me.lbl_esicname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_esicname.Location = New System.Drawing.Point(13, 25)
        Me.lbl_esicname.Name = "lbl_esicname"
        Me.lbl_esicname.Size = New System.Drawing.Size(75, 14)
        Me.lbl_esicname.TabIndex = 104
        Me.lbl_esicname.Text = "Setup Name"
        '
        'frm_EsicSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 282)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_EsicSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_EsicSetting"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ddl_roffempr As CustomComboBox
    Friend WithEvents ddl_roffemp As CustomComboBox
    Friend WithEvents dpl_ApplDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_emplrcontr As CustomTextBox.CustomTextBox
    Friend WithEvents txt_empcontr As CustomTextBox.CustomTextBox
    Friend WithEvents txt_esicwages As CustomTextBox.CustomTextBox
    Friend WithEvents txt_esicname As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_roundoffempr As System.Windows.Forms.Label
    Friend WithEvents lbl_roundoffempl As System.Windows.Forms.Label
    Friend WithEvents lbl_emprcontr As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_empcontr As System.Windows.Forms.Label
    Friend WithEvents lbl_applydate As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl_esicname As System.Windows.Forms.Label
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_remarks As System.Windows.Forms.Label
    Friend WithEvents chk_isactive As System.Windows.Forms.CheckBox
End Class
