Partial Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EmployeeMaster))
        '
        'lbl_emplrcontr
        '
        lbl_emplrcontr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_emplrcontr.ForeColor = System.Drawing.Color.Black
        Me.lbl_emplrcontr.Location = New System.Drawing.Point(6, 200)
        Me.lbl_emplrcontr.Name = "lbl_emplrcontr"
        Me.lbl_emplrcontr.Size = New System.Drawing.Size(95, 14)
        Me.lbl_emplrcontr.TabIndex = 200
        Me.lbl_emplrcontr.Text = "Employer Contr."
        '
        'lbl_emplcontr
        '
        lbl_emplcontr.AutoSize = True
        lbl_emplcontr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_emplcontr.ForeColor = System.Drawing.Color.Black
        Me.lbl_emplcontr.Location = New System.Drawing.Point(6, 224)
        Me.lbl_emplcontr.Name = "lbl_emplcontr"
        Me.lbl_emplcontr.Size = New System.Drawing.Size(98, 14)
        Me.lbl_emplcontr.TabIndex = 199
        Me.lbl_emplcontr.Text = "Employee Contr."
        '
        'txt_emplrwages
        '
        Me.txt_emplrwages.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_emplrwages.CustomInputTypeString = Nothing
        Me.txt_emplrwages.DisabledBackColor = System.Drawing.Color.White
        Me.txt_emplrwages.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_emplrwages.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_emplrwages.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Numeric
        Me.txt_emplrwages.IsValidated = False
        Me.txt_emplrwages.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_emplrwages.Location = New System.Drawing.Point(116, 174)
        Me.txt_emplrwages.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_emplrwages.MandatoryField = False
        Me.txt_emplrwages.MaxLength = 8
        Me.txt_emplrwages.Name = "txt_emplrwages"
        Me.txt_emplrwages.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.No
        Me.txt_emplrwages.RegularExpression = Nothing
        Me.txt_emplrwages.RegularExpressionErrorMessage = Nothing
        Me.txt_emplrwages.ShowMessage = True
        Me.txt_emplrwages.Size = New System.Drawing.Size(93, 22)
        Me.txt_emplrwages.TabIndex = 9
        Me.txt_emplrwages.Text = "15000"
        Me.txt_emplrwages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_emplwages
        '
        Me.txt_emplwages.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_emplwages.CustomInputTypeString = Nothing
        Me.txt_emplwages.DisabledBackColor = System.Drawing.Color.White
        Me.txt_emplwages.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_emplwages.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_emplwages.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Numeric
        Me.txt_emplwages.IsValidated = False
        Me.txt_emplwages.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_emplwages.Location = New System.Drawing.Point(116, 151)
        Me.txt_emplwages.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_emplwages.MandatoryField = False
        Me.txt_emplwages.MaxLength = 8
        Me.txt_emplwages.Name = "txt_emplwages"
        Me.txt_emplwages.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.No
        Me.txt_emplwages.RegularExpression = Nothing
        Me.txt_emplwages.RegularExpressionErrorMessage = Nothing
        Me.txt_emplwages.ShowMessage = True
        Me.txt_emplwages.Size = New System.Drawing.Size(93, 22)
        Me.txt_emplwages.TabIndex = 8
        Me.txt_emplwages.Text = "15000"
        Me.txt_emplwages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label78
        '
        Label78.AutoSize = True
        Label78.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(6, 176)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(98, 14)
        Me.Label78.TabIndex = 198
        Me.Label78.Text = "Employer Wages"
        '
        'lbl_emplwages
        '
        lbl_emplwages.AutoSize = True
        lbl_emplwages.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_emplwages.ForeColor = System.Drawing.Color.Black
        Me.lbl_emplwages.Location = New System.Drawing.Point(6, 153)
        Me.lbl_emplwages.Name = "lbl_emplwages"
        Me.lbl_emplwages.Size = New System.Drawing.Size(101, 14)
        Me.lbl_emplwages.TabIndex = 197
        Me.lbl_emplwages.Text = "Employee Wages"
        '
        'tb_PfKycDocs
        '
        Me.tb_PfKycDocs.Controls.Add(Me.btn_RemoveDoc)
        Me.tb_PfKycDocs.Controls.Add(Me.btn_SaveEmpDoc)
        Me.tb_PfKycDocs.Controls.Add(Me.btn_LoadDoc)
        Me.tb_PfKycDocs.Controls.Add(Me.Panel1)
        Me.tb_PfKycDocs.Controls.Add(Me.dtp_DocExpire)
        Me.tb_PfKycDocs.Controls.Add(Me.Label93)
        Me.tb_PfKycDocs.Controls.Add(Me.Label92)
        Me.tb_PfKycDocs.Controls.Add(Me.Label87)
        Me.tb_PfKycDocs.Controls.Add(Me.ddl_DocType)
        Me.tb_PfKycDocs.Controls.Add(Me.txt_DocNo)
        Me.tb_PfKycDocs.Controls.Add(Me.txt_NameOnDoc)
        Me.tb_PfKycDocs.Controls.Add(Me.GroupBox7)
        Me.tb_PfKycDocs.Location = New System.Drawing.Point(4, 22)
        Me.tb_PfKycDocs.Name = "tb_PfKycDocs"
        Me.tb_PfKycDocs.Size = New System.Drawing.Size(948, 476)
        Me.tb_PfKycDocs.TabIndex = 10
        Me.tb_PfKycDocs.Text = "PF KYC Doc"
        Me.tb_PfKycDocs.UseVisualStyleBackColor = True
        '
        'btn_RemoveDoc
        '
        Me.btn_RemoveDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_RemoveDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_RemoveDoc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_RemoveDoc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_RemoveDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_RemoveDoc.ForeColor = System.Drawing.Color.White
        Me.btn_RemoveDoc.Image = My.Resources.Resources.delete
        Me.btn_RemoveDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_RemoveDoc.Location = New System.Drawing.Point(675, 174)
        Me.btn_RemoveDoc.Name = "btn_RemoveDoc"
        Me.btn_RemoveDoc.Size = New System.Drawing.Size(109, 30)
        Me.btn_RemoveDoc.TabIndex = 13
        Me.btn_RemoveDoc.Text = "&Delete Image"
        Me.btn_RemoveDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_RemoveDoc.UseVisualStyleBackColor = False
        '
        'btn_SaveEmpDoc
        '
        Me.btn_SaveEmpDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SaveEmpDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SaveEmpDoc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SaveEmpDoc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_SaveEmpDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveEmpDoc.ForeColor = System.Drawing.Color.White
        Me.btn_SaveEmpDoc.Image = My.Resources.Resources.Save_icon
        Me.btn_SaveEmpDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SaveEmpDoc.Location = New System.Drawing.Point(783, 174)
        Me.btn_SaveEmpDoc.Name = "btn_SaveEmpDoc"
        Me.btn_SaveEmpDoc.Size = New System.Drawing.Size(81, 30)
        Me.btn_SaveEmpDoc.TabIndex = 12
        Me.btn_SaveEmpDoc.Text = "&Save"
        Me.btn_SaveEmpDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_SaveEmpDoc.UseVisualStyleBackColor = False
        '
        'btn_LoadDoc
        '
        Me.btn_LoadDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_LoadDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_LoadDoc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_LoadDoc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_LoadDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_LoadDoc.ForeColor = System.Drawing.Color.White
        Me.btn_LoadDoc.Image = My.Resources.Resources.import
        Me.btn_LoadDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_LoadDoc.Location = New System.Drawing.Point(567, 174)
        Me.btn_LoadDoc.Name = "btn_LoadDoc"
        Me.btn_LoadDoc.Size = New System.Drawing.Size(109, 30)
        Me.btn_LoadDoc.TabIndex = 11
        Me.btn_LoadDoc.Text = "&Load Image"
        Me.btn_LoadDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_LoadDoc.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.pic_LoadDoc)
        Me.Panel1.Location = New System.Drawing.Point(84, 207)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(780, 259)
        Me.Panel1.TabIndex = 1
        '
        'pic_LoadDoc
        '
        Me.pic_LoadDoc.BackColor = System.Drawing.Color.White
        Me.pic_LoadDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic_LoadDoc.Location = New System.Drawing.Point(0, 0)
        Me.pic_LoadDoc.Name = "pic_LoadDoc"
        Me.pic_LoadDoc.Size = New System.Drawing.Size(778, 257)
        Me.pic_LoadDoc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_LoadDoc.TabIndex = 25
        Me.pic_LoadDoc.TabStop = False
        '
        'dtp_DocExpire
        '
        Me.dtp_DocExpire.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_DocExpire.CalendarFont = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dtp_DocExpire.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DocExpire.Enabled = False
        Me.dtp_DocExpire.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.dtp_DocExpire.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DocExpire.Location = New System.Drawing.Point(215, 86)
        Me.dtp_DocExpire.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_DocExpire.Name = "dtp_DocExpire"
        Me.dtp_DocExpire.Size = New System.Drawing.Size(109, 22)
        Me.dtp_DocExpire.TabIndex = 4
        Me.dtp_DocExpire.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label93
        '
        Label93.AutoSize = True
        Label93.BackColor = System.Drawing.Color.Transparent
        Label93.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(83, 91)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(98, 14)
        Me.Label93.TabIndex = 52
        Me.Label93.Text = "Doc. Expiry Date"
        '
        'Label92
        '
        Label92.AutoSize = True
        Label92.BackColor = System.Drawing.Color.Transparent
        Label92.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.Location = New System.Drawing.Point(83, 67)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(117, 14)
        Me.Label92.TabIndex = 51
        Me.Label92.Text = "Name on Document"
        '
        'Label87
        '
        Label87.AutoSize = True
        Label87.BackColor = System.Drawing.Color.Transparent
        Label87.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Location = New System.Drawing.Point(509, 40)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(111, 14)
        Me.Label87.TabIndex = 50
        Me.Label87.Text = "Document Number"
        '
        'ddl_DocType
        '
        Me.ddl_DocType.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_DocType.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_DocType.BindedControl = CType(resources.GetObject("ddl_DocType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_DocType.BorderStyle = CustomComboBox.TipiBordi.Flat3D
        Me.ddl_DocType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_DocType.ColumnNum = 1
        Me.ddl_DocType.ColumnWidth = "121"
        Me.ddl_DocType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_DocType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_DocType.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_DocType.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_DocType.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_DocType.DisplayMember = "Text"
        Me.ddl_DocType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_DocType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_DocType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_DocType.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_DocType.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleDropDownList
        Me.ddl_DocType.DropDownWidth = 141
        Me.ddl_DocType.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ddl_DocType.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_DocType.GridLineHorizontal = False
        Me.ddl_DocType.GridLineVertical = False
        Me.ddl_DocType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_DocType.HighlightBorderOnMouseEvents = True
        Me.ddl_DocType.LoadingType = CustomComboBox.CaricamentoCombo.IDDescriptionCode
        Me.ddl_DocType.Location = New System.Drawing.Point(215, 35)
        Me.ddl_DocType.ManagingFastMouseMoving = True
        Me.ddl_DocType.ManagingFastMouseMovingInterval = 30
        Me.ddl_DocType.MaxLength = 100
        Me.ddl_DocType.Name = "ddl_DocType"
        Me.ddl_DocType.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_DocType.SelectedItem = Nothing
        Me.ddl_DocType.SelectedValue = Nothing
        Me.ddl_DocType.Size = New System.Drawing.Size(241, 23)
        Me.ddl_DocType.TabIndex = 0
        '
        'txt_DocNo
        '
        Me.txt_DocNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_DocNo.CustomInputTypeString = Nothing
        Me.txt_DocNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_DocNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_DocNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_DocNo.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txt_DocNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alfanumeric
        Me.txt_DocNo.IsValidated = False
        Me.txt_DocNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_DocNo.Location = New System.Drawing.Point(625, 35)
        Me.txt_DocNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_DocNo.MandatoryField = False
        Me.txt_DocNo.MaxLength = 100
        Me.txt_DocNo.Name = "txt_DocNo"
        Me.txt_DocNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.No
        Me.txt_DocNo.RegularExpression = Nothing
        Me.txt_DocNo.RegularExpressionErrorMessage = Nothing
        Me.txt_DocNo.ShowMessage = True
        Me.txt_DocNo.Size = New System.Drawing.Size(241, 22)
        Me.txt_DocNo.TabIndex = 1
        '
        'txt_NameOnDoc
        '
        Me.txt_NameOnDoc.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_NameOnDoc.CustomInputTypeString = Nothing
        Me.txt_NameOnDoc.DisabledBackColor = System.Drawing.Color.White
        Me.txt_NameOnDoc.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_NameOnDoc.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_NameOnDoc.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txt_NameOnDoc.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alfanumeric
        Me.txt_NameOnDoc.IsValidated = False
        Me.txt_NameOnDoc.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_NameOnDoc.Location = New System.Drawing.Point(215, 62)
        Me.txt_NameOnDoc.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_NameOnDoc.MandatoryField = False
        Me.txt_NameOnDoc.MaxLength = 100
        Me.txt_NameOnDoc.Name = "txt_NameOnDoc"
        Me.txt_NameOnDoc.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.No
        Me.txt_NameOnDoc.RegularExpression = Nothing
        Me.txt_NameOnDoc.RegularExpressionErrorMessage = Nothing
        Me.txt_NameOnDoc.ShowMessage = True
        Me.txt_NameOnDoc.Size = New System.Drawing.Size(241, 22)
        Me.txt_NameOnDoc.TabIndex = 2
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chk_Handicap)
        Me.GroupBox7.Controls.Add(Me.chk_IntlWrkr)
        Me.GroupBox7.Controls.Add(Me.ddl_HandicapCategry)
        Me.GroupBox7.Controls.Add(Me.Label95)
        Me.GroupBox7.Controls.Add(Me.ddl_EduQual_KYC)
        Me.GroupBox7.Controls.Add(Me.Label91)
        Me.GroupBox7.Controls.Add(Me.txt_IfscCode_KYC)
        Me.GroupBox7.Controls.Add(Me.Label89)
        Me.GroupBox7.Controls.Add(Me.Label90)
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox7.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(934, 154)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "PF UAN/KYC Document Details"
        '
        'chk_Handicap
        '
        Me.chk_Handicap.AutoSize = True
        Me.chk_Handicap.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chk_Handicap.ForeColor = System.Drawing.Color.Black
        Me.chk_Handicap.Location = New System.Drawing.Point(79, 106)
        Me.chk_Handicap.Name = "chk_Handicap"
        Me.chk_Handicap.Size = New System.Drawing.Size(138, 18)
        Me.chk_Handicap.TabIndex = 6
        Me.chk_Handicap.Text = "Physically Handicap ?"
        Me.chk_Handicap.UseVisualStyleBackColor = True
        '
        'chk_IntlWrkr
        '
        Me.chk_IntlWrkr.AutoSize = True
        Me.chk_IntlWrkr.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chk_IntlWrkr.ForeColor = System.Drawing.Color.Black
        Me.chk_IntlWrkr.Location = New System.Drawing.Point(79, 130)
        Me.chk_IntlWrkr.Name = "chk_IntlWrkr"
        Me.chk_IntlWrkr.Size = New System.Drawing.Size(149, 18)
        Me.chk_IntlWrkr.TabIndex = 8
        Me.chk_IntlWrkr.Text = "International Worker ?"
        Me.chk_IntlWrkr.UseVisualStyleBackColor = True
        '
        'ddl_HandicapCategry
        '
        Me.ddl_HandicapCategry.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_HandicapCategry.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_HandicapCategry.BindedControl = CType(resources.GetObject("ddl_HandicapCategry.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_HandicapCategry.BorderStyle = CustomComboBox.TipiBordi.Flat3D
        Me.ddl_HandicapCategry.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_HandicapCategry.ColumnNum = 1
        Me.ddl_HandicapCategry.ColumnWidth = "121"
        Me.ddl_HandicapCategry.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_HandicapCategry.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_HandicapCategry.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_HandicapCategry.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_HandicapCategry.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_HandicapCategry.DisplayMember = "Text"
        Me.ddl_HandicapCategry.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_HandicapCategry.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_HandicapCategry.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_HandicapCategry.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_HandicapCategry.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleDropDownList
        Me.ddl_HandicapCategry.DropDownWidth = 141
        Me.ddl_HandicapCategry.Enabled = False
        Me.ddl_HandicapCategry.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_HandicapCategry.GridLineHorizontal = False
        Me.ddl_HandicapCategry.GridLineVertical = False
        Me.ddl_HandicapCategry.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_HandicapCategry.HighlightBorderOnMouseEvents = True
        Me.ddl_HandicapCategry.LoadingType = CustomComboBox.CaricamentoCombo.IDDescriptionCode
        Me.ddl_HandicapCategry.Location = New System.Drawing.Point(618, 106)
        Me.ddl_HandicapCategry.ManagingFastMouseMoving = True
        Me.ddl_HandicapCategry.ManagingFastMouseMovingInterval = 30
        Me.ddl_HandicapCategry.MaxLength = 100
        Me.ddl_HandicapCategry.Name = "ddl_HandicapCategry"
        Me.ddl_HandicapCategry.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_HandicapCategry.SelectedItem = Nothing
        Me.ddl_HandicapCategry.SelectedValue = Nothing
        Me.ddl_HandicapCategry.Size = New System.Drawing.Size(241, 23)
        Me.ddl_HandicapCategry.TabIndex = 7
        '
        'Label95
        '
        Label95.AutoSize = True
        Label95.BackColor = System.Drawing.Color.Transparent
        Label95.ForeColor = System.Drawing.Color.Black
        Me.Label95.Location = New System.Drawing.Point(501, 107)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(109, 14)
        Me.Label95.TabIndex = 87
        Me.Label95.Text = "Handicap Category"
        '
        'ddl_EduQual_KYC
        '
        Me.ddl_EduQual_KYC.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_EduQual_KYC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_EduQual_KYC.BindedControl = CType(resources.GetObject("ddl_EduQual_KYC.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_EduQual_KYC.BorderStyle = CustomComboBox.TipiBordi.Flat3D
        Me.ddl_EduQual_KYC.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_EduQual_KYC.ColumnNum = 1
        Me.ddl_EduQual_KYC.ColumnWidth = "121"
        Me.ddl_EduQual_KYC.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_EduQual_KYC.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_EduQual_KYC.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_EduQual_KYC.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_EduQual_KYC.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_EduQual_KYC.DisplayMember = "Text"
        Me.ddl_EduQual_KYC.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_EduQual_KYC.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_EduQual_KYC.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_EduQual_KYC.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_EduQual_KYC.DropDownStyle = CustomComboBox.CustomDropDownStyle.SimpleDropDownList
        Me.ddl_EduQual_KYC.DropDownWidth = 141
        Me.ddl_EduQual_KYC.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_EduQual_KYC.GridLineHorizontal = False
        Me.ddl_EduQual_KYC.GridLineVertical = False
        Me.ddl_EduQual_KYC.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_EduQual_KYC.HighlightBorderOnMouseEvents = True
        Me.ddl_EduQual_KYC.LoadingType = CustomComboBox.CaricamentoCombo.IDDescriptionCode
        Me.ddl_EduQual_KYC.Location = New System.Drawing.Point(618, 79)
        Me.ddl_EduQual_KYC.ManagingFastMouseMoving = True
        Me.ddl_EduQual_KYC.ManagingFastMouseMovingInterval = 30
        Me.ddl_EduQual_KYC.MaxLength = 100
        Me.ddl_EduQual_KYC.Name = "ddl_EduQual_KYC"
        Me.ddl_EduQual_KYC.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_EduQual_KYC.SelectedItem = Nothing
        Me.ddl_EduQual_KYC.SelectedValue = Nothing
        Me.ddl_EduQual_KYC.Size = New System.Drawing.Size(241, 23)
        Me.ddl_EduQual_KYC.TabIndex = 5
        '
        'Label91
        '
        Label91.AutoSize = True
        Label91.BackColor = System.Drawing.Color.Transparent
        Label91.ForeColor = System.Drawing.Color.Black
        Me.Label91.Location = New System.Drawing.Point(502, 84)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(101, 14)
        Me.Label91.TabIndex = 86
        Me.Label91.Text = "Educational Qual."
        '
        'txt_IfscCode_KYC
        '
        Me.txt_IfscCode_KYC.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_IfscCode_KYC.CustomInputTypeString = Nothing
        Me.txt_IfscCode_KYC.DisabledBackColor = System.Drawing.Color.White
        Me.txt_IfscCode_KYC.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_IfscCode_KYC.Enabled = False
        Me.txt_IfscCode_KYC.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_IfscCode_KYC.ForeColor = System.Drawing.Color.Black
        Me.txt_IfscCode_KYC.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alfanumeric
        Me.txt_IfscCode_KYC.IsValidated = False
        Me.txt_IfscCode_KYC.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_IfscCode_KYC.Location = New System.Drawing.Point(618, 52)
        Me.txt_IfscCode_KYC.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_IfscCode_KYC.MandatoryField = False
        Me.txt_IfscCode_KYC.MaxLength = 30
        Me.txt_IfscCode_KYC.Name = "txt_IfscCode_KYC"
        Me.txt_IfscCode_KYC.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.No
        Me.txt_IfscCode_KYC.RegularExpression = Nothing
        Me.txt_IfscCode_KYC.RegularExpressionErrorMessage = Nothing
        Me.txt_IfscCode_KYC.ShowMessage = True
        Me.txt_IfscCode_KYC.Size = New System.Drawing.Size(241, 22)
        Me.txt_IfscCode_KYC.TabIndex = 3
        '
        'Label89
        '
        Label89.AutoSize = True
        Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Location = New System.Drawing.Point(502, 60)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(63, 14)
        Me.Label89.TabIndex = 85
        Me.Label89.Text = "IFSC Code"
        '
        'Label90
        '
        Label90.AutoSize = True
        Label90.BackColor = System.Drawing.Color.Transparent
        Label90.ForeColor = System.Drawing.Color.Black
        Me.Label90.Location = New System.Drawing.Point(76, 33)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(96, 14)
        Me.Label90.TabIndex = 39
        Me.Label90.Text = "Document Type"
        '
        'MyReport_New1
        '
        Me.MyReport_New1.DataSetName = "MyReport_New"
        Me.MyReport_New1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'frm_EmployeeMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(959, 534)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.tc_EmpDetails)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frm_EmployeeMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Master"
        Me.tb_EmpDtl.ResumeLayout(False)
        Me.Pnl_BasicInfo.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Pnl_AddressInfo.ResumeLayout(False)
        Me.Pnl_AddressInfo.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tb_QualificationNExperience.ResumeLayout(False)
        Me.Grp_Experience.ResumeLayout(False)
        CType(Me.dgv_Experience, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp_Qualification.ResumeLayout(False)
        CType(Me.dgv_Qualification, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_Personal_Info.ResumeLayout(False)
        Me.Tb_Personal_Info.PerformLayout()
        Me.FlowLayoutPanelMenu4.ResumeLayout(False)
        Me.pnl_GroupDtl.ResumeLayout(False)
        Me.pnl_GroupDtl.PerformLayout()
        Me.pnl_Date.ResumeLayout(False)
        Me.pnl_Date.PerformLayout()
        CType(Me.pic_EmpImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tc_EmpDetails.ResumeLayout(False)
        Me.tb_AlwDed.ResumeLayout(False)
        Me.Grp_Deduction.ResumeLayout(False)
        CType(Me.dgv_Deduction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp_Earning.ResumeLayout(False)
        Me.Grp_Earning.PerformLayout()
        CType(Me.dgv_Earning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tb_Leave.ResumeLayout(False)
        Me.Grp_LeaveAssign.ResumeLayout(False)
        Me.Grp_LeaveAssign.PerformLayout()
        CType(Me.dgv_LeaveCalender, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripLeave.ResumeLayout(False)
        Me.Grp_LeaveDetails.ResumeLayout(False)
        Me.Grp_LeaveDetails.PerformLayout()
        CType(Me.dgv_LeaveDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tb_Shift.ResumeLayout(False)
        Me.tb_Shift.PerformLayout()
        Me.Grp_ShiftDtl.ResumeLayout(False)
        Me.Grp_ShiftDtl.PerformLayout()
        CType(Me.dgv_ShiftCalender, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripShift.ResumeLayout(False)
        Me.tb_Communication.ResumeLayout(False)
        Me.tb_Pf_Esic.ResumeLayout(False)
        Me.Grp_PTConfig.ResumeLayout(False)
        Me.Grp_PTConfig.PerformLayout()
        Me.Grp_OtConfig.ResumeLayout(False)
        Me.Grp_OtConfig.PerformLayout()
        Me.Grp_daysForOt.ResumeLayout(False)
        Me.Grp_daysForOt.PerformLayout()
        Me.Grp_Bonus.ResumeLayout(False)
        Me.Grp_Bonus.PerformLayout()
        Me.Grp_Esic.ResumeLayout(False)
        Me.Grp_Esic.PerformLayout()
        Me.Grp_pfconfig.ResumeLayout(False)
        Me.Grp_pfconfig.PerformLayout()
        Me.tb_PfKycDocs.ResumeLayout(False)
        Me.tb_PfKycDocs.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.pic_LoadDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.MyReport_New1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
