Partial Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.ddl_boncalc.ArrowColor = System.Drawing.Color.Black
        Me.ddl_boncalc.BindedControl = Nothing
        Me.ddl_boncalc.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_boncalc.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_boncalc.ColumnNum = 1
        Me.ddl_boncalc.ColumnWidth = "121"
        Me.ddl_boncalc.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_boncalc.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_boncalc.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_boncalc.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_boncalc.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_boncalc.DisplayMember = "Text"
        Me.ddl_boncalc.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_boncalc.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_boncalc.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_boncalc.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_boncalc.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        Me.ddl_boncalc.DropDownWidth = 141
        Me.ddl_boncalc.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_boncalc.GridLineHorizontal = False
        Me.ddl_boncalc.GridLineVertical = False
        Me.ddl_boncalc.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_boncalc.HighlightBorderOnMouseEvents = True
        Me.ddl_boncalc.IntegralHeight = False
        Me.ddl_boncalc.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_boncalc.Location = New System.Drawing.Point(188, 149)
        Me.ddl_boncalc.ManagingFastMouseMoving = True
        Me.ddl_boncalc.ManagingFastMouseMovingInterval = 30
        Me.ddl_boncalc.Name = "ddl_boncalc"
        Me.ddl_boncalc.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_boncalc.SelectedItem = Nothing
        Me.ddl_boncalc.SelectedValue = Nothing
        Me.ddl_boncalc.Size = New System.Drawing.Size(92, 23)
        Me.ddl_boncalc.TabIndex = 5
        '
        'lbl_boncalc
        '
        Me.lbl_boncalc.AutoSize = True
        Me.lbl_boncalc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_boncalc.ForeColor = System.Drawing.Color.Black
        Me.lbl_boncalc.Location = New System.Drawing.Point(4, 155)
        Me.lbl_boncalc.Name = "lbl_boncalc"
        Me.lbl_boncalc.Size = New System.Drawing.Size(182, 14)
        Me.lbl_boncalc.TabIndex = 164
        Me.lbl_boncalc.Text = "Bonus Calculation Mode Monthly"
        '
        'lbl_pfoffcname
        '
        Me.lbl_pfoffcname.AutoSize = True
        Me.lbl_pfoffcname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pfoffcname.ForeColor = System.Drawing.Color.Black
        Me.lbl_pfoffcname.Location = New System.Drawing.Point(4, 129)
        Me.lbl_pfoffcname.Name = "lbl_pfoffcname"
        Me.lbl_pfoffcname.Size = New System.Drawing.Size(167, 14)
        Me.lbl_pfoffcname.TabIndex = 163
        Me.lbl_pfoffcname.Text = "Min. Working Days  for Bonus"
        '
        'txt_min
        '
        Me.txt_min.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_min.CustomInputTypeString = Nothing
        Me.txt_min.DisabledBackColor = System.Drawing.Color.White
        Me.txt_min.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_min.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_min.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Number_Int
        Me.txt_min.IsValidated = False
        Me.txt_min.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_min.Location = New System.Drawing.Point(188, 124)
        Me.txt_min.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_min.MandatoryField = False
        Me.txt_min.MaxLength = 3
        Me.txt_min.Name = "txt_min"
        Me.txt_min.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_min.RegularExpression = Nothing
        Me.txt_min.RegularExpressionErrorMessage = Nothing
        Me.txt_min.ShowMessage = True
        Me.txt_min.Size = New System.Drawing.Size(42, 22)
        Me.txt_min.TabIndex = 4
        Me.txt_min.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btn_modifyBonus
        '
        Me.btn_modifyBonus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_modifyBonus.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_modifyBonus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_modifyBonus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_modifyBonus.ForeColor = System.Drawing.Color.White
        Me.btn_modifyBonus.Image = Global.talleNex.My.Resources.Resources.edit
        Me.btn_modifyBonus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_modifyBonus.Location = New System.Drawing.Point(141, 19)
        Me.btn_modifyBonus.Name = "btn_modifyBonus"
        Me.btn_modifyBonus.Size = New System.Drawing.Size(80, 25)
        Me.btn_modifyBonus.TabIndex = 0
        Me.btn_modifyBonus.Text = "&Modify"
        Me.btn_modifyBonus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_modifyBonus.UseVisualStyleBackColor = False
        '
        'btn_saveBonus
        '
        Me.btn_saveBonus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_saveBonus.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_saveBonus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_saveBonus.ForeColor = System.Drawing.Color.White
        Me.btn_saveBonus.Image = Global.talleNex.My.Resources.Resources.Save_icon
        Me.btn_saveBonus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_saveBonus.Location = New System.Drawing.Point(223, 19)
        Me.btn_saveBonus.Name = "btn_saveBonus"
        Me.btn_saveBonus.Size = New System.Drawing.Size(80, 25)
        Me.btn_saveBonus.TabIndex = 11
        Me.btn_saveBonus.Text = "S&ave"
        Me.btn_saveBonus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_saveBonus.UseVisualStyleBackColor = False
        '
        'Grp_Esic
        '
        Me.Grp_Esic.Controls.Add(Me.Label102)
        Me.Grp_Esic.Controls.Add(Me.dtpEsicValidity)
        Me.Grp_Esic.Controls.Add(Me.lbl_esi)
        Me.Grp_Esic.Controls.Add(Me.txt_esicDispencary)
        Me.Grp_Esic.Controls.Add(Me.Label71)
        Me.Grp_Esic.Controls.Add(Me.txt_esicno)
        Me.Grp_Esic.Controls.Add(Me.lbl_esicno)
        Me.Grp_Esic.Controls.Add(Me.ddl_esicApplicable)
        Me.Grp_Esic.Controls.Add(Me.lbl_esic)
        Me.Grp_Esic.Controls.Add(Me.txt_esicErwages)
        Me.Grp_Esic.Controls.Add(Me.txt_esicEewages)
        Me.Grp_Esic.Controls.Add(Me.lbl_esicEr)
        Me.Grp_Esic.Controls.Add(Me.lbl_esicEe)
        Me.Grp_Esic.Controls.Add(Me.dtpEsicApp)
        Me.Grp_Esic.Controls.Add(Me.txt_emplrcontr)
        Me.Grp_Esic.Controls.Add(Me.txt_empcontr)
        Me.Grp_Esic.Controls.Add(Me.lbl_emprcontr)
        Me.Grp_Esic.Controls.Add(Me.lbl_empcontr)
        Me.Grp_Esic.Controls.Add(Me.lbl_EsicDate)
        Me.Grp_Esic.Controls.Add(Me.btn_modifyEsic)
        Me.Grp_Esic.Controls.Add(Me.btn_saveEsic)
        Me.Grp_Esic.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_Esic.Location = New System.Drawing.Point(326, 6)
        Me.Grp_Esic.Name = "Grp_Esic"
        Me.Grp_Esic.Size = New System.Drawing.Size(295, 321)
        Me.Grp_Esic.TabIndex = 1
        Me.Grp_Esic.TabStop = False
        Me.Grp_Esic.Text = "ESIC Configuration"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.Black
        Me.Label102.Location = New System.Drawing.Point(13, 274)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(74, 14)
        Me.Label102.TabIndex = 226
        Me.Label102.Text = "ESIC Validity"
        '
        'dtpEsicValidity
        '
        Me.dtpEsicValidity.CustomFormat = "MMM/yyyy"
        Me.dtpEsicValidity.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEsicValidity.Location = New System.Drawing.Point(126, 271)
        Me.dtpEsicValidity.Name = "dtpEsicValidity"
        Me.dtpEsicValidity.Size = New System.Drawing.Size(93, 22)
        Me.dtpEsicValidity.TabIndex = 225
        Me.dtpEsicValidity.Value = New Date(2015, 3, 1, 0, 0, 0, 0)
        '
        'lbl_esi
        '
        Me.lbl_esi.AutoSize = True
        Me.lbl_esi.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_esi.ForeColor = System.Drawing.Color.Black
        Me.lbl_esi.Location = New System.Drawing.Point(68, 28)
        Me.lbl_esi.Name = "lbl_esi"
        Me.lbl_esi.Size = New System.Drawing.Size(41, 14)
        Me.lbl_esi.TabIndex = 224
        Me.lbl_esi.Text = "esicno"
        Me.lbl_esi.Visible = False
        '
        'txt_esicDispencary
        '
        Me.txt_esicDispencary.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_esicDispencary.CustomInputTypeString = Nothing
        Me.txt_esicDispencary.DisabledBackColor = System.Drawing.Color.White
        Me.txt_esicDispencary.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_esicDispencary.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_esicDispencary.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphanumeric
        Me.txt_esicDispencary.IsValidated = False
        Me.txt_esicDispencary.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_esicDispencary.Location = New System.Drawing.Point(11, 245)
        Me.txt_esicDispencary.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_esicDispencary.MandatoryField = False
        Me.txt_esicDispencary.MaxLength = 200
        Me.txt_esicDispencary.Name = "txt_esicDispencary"
        Me.txt_esicDispencary.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_esicDispencary.RegularExpression = Nothing
        Me.txt_esicDispencary.RegularExpressionErrorMessage = Nothing
        Me.txt_esicDispencary.ShowMessage = True
        Me.txt_esicDispencary.Size = New System.Drawing.Size(278, 22)
        Me.txt_esicDispencary.TabIndex = 8
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(8, 227)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(93, 14)
        Me.Label71.TabIndex = 223
        Me.Label71.Text = "ESIC Dispensary"
        '
        'txt_esicno
        '
        Me.txt_esicno.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_esicno.CustomInputTypeString = Nothing
        Me.txt_esicno.DisabledBackColor = System.Drawing.Color.White
        Me.txt_esicno.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_esicno.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_esicno.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphanumeric
        Me.txt_esicno.IsValidated = False
        Me.txt_esicno.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_esicno.Location = New System.Drawing.Point(126, 76)
        Me.txt_esicno.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_esicno.MandatoryField = False
        Me.txt_esicno.MaxLength = 20
        Me.txt_esicno.Name = "txt_esicno"
        Me.txt_esicno.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_esicno.RegularExpression = Nothing
        Me.txt_esicno.RegularExpressionErrorMessage = Nothing
        Me.txt_esicno.ShowMessage = True
        Me.txt_esicno.Size = New System.Drawing.Size(162, 22)
        Me.txt_esicno.TabIndex = 2
        '
        'lbl_esicno
        '
        Me.lbl_esicno.AutoSize = True
        Me.lbl_esicno.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_esicno.ForeColor = System.Drawing.Color.Black
        Me.lbl_esicno.Location = New System.Drawing.Point(8, 81)
        Me.lbl_esicno.Name = "lbl_esicno"
        Me.lbl_esicno.Size = New System.Drawing.Size(79, 14)
        Me.lbl_esicno.TabIndex = 222
        Me.lbl_esicno.Text = "ESIC Number"
        '
        'ddl_esicApplicable
        '
        Me.ddl_esicApplicable.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_esicApplicable.ArrowColor = System.Drawing.Color.Black
        Me.ddl_esicApplicable.BindedControl = Nothing
        Me.ddl_esicApplicable.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_esicApplicable.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_esicApplicable.ColumnNum = 1
        Me.ddl_esicApplicable.ColumnWidth = "121"
        Me.ddl_esicApplicable.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_esicApplicable.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_esicApplicable.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_esicApplicable.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_esicApplicable.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_esicApplicable.DisplayMember = "Text"
        Me.ddl_esicApplicable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_esicApplicable.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_esicApplicable.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_esicApplicable.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_esicApplicable.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        Me.ddl_esicApplicable.DropDownWidth = 20
        Me.ddl_esicApplicable.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_esicApplicable.GridLineHorizontal = False
        Me.ddl_esicApplicable.GridLineVertical = False
        Me.ddl_esicApplicable.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_esicApplicable.HighlightBorderOnMouseEvents = True
        Me.ddl_esicApplicable.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_esicApplicable.Location = New System.Drawing.Point(126, 50)
        Me.ddl_esicApplicable.ManagingFastMouseMoving = True
        Me.ddl_esicApplicable.ManagingFastMouseMovingInterval = 30
        Me.ddl_esicApplicable.Name = "ddl_esicApplicable"
        Me.ddl_esicApplicable.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_esicApplicable.SelectedItem = Nothing
        Me.ddl_esicApplicable.SelectedValue = Nothing
        Me.ddl_esicApplicable.Size = New System.Drawing.Size(77, 23)
        Me.ddl_esicApplicable.TabIndex = 1
        '
        'lbl_esic
        '
        Me.lbl_esic.AutoSize = True
        Me.lbl_esic.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_esic.ForeColor = System.Drawing.Color.Black
        Me.lbl_esic.Location = New System.Drawing.Point(8, 55)
        Me.lbl_esic.Name = "lbl_esic"
        Me.lbl_esic.Size = New System.Drawing.Size(90, 14)
        Me.lbl_esic.TabIndex = 220
        Me.lbl_esic.Text = "ESIC Applicable"
        '
        'txt_esicErwages
        '
        Me.txt_esicErwages.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_esicErwages.CustomInputTypeString = Nothing
        Me.txt_esicErwages.DisabledBackColor = System.Drawing.Color.White
        Me.txt_esicErwages.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_esicErwages.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_esicErwages.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Number_Int
        Me.txt_esicErwages.IsValidated = False
        Me.txt_esicErwages.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_esicErwages.Location = New System.Drawing.Point(126, 149)
        Me.txt_esicErwages.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_esicErwages.MandatoryField = False
        Me.txt_esicErwages.MaxLength = 8
        Me.txt_esicErwages.Name = "txt_esicErwages"
        Me.txt_esicErwages.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_esicErwages.RegularExpression = Nothing
        Me.txt_esicErwages.RegularExpressionErrorMessage = Nothing
        Me.txt_esicErwages.ShowMessage = True
        Me.txt_esicErwages.Size = New System.Drawing.Size(93, 22)
        Me.txt_esicErwages.TabIndex = 5
        Me.txt_esicErwages.Text = "15000"
        Me.txt_esicErwages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_esicEewages
        '
        Me.txt_esicEewages.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_esicEewages.CustomInputTypeString = Nothing
        Me.txt_esicEewages.DisabledBackColor = System.Drawing.Color.White
        Me.txt_esicEewages.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_esicEewages.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_esicEewages.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Number_Int
        Me.txt_esicEewages.IsValidated = False
        Me.txt_esicEewages.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_esicEewages.Location = New System.Drawing.Point(126, 126)
        Me.txt_esicEewages.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_esicEewages.MandatoryField = False
        Me.txt_esicEewages.MaxLength = 8
        Me.txt_esicEewages.Name = "txt_esicEewages"
        Me.txt_esicEewages.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_esicEewages.RegularExpression = Nothing
        Me.txt_esicEewages.RegularExpressionErrorMessage = Nothing
        Me.txt_esicEewages.ShowMessage = True
        Me.txt_esicEewages.Size = New System.Drawing.Size(93, 22)
        Me.txt_esicEewages.TabIndex = 4
        Me.txt_esicEewages.Text = "15000"
        Me.txt_esicEewages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_esicEr
        '
        Me.lbl_esicEr.AutoSize = True
        Me.lbl_esicEr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_esicEr.ForeColor = System.Drawing.Color.Black
        Me.lbl_esicEr.Location = New System.Drawing.Point(8, 152)
        Me.lbl_esicEr.Name = "lbl_esicEr"
        Me.lbl_esicEr.Size = New System.Drawing.Size(98, 14)
        Me.lbl_esicEr.TabIndex = 218
        Me.lbl_esicEr.Text = "Employer Wages"
        '
        'lbl_esicEe
        '
        Me.lbl_esicEe.AutoSize = True
        Me.lbl_esicEe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_esicEe.ForeColor = System.Drawing.Color.Black
        Me.lbl_esicEe.Location = New System.Drawing.Point(8, 129)
        Me.lbl_esicEe.Name = "lbl_esicEe"
        Me.lbl_esicEe.Size = New System.Drawing.Size(101, 14)
        Me.lbl_esicEe.TabIndex = 217
        Me.lbl_esicEe.Text = "Employee Wages"
        '
        'dtpEsicApp
        '
        Me.dtpEsicApp.CustomFormat = "MMM/yyyy"
        Me.dtpEsicApp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEsicApp.Location = New System.Drawing.Point(126, 101)
        Me.dtpEsicApp.Name = "dtpEsicApp"
        Me.dtpEsicApp.Size = New System.Drawing.Size(93, 22)
        Me.dtpEsicApp.TabIndex = 3
        Me.dtpEsicApp.Value = New Date(2015, 3, 1, 0, 0, 0, 0)
        '
        'txt_emplrcontr
        '
        Me.txt_emplrcontr.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_emplrcontr.CustomInputTypeString = Nothing
        Me.txt_emplrcontr.DisabledBackColor = System.Drawing.Color.White
        Me.txt_emplrcontr.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_emplrcontr.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_emplrcontr.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphanumeric
        Me.txt_emplrcontr.IsValidated = False
        Me.txt_emplrcontr.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_emplrcontr.Location = New System.Drawing.Point(126, 199)
        Me.txt_emplrcontr.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_emplrcontr.MandatoryField = False
        Me.txt_emplrcontr.MaxLength = 5
        Me.txt_emplrcontr.Name = "txt_emplrcontr"
        Me.txt_emplrcontr.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_emplrcontr.RegularExpression = Nothing
        Me.txt_emplrcontr.RegularExpressionErrorMessage = Nothing
        Me.txt_emplrcontr.ShowMessage = True
        Me.txt_emplrcontr.Size = New System.Drawing.Size(52, 22)
        Me.txt_emplrcontr.TabIndex = 7
        Me.txt_emplrcontr.Text = "4.75"
        Me.txt_emplrcontr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_empcontr
        '
        Me.txt_empcontr.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_empcontr.CustomInputTypeString = Nothing
        Me.txt_empcontr.DisabledBackColor = System.Drawing.Color.White
        Me.txt_empcontr.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_empcontr.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_empcontr.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphanumeric
        Me.txt_empcontr.IsValidated = False
        Me.txt_empcontr.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_empcontr.Location = New System.Drawing.Point(126, 174)
        Me.txt_empcontr.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_empcontr.MandatoryField = False
        Me.txt_empcontr.MaxLength = 5
        Me.txt_empcontr.Name = "txt_empcontr"
        Me.txt_empcontr.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_empcontr.RegularExpression = ""
        Me.txt_empcontr.RegularExpressionErrorMessage = ""
        Me.txt_empcontr.ShowMessage = False
        Me.txt_empcontr.Size = New System.Drawing.Size(52, 22)
        Me.txt_empcontr.TabIndex = 6
        Me.txt_empcontr.Text = "1.75"
        Me.txt_empcontr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_emprcontr
        '
        Me.lbl_emprcontr.AutoSize = True
        Me.lbl_emprcontr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_emprcontr.ForeColor = System.Drawing.Color.Black
        Me.lbl_emprcontr.Location = New System.Drawing.Point(8, 202)
        Me.lbl_emprcontr.Name = "lbl_emprcontr"
        Me.lbl_emprcontr.Size = New System.Drawing.Size(113, 14)
        Me.lbl_emprcontr.TabIndex = 212
        Me.lbl_emprcontr.Text = "Employer Contr(%)"
        '
        'lbl_empcontr
        '
        Me.lbl_empcontr.AutoSize = True
        Me.lbl_empcontr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_empcontr.ForeColor = System.Drawing.Color.Black
        Me.lbl_empcontr.Location = New System.Drawing.Point(8, 177)
        Me.lbl_empcontr.Name = "lbl_empcontr"
        Me.lbl_empcontr.Size = New System.Drawing.Size(116, 14)
        Me.lbl_empcontr.TabIndex = 210
        Me.lbl_empcontr.Text = "Employee Contr(%)"
        '
        'lbl_EsicDate
        '
        Me.lbl_EsicDate.AutoSize = True
        Me.lbl_EsicDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EsicDate.ForeColor = System.Drawing.Color.Black
        Me.lbl_EsicDate.Location = New System.Drawing.Point(8, 104)
        Me.lbl_EsicDate.Name = "lbl_EsicDate"
        Me.lbl_EsicDate.Size = New System.Drawing.Size(100, 14)
        Me.lbl_EsicDate.TabIndex = 209
        Me.lbl_EsicDate.Text = "Applicable Month"
        '
        'btn_modifyEsic
        '
        Me.btn_modifyEsic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_modifyEsic.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_modifyEsic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_modifyEsic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_modifyEsic.ForeColor = System.Drawing.Color.White
        Me.btn_modifyEsic.Image = Global.talleNex.My.Resources.Resources.edit
        Me.btn_modifyEsic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_modifyEsic.Location = New System.Drawing.Point(124, 19)
        Me.btn_modifyEsic.Name = "btn_modifyEsic"
        Me.btn_modifyEsic.Size = New System.Drawing.Size(80, 25)
        Me.btn_modifyEsic.TabIndex = 0
        Me.btn_modifyEsic.Text = "&Modify"
        Me.btn_modifyEsic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_modifyEsic.UseVisualStyleBackColor = False
        '
        'btn_saveEsic
        '
        Me.btn_saveEsic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_saveEsic.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_saveEsic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_saveEsic.ForeColor = System.Drawing.Color.White
        Me.btn_saveEsic.Image = Global.talleNex.My.Resources.Resources.Save_icon
        Me.btn_saveEsic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_saveEsic.Location = New System.Drawing.Point(206, 19)
        Me.btn_saveEsic.Name = "btn_saveEsic"
        Me.btn_saveEsic.Size = New System.Drawing.Size(80, 25)
        Me.btn_saveEsic.TabIndex = 9
        Me.btn_saveEsic.Text = "S&ave"
        Me.btn_saveEsic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_saveEsic.UseVisualStyleBackColor = False
        '
        'Grp_pfconfig
        '
        Me.Grp_pfconfig.Controls.Add(Me.Label101)
        Me.Grp_pfconfig.Controls.Add(Me.dtpPFValidity)
        Me.Grp_pfconfig.Controls.Add(Me.lbl_epfno)
        Me.Grp_pfconfig.Controls.Add(Me.Label94)
        Me.Grp_pfconfig.Controls.Add(Me.txt_UanNo)
        Me.Grp_pfconfig.Controls.Add(Me.txt_vpf)
        Me.Grp_pfconfig.Controls.Add(Me.lbl_vpf)
        Me.Grp_pfconfig.Controls.Add(Me.dtp_PensionAppl)
        Me.Grp_pfconfig.Controls.Add(Me.btn_modifyPf)
        Me.Grp_pfconfig.Controls.Add(Me.ddl_pensionApplicable)
        Me.Grp_pfconfig.Controls.Add(Me.btn_savePf)
        Me.Grp_pfconfig.Controls.Add(Me.ddl_pfapplicable)
        Me.Grp_pfconfig.Controls.Add(Me.lbl_esic_status)
        Me.Grp_pfconfig.Controls.Add(Me.lbl_pf_status)
        Me.Grp_pfconfig.Controls.Add(Me.txt_pfno)
        Me.Grp_pfconfig.Controls.Add(Me.lbl_pfno)
        Me.Grp_pfconfig.Controls.Add(Me.dtp_PfDate)
        Me.Grp_pfconfig.Controls.Add(Me.txt_pensac10)
        Me.Grp_pfconfig.Controls.Add(Me.lbl_pension)
        Me.Grp_pfconfig.Controls.Add(Me.txt_emplrac1)
        Me.Grp_pfconfig.Controls.Add(Me.txt_emplac1)
        Me.Grp_pfconfig.Controls.Add(Me.lbl_emplrcontr)
        Me.Grp_pfconfig.Controls.Add(Me.lbl_emplcontr)
        Me.Grp_pfconfig.Controls.Add(Me.txt_emplrwages)
        Me.Grp_pfconfig.Controls.Add(Me.txt_emplwages)
        Me.Grp_pfconfig.Controls.Add(Me.Label78)
        Me.Grp_pfconfig.Controls.Add(Me.lbl_emplwages)
        Me.Grp_pfconfig.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Grp_pfconfig.Location = New System.Drawing.Point(16, 4)
        Me.Grp_pfconfig.Name = "Grp_pfconfig"
        Me.Grp_pfconfig.Size = New System.Drawing.Size(305, 323)
        Me.Grp_pfconfig.TabIndex = 0
        Me.Grp_pfconfig.TabStop = False
        Me.Grp_pfconfig.Text = "PF Configuration"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.Black
        Me.Label101.Location = New System.Drawing.Point(6, 298)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(62, 14)
        Me.Label101.TabIndex = 221
        Me.Label101.Text = "PF Validity"
        '
        'dtpPFValidity
        '
        Me.dtpPFValidity.CustomFormat = "MMM/yyyy"
        Me.dtpPFValidity.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPFValidity.Location = New System.Drawing.Point(116, 295)
        Me.dtpPFValidity.Name = "dtpPFValidity"
        Me.dtpPFValidity.Size = New System.Drawing.Size(93, 22)
        Me.dtpPFValidity.TabIndex = 220
        Me.dtpPFValidity.Value = New Date(2015, 3, 1, 0, 0, 0, 0)
        '
        'lbl_epfno
        '
        Me.lbl_epfno.AutoSize = True
        Me.lbl_epfno.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_epfno.ForeColor = System.Drawing.Color.Black
        Me.lbl_epfno.Location = New System.Drawing.Point(73, 103)
        Me.lbl_epfno.Name = "lbl_epfno"
        Me.lbl_epfno.Size = New System.Drawing.Size(32, 14)
        Me.lbl_epfno.TabIndex = 216
        Me.lbl_epfno.Text = "pfno"
        Me.lbl_epfno.Visible = False
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.Location = New System.Drawing.Point(6, 129)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(78, 14)
        Me.Label94.TabIndex = 219
        Me.Label94.Text = "UAN Number"
        '
        'txt_UanNo
        '
        Me.txt_UanNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_UanNo.CustomInputTypeString = Nothing
        Me.txt_UanNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_UanNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_UanNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_UanNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Number_Int
        Me.txt_UanNo.IsValidated = False
        Me.txt_UanNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_UanNo.Location = New System.Drawing.Point(116, 126)
        Me.txt_UanNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_UanNo.MandatoryField = False
        Me.txt_UanNo.MaxLength = 12
        Me.txt_UanNo.Name = "txt_UanNo"
        Me.txt_UanNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_UanNo.RegularExpression = Nothing
        Me.txt_UanNo.RegularExpressionErrorMessage = Nothing
        Me.txt_UanNo.ShowMessage = True
        Me.txt_UanNo.Size = New System.Drawing.Size(175, 22)
        Me.txt_UanNo.TabIndex = 7
        '
        'txt_vpf
        '
        Me.txt_vpf.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_vpf.CustomInputTypeString = Nothing
        Me.txt_vpf.DisabledBackColor = System.Drawing.Color.White
        Me.txt_vpf.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_vpf.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_vpf.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Number_Int
        Me.txt_vpf.IsValidated = False
        Me.txt_vpf.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_vpf.Location = New System.Drawing.Point(116, 270)
        Me.txt_vpf.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_vpf.MandatoryField = False
        Me.txt_vpf.MaxLength = 5
        Me.txt_vpf.Name = "txt_vpf"
        Me.txt_vpf.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_vpf.RegularExpression = Nothing
        Me.txt_vpf.RegularExpressionErrorMessage = Nothing
        Me.txt_vpf.ShowMessage = True
        Me.txt_vpf.Size = New System.Drawing.Size(93, 22)
        Me.txt_vpf.TabIndex = 13
        Me.txt_vpf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_vpf
        '
        Me.lbl_vpf.AutoSize = True
        Me.lbl_vpf.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_vpf.ForeColor = System.Drawing.Color.Black
        Me.lbl_vpf.Location = New System.Drawing.Point(6, 272)
        Me.lbl_vpf.Name = "lbl_vpf"
        Me.lbl_vpf.Size = New System.Drawing.Size(28, 14)
        Me.lbl_vpf.TabIndex = 215
        Me.lbl_vpf.Text = "VPF"
        '
        'dtp_PensionAppl
        '
        Me.dtp_PensionAppl.CustomFormat = "MMM/yyyy"
        Me.dtp_PensionAppl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_PensionAppl.Location = New System.Drawing.Point(198, 75)
        Me.dtp_PensionAppl.Name = "dtp_PensionAppl"
        Me.dtp_PensionAppl.Size = New System.Drawing.Size(93, 22)
        Me.dtp_PensionAppl.TabIndex = 5
        Me.dtp_PensionAppl.Value = New Date(2015, 3, 1, 0, 0, 0, 0)
        '
        'btn_modifyPf
        '
        Me.btn_modifyPf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_modifyPf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_modifyPf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_modifyPf.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_modifyPf.ForeColor = System.Drawing.Color.White
        Me.btn_modifyPf.Image = Global.talleNex.My.Resources.Resources.edit
        Me.btn_modifyPf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_modifyPf.Location = New System.Drawing.Point(130, 19)
        Me.btn_modifyPf.Name = "btn_modifyPf"
        Me.btn_modifyPf.Size = New System.Drawing.Size(80, 25)
        Me.btn_modifyPf.TabIndex = 1
        Me.btn_modifyPf.Text = "&Modify"
        Me.btn_modifyPf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_modifyPf.UseVisualStyleBackColor = False
        '
        'ddl_pensionApplicable
        '
        Me.ddl_pensionApplicable.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_pensionApplicable.ArrowColor = System.Drawing.Color.Black
        Me.ddl_pensionApplicable.BindedControl = Nothing
        Me.ddl_pensionApplicable.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_pensionApplicable.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_pensionApplicable.ColumnNum = 1
        Me.ddl_pensionApplicable.ColumnWidth = "121"
        Me.ddl_pensionApplicable.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_pensionApplicable.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_pensionApplicable.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_pensionApplicable.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_pensionApplicable.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_pensionApplicable.DisplayMember = "Text"
        Me.ddl_pensionApplicable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_pensionApplicable.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_pensionApplicable.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_pensionApplicable.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_pensionApplicable.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        Me.ddl_pensionApplicable.DropDownWidth = 62
        Me.ddl_pensionApplicable.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_pensionApplicable.GridLineHorizontal = False
        Me.ddl_pensionApplicable.GridLineVertical = False
        Me.ddl_pensionApplicable.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_pensionApplicable.HighlightBorderOnMouseEvents = True
        Me.ddl_pensionApplicable.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_pensionApplicable.Location = New System.Drawing.Point(116, 75)
        Me.ddl_pensionApplicable.ManagingFastMouseMoving = True
        Me.ddl_pensionApplicable.ManagingFastMouseMovingInterval = 30
        Me.ddl_pensionApplicable.Name = "ddl_pensionApplicable"
        Me.ddl_pensionApplicable.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_pensionApplicable.SelectedItem = Nothing
        Me.ddl_pensionApplicable.SelectedValue = Nothing
        Me.ddl_pensionApplicable.Size = New System.Drawing.Size(77, 23)
        Me.ddl_pensionApplicable.TabIndex = 4
        '
        'btn_savePf
        '
        Me.btn_savePf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_savePf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_savePf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_savePf.ForeColor = System.Drawing.Color.White
        Me.btn_savePf.Image = Global.talleNex.My.Resources.Resources.Save_icon
        Me.btn_savePf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_savePf.Location = New System.Drawing.Point(212, 19)
        Me.btn_savePf.Name = "btn_savePf"
        Me.btn_savePf.Size = New System.Drawing.Size(80, 25)
        Me.btn_savePf.TabIndex = 14
        Me.btn_savePf.Text = "S&ave"
        Me.btn_savePf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_savePf.UseVisualStyleBackColor = False
        '
        'ddl_pfapplicable
        '
        Me.ddl_pfapplicable.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_pfapplicable.ArrowColor = System.Drawing.Color.Black
        Me.ddl_pfapplicable.BindedControl = Nothing
        Me.ddl_pfapplicable.BorderStyle = CType(1, CustomComboBox.TipiBordi)
        Me.ddl_pfapplicable.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_pfapplicable.ColumnNum = 1
        Me.ddl_pfapplicable.ColumnWidth = "80"
        Me.ddl_pfapplicable.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_pfapplicable.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_pfapplicable.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_pfapplicable.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_pfapplicable.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_pfapplicable.DisplayMember = "Text"
        Me.ddl_pfapplicable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_pfapplicable.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_pfapplicable.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_pfapplicable.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_pfapplicable.DropDownStyle = CType(1, CustomComboBox.CustomDropDownStyle)
        Me.ddl_pfapplicable.DropDownWidth = 40
        Me.ddl_pfapplicable.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_pfapplicable.GridLineHorizontal = False
        Me.ddl_pfapplicable.GridLineVertical = False
        Me.ddl_pfapplicable.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_pfapplicable.HighlightBorderOnMouseEvents = True
        Me.ddl_pfapplicable.LoadingType = CType(0, CustomComboBox.CaricamentoCombo)
        Me.ddl_pfapplicable.Location = New System.Drawing.Point(116, 50)
        Me.ddl_pfapplicable.ManagingFastMouseMoving = True
        Me.ddl_pfapplicable.ManagingFastMouseMovingInterval = 30
        Me.ddl_pfapplicable.Name = "ddl_pfapplicable"
        Me.ddl_pfapplicable.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_pfapplicable.SelectedItem = Nothing
        Me.ddl_pfapplicable.SelectedValue = Nothing
        Me.ddl_pfapplicable.Size = New System.Drawing.Size(77, 23)
        Me.ddl_pfapplicable.TabIndex = 2
        '
        'lbl_esic_status
        '
        Me.lbl_esic_status.AutoSize = True
        Me.lbl_esic_status.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_esic_status.ForeColor = System.Drawing.Color.Black
        Me.lbl_esic_status.Location = New System.Drawing.Point(6, 78)
        Me.lbl_esic_status.Name = "lbl_esic_status"
        Me.lbl_esic_status.Size = New System.Drawing.Size(107, 14)
        Me.lbl_esic_status.TabIndex = 213
        Me.lbl_esic_status.Text = "Pension Applicable"
        '
        'lbl_pf_status
        '
        Me.lbl_pf_status.AutoSize = True
        Me.lbl_pf_status.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pf_status.ForeColor = System.Drawing.Color.Black
        Me.lbl_pf_status.Location = New System.Drawing.Point(6, 55)
        Me.lbl_pf_status.Name = "lbl_pf_status"
        Me.lbl_pf_status.Size = New System.Drawing.Size(78, 14)
        Me.lbl_pf_status.TabIndex = 212
        Me.lbl_pf_status.Text = "PF Applicable"
        '
        'txt_pfno
        '
        Me.txt_pfno.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_pfno.CustomInputTypeString = Nothing
        Me.txt_pfno.DisabledBackColor = System.Drawing.Color.White
        Me.txt_pfno.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_pfno.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_pfno.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphanumeric
        Me.txt_pfno.IsValidated = False
        Me.txt_pfno.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_pfno.Location = New System.Drawing.Point(116, 101)
        Me.txt_pfno.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_pfno.MandatoryField = False
        Me.txt_pfno.MaxLength = 25
        Me.txt_pfno.Name = "txt_pfno"
        Me.txt_pfno.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_pfno.RegularExpression = Nothing
        Me.txt_pfno.RegularExpressionErrorMessage = Nothing
        Me.txt_pfno.ShowMessage = True
        Me.txt_pfno.Size = New System.Drawing.Size(175, 22)
        Me.txt_pfno.TabIndex = 6
        '
        'lbl_pfno
        '
        Me.lbl_pfno.AutoSize = True
        Me.lbl_pfno.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pfno.ForeColor = System.Drawing.Color.Black
        Me.lbl_pfno.Location = New System.Drawing.Point(6, 104)
        Me.lbl_pfno.Name = "lbl_pfno"
        Me.lbl_pfno.Size = New System.Drawing.Size(67, 14)
        Me.lbl_pfno.TabIndex = 208
        Me.lbl_pfno.Text = "PF Number"
        '
        'dtp_PfDate
        '
        Me.dtp_PfDate.CustomFormat = "MMM/yyyy"
        Me.dtp_PfDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_PfDate.Location = New System.Drawing.Point(199, 50)
        Me.dtp_PfDate.Name = "dtp_PfDate"
        Me.dtp_PfDate.Size = New System.Drawing.Size(93, 22)
        Me.dtp_PfDate.TabIndex = 3
        Me.dtp_PfDate.Value = New Date(2015, 3, 1, 0, 0, 0, 0)
        '
        'txt_pensac10
        '
        Me.txt_pensac10.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_pensac10.CustomInputTypeString = Nothing
        Me.txt_pensac10.DisabledBackColor = System.Drawing.Color.White
        Me.txt_pensac10.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_pensac10.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_pensac10.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphanumeric
        Me.txt_pensac10.IsValidated = False
        Me.txt_pensac10.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_pensac10.Location = New System.Drawing.Point(116, 246)
        Me.txt_pensac10.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_pensac10.MandatoryField = False
        Me.txt_pensac10.MaxLength = 5
        Me.txt_pensac10.Name = "txt_pensac10"
        Me.txt_pensac10.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_pensac10.RegularExpression = Nothing
        Me.txt_pensac10.RegularExpressionErrorMessage = Nothing
        Me.txt_pensac10.ShowMessage = True
        Me.txt_pensac10.Size = New System.Drawing.Size(93, 22)
        Me.txt_pensac10.TabIndex = 12
        Me.txt_pensac10.Text = "8.33"
        Me.txt_pensac10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_pension
        '
        Me.lbl_pension.AutoSize = True
        Me.lbl_pension.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pension.ForeColor = System.Drawing.Color.Black
        Me.lbl_pension.Location = New System.Drawing.Point(6, 248)
        Me.lbl_pension.Name = "lbl_pension"
        Me.lbl_pension.Size = New System.Drawing.Size(49, 14)
        Me.lbl_pension.TabIndex = 203
        Me.lbl_pension.Text = "Pension"
        '
        'txt_emplrac1
        '
        Me.txt_emplrac1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_emplrac1.CustomInputTypeString = Nothing
        Me.txt_emplrac1.DisabledBackColor = System.Drawing.Color.White
        Me.txt_emplrac1.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_emplrac1.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_emplrac1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphanumeric
        Me.txt_emplrac1.IsValidated = False
        Me.txt_emplrac1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_emplrac1.Location = New System.Drawing.Point(116, 198)
        Me.txt_emplrac1.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_emplrac1.MandatoryField = False
        Me.txt_emplrac1.MaxLength = 5
        Me.txt_emplrac1.Name = "txt_emplrac1"
        Me.txt_emplrac1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_emplrac1.RegularExpression = Nothing
        Me.txt_emplrac1.RegularExpressionErrorMessage = Nothing
        Me.txt_emplrac1.ShowMessage = True
        Me.txt_emplrac1.Size = New System.Drawing.Size(93, 22)
        Me.txt_emplrac1.TabIndex = 10
        Me.txt_emplrac1.Text = "3.67"
        Me.txt_emplrac1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_emplac1
        '
        Me.txt_emplac1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_emplac1.CustomInputTypeString = Nothing
        Me.txt_emplac1.DisabledBackColor = System.Drawing.Color.White
        Me.txt_emplac1.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_emplac1.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_emplac1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphanumeric
        Me.txt_emplac1.IsValidated = False
        Me.txt_emplac1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_emplac1.Location = New System.Drawing.Point(116, 222)
        Me.txt_emplac1.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_emplac1.MandatoryField = False
        Me.txt_emplac1.MaxLength = 5
        Me.txt_emplac1.Name = "txt_emplac1"
        Me.txt_emplac1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_emplac1.RegularExpression = Nothing
        Me.txt_emplac1.RegularExpressionErrorMessage = Nothing
        Me.txt_emplac1.ShowMessage = True
        Me.txt_emplac1.Size = New System.Drawing.Size(93, 22)
        Me.txt_emplac1.TabIndex = 11
        Me.txt_emplac1.Text = "12"
        Me.txt_emplac1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_emplrcontr
        '
        Me.lbl_emplrcontr.AutoSize = True
    End Sub

End Class
