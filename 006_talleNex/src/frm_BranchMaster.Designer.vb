<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BranchMaster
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
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.ddl_State = New CustomComboBox()
        Me.ddl_City = New CustomComboBox()
        Me.ddl_Country = New CustomComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_email = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_MobileNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_PhoneNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.LabelRemarks = New System.Windows.Forms.Label()
        Me.txt_Remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txt_Pincode = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Add2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Add1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt_Branch = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_padChar = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_NumericWidth = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_StartingNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Prefix = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Suffix = New CustomTextBox.CustomTextBox(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grp_EmpCode = New System.Windows.Forms.GroupBox()
        Me.chk_AutoEmpCode = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ddl_PF = New CustomComboBox()
        Me.ddl_ESI = New CustomComboBox()
        Me.txt_PfNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_EsiNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_PfOffice = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_EsiOffice = New CustomTextBox.CustomTextBox(Me.components)
        Me.dtp_PfStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_EsiStartDate = New System.Windows.Forms.DateTimePicker()
        Me.pnlPfConfig = New System.Windows.Forms.Panel()
        Me.pnlEsicConfig = New System.Windows.Forms.Panel()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_EmpCode.SuspendLayout()
        Me.pnlPfConfig.SuspendLayout()
        Me.pnlEsicConfig.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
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
        Me.pnl_Header.Size = New System.Drawing.Size(804, 34)
        Me.pnl_Header.TabIndex = 4
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(108, 19)
        Me.lbl_Header.TabIndex = 53
        Me.lbl_Header.Text = "Branch Master"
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
        Me.btn_Exit.Location = New System.Drawing.Point(720, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(638, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'ddl_State
        '
        Me.ddl_State.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_State.ArrowColor = System.Drawing.Color.Black
        Me.ddl_State.BindedControl = Nothing
        Me.ddl_State.BorderStyle = CustomComboBox.TipiBordi.Singolo
        Me.ddl_State.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_State.ColumnNum = 1
        Me.ddl_State.ColumnWidth = "121"
        Me.ddl_State.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_State.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_State.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_State.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_State.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_State.DisplayMember = "Text"
        Me.ddl_State.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_State.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_State.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_State.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_State.DropDownStyle = CustomComboBox.CustomDropDownStyle.RoundCorner
        Me.ddl_State.DropDownWidth = 141
        Me.ddl_State.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_State.GridLineHorizontal = False
        Me.ddl_State.GridLineVertical = False
        Me.ddl_State.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_State.HighlightBorderOnMouseEvents = True
        Me.ddl_State.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_State.Location = New System.Drawing.Point(302, 86)
        Me.ddl_State.ManagingFastMouseMoving = True
        Me.ddl_State.ManagingFastMouseMovingInterval = 30
        Me.ddl_State.Name = "ddl_State"
        Me.ddl_State.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_State.SelectedItem = Nothing
        Me.ddl_State.SelectedValue = Nothing
        Me.ddl_State.Size = New System.Drawing.Size(183, 23)
        Me.ddl_State.TabIndex = 4
        '
        'ddl_City
        '
        Me.ddl_City.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_City.ArrowColor = System.Drawing.Color.Black
        Me.ddl_City.BindedControl = Nothing
        Me.ddl_City.BorderStyle = CustomComboBox.TipiBordi.Singolo
        Me.ddl_City.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_City.ColumnNum = 1
        Me.ddl_City.ColumnWidth = "121"
        Me.ddl_City.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_City.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_City.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_City.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_City.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_City.DisplayMember = "Text"
        Me.ddl_City.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_City.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_City.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_City.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_City.DropDownStyle = CustomComboBox.CustomDropDownStyle.RoundCorner
        Me.ddl_City.DropDownWidth = 141
        Me.ddl_City.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_City.GridLineHorizontal = False
        Me.ddl_City.GridLineVertical = False
        Me.ddl_City.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_City.HighlightBorderOnMouseEvents = True
        Me.ddl_City.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_City.Location = New System.Drawing.Point(68, 117)
        Me.ddl_City.ManagingFastMouseMoving = True
        Me.ddl_City.ManagingFastMouseMovingInterval = 30
        Me.ddl_City.Name = "ddl_City"
        Me.ddl_City.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_City.SelectedItem = Nothing
        Me.ddl_City.SelectedValue = Nothing
        Me.ddl_City.Size = New System.Drawing.Size(174, 23)
        Me.ddl_City.TabIndex = 5
        '
        'ddl_Country
        '
        Me.ddl_Country.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Country.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Country.BindedControl = Nothing
        Me.ddl_Country.BorderStyle = CustomComboBox.TipiBordi.Singolo
        Me.ddl_Country.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Country.ColumnNum = 1
        Me.ddl_Country.ColumnWidth = "121"
        Me.ddl_Country.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Country.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_Country.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_Country.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_Country.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_Country.DisplayMember = "Text"
        Me.ddl_Country.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_Country.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_Country.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_Country.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_Country.DropDownStyle = CustomComboBox.CustomDropDownStyle.RoundCorner
        Me.ddl_Country.DropDownWidth = 141
        Me.ddl_Country.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Country.GridLineHorizontal = False
        Me.ddl_Country.GridLineVertical = False
        Me.ddl_Country.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Country.HighlightBorderOnMouseEvents = True
        Me.ddl_Country.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_Country.Location = New System.Drawing.Point(68, 88)
        Me.ddl_Country.ManagingFastMouseMoving = True
        Me.ddl_Country.ManagingFastMouseMovingInterval = 30
        Me.ddl_Country.Name = "ddl_Country"
        Me.ddl_Country.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Country.SelectedItem = Nothing
        Me.ddl_Country.SelectedValue = Nothing
        Me.ddl_Country.Size = New System.Drawing.Size(174, 23)
        Me.ddl_Country.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(250, 150)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 14)
        Me.Label10.TabIndex = 59
        Me.Label10.Text = "Email"
        '
        'txt_email
        '
        Me.txt_email.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_email.CustomInputTypeString = Nothing
        Me.txt_email.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_email.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_email.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_email.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_EMAIL
        Me.txt_email.IsValidated = False
        Me.txt_email.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_email.Location = New System.Drawing.Point(302, 146)
        Me.txt_email.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_email.MandatoryField = False
        Me.txt_email.MaxLength = 100
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_email.RegularExpression = Nothing
        Me.txt_email.RegularExpressionErrorMessage = Nothing
        Me.txt_email.ShowMessage = True
        Me.txt_email.Size = New System.Drawing.Size(183, 22)
        Me.txt_email.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 173)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 14)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Mobile"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 149)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 14)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Phone"
        '
        'txt_MobileNo
        '
        Me.txt_MobileNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_MobileNo.CustomInputTypeString = Nothing
        Me.txt_MobileNo.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_MobileNo.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_MobileNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_MobileNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ALNUM
        Me.txt_MobileNo.IsValidated = False
        Me.txt_MobileNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_MobileNo.Location = New System.Drawing.Point(68, 169)
        Me.txt_MobileNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_MobileNo.MandatoryField = False
        Me.txt_MobileNo.MaxLength = 50
        Me.txt_MobileNo.Name = "txt_MobileNo"
        Me.txt_MobileNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_MobileNo.RegularExpression = Nothing
        Me.txt_MobileNo.RegularExpressionErrorMessage = Nothing
        Me.txt_MobileNo.ShowMessage = True
        Me.txt_MobileNo.Size = New System.Drawing.Size(174, 22)
        Me.txt_MobileNo.TabIndex = 9
        '
        'txt_PhoneNo
        '
        Me.txt_PhoneNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_PhoneNo.CustomInputTypeString = Nothing
        Me.txt_PhoneNo.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_PhoneNo.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_PhoneNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PhoneNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ALNUM
        Me.txt_PhoneNo.IsValidated = False
        Me.txt_PhoneNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PhoneNo.Location = New System.Drawing.Point(68, 144)
        Me.txt_PhoneNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PhoneNo.MandatoryField = False
        Me.txt_PhoneNo.MaxLength = 50
        Me.txt_PhoneNo.Name = "txt_PhoneNo"
        Me.txt_PhoneNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_PhoneNo.RegularExpression = Nothing
        Me.txt_PhoneNo.RegularExpressionErrorMessage = Nothing
        Me.txt_PhoneNo.ShowMessage = True
        Me.txt_PhoneNo.Size = New System.Drawing.Size(174, 22)
        Me.txt_PhoneNo.TabIndex = 7
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.Location = New System.Drawing.Point(3, 197)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(52, 14)
        Me.LabelRemarks.TabIndex = 53
        Me.LabelRemarks.Text = "Remarks"
        '
        'txt_Remarks
        '
        Me.txt_Remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_Remarks.CustomInputTypeString = Nothing
        Me.txt_Remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_EMAIL
        Me.txt_Remarks.IsValidated = False
        Me.txt_Remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.Location = New System.Drawing.Point(68, 194)
        Me.txt_Remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Remarks.MandatoryField = False
        Me.txt_Remarks.MaxLength = 200
        Me.txt_Remarks.Name = "txt_Remarks"
        Me.txt_Remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_Remarks.RegularExpression = Nothing
        Me.txt_Remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_Remarks.ShowMessage = True
        Me.txt_Remarks.Size = New System.Drawing.Size(417, 22)
        Me.txt_Remarks.TabIndex = 11
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(246, 124)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(50, 14)
        Me.Label35.TabIndex = 52
        Me.Label35.Text = "Pincode"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(4, 124)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(27, 14)
        Me.Label34.TabIndex = 51
        Me.Label34.Text = "City"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(246, 89)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(37, 14)
        Me.Label33.TabIndex = 50
        Me.Label33.Text = "State"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(3, 89)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(50, 14)
        Me.Label32.TabIndex = 49
        Me.Label32.Text = "Country"
        '
        'txt_Pincode
        '
        Me.txt_Pincode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_Pincode.CustomInputTypeString = Nothing
        Me.txt_Pincode.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Pincode.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Pincode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Pincode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_NUMERIC
        Me.txt_Pincode.IsValidated = False
        Me.txt_Pincode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Pincode.Location = New System.Drawing.Point(302, 116)
        Me.txt_Pincode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Pincode.MandatoryField = False
        Me.txt_Pincode.MaxLength = 10
        Me.txt_Pincode.Name = "txt_Pincode"
        Me.txt_Pincode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_Pincode.RegularExpression = Nothing
        Me.txt_Pincode.RegularExpressionErrorMessage = Nothing
        Me.txt_Pincode.ShowMessage = True
        Me.txt_Pincode.Size = New System.Drawing.Size(183, 22)
        Me.txt_Pincode.TabIndex = 6
        '
        'txt_Add2
        '
        Me.txt_Add2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_Add2.CustomInputTypeString = Nothing
        Me.txt_Add2.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Add2.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Add2.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Add2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_EMAIL
        Me.txt_Add2.IsValidated = False
        Me.txt_Add2.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Add2.Location = New System.Drawing.Point(70, 60)
        Me.txt_Add2.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Add2.MandatoryField = False
        Me.txt_Add2.MaxLength = 100
        Me.txt_Add2.Name = "txt_Add2"
        Me.txt_Add2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_Add2.RegularExpression = Nothing
        Me.txt_Add2.RegularExpressionErrorMessage = Nothing
        Me.txt_Add2.ShowMessage = True
        Me.txt_Add2.Size = New System.Drawing.Size(417, 22)
        Me.txt_Add2.TabIndex = 2
        '
        'txt_Add1
        '
        Me.txt_Add1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_Add1.CustomInputTypeString = Nothing
        Me.txt_Add1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Add1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Add1.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Add1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_EMAIL
        Me.txt_Add1.IsValidated = False
        Me.txt_Add1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Add1.Location = New System.Drawing.Point(70, 35)
        Me.txt_Add1.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Add1.MandatoryField = False
        Me.txt_Add1.MaxLength = 100
        Me.txt_Add1.Name = "txt_Add1"
        Me.txt_Add1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_Add1.RegularExpression = Nothing
        Me.txt_Add1.RegularExpressionErrorMessage = Nothing
        Me.txt_Add1.ShowMessage = True
        Me.txt_Add1.Size = New System.Drawing.Size(417, 22)
        Me.txt_Add1.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 38)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(50, 14)
        Me.Label31.TabIndex = 48
        Me.Label31.Text = "Address"
        '
        'txt_Branch
        '
        Me.txt_Branch.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_Branch.CustomInputTypeString = Nothing
        Me.txt_Branch.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Branch.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Branch.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Branch.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_EMAIL
        Me.txt_Branch.IsValidated = False
        Me.txt_Branch.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Branch.Location = New System.Drawing.Point(70, 10)
        Me.txt_Branch.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Branch.MandatoryField = False
        Me.txt_Branch.MaxLength = 100
        Me.txt_Branch.Name = "txt_Branch"
        Me.txt_Branch.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_Branch.RegularExpression = Nothing
        Me.txt_Branch.RegularExpressionErrorMessage = Nothing
        Me.txt_Branch.ShowMessage = True
        Me.txt_Branch.Size = New System.Drawing.Size(241, 22)
        Me.txt_Branch.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(607, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 14)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Padding Character"
        '
        'txt_padChar
        '
        Me.txt_padChar.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_padChar.CustomInputTypeString = Nothing
        Me.txt_padChar.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_padChar.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_padChar.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_padChar.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_EMAIL
        Me.txt_padChar.IsValidated = False
        Me.txt_padChar.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_padChar.Location = New System.Drawing.Point(723, 33)
        Me.txt_padChar.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_padChar.MandatoryField = False
        Me.txt_padChar.MaxLength = 1
        Me.txt_padChar.Name = "txt_padChar"
        Me.txt_padChar.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_padChar.RegularExpression = Nothing
        Me.txt_padChar.RegularExpressionErrorMessage = Nothing
        Me.txt_padChar.ShowMessage = True
        Me.txt_padChar.Size = New System.Drawing.Size(30, 22)
        Me.txt_padChar.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(441, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 14)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Numeric Width"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(70, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 14)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "Starting Number"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(221, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 14)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Suffix Text"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 14)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Prefix Text"
        '
        'txt_NumericWidth
        '
        Me.txt_NumericWidth.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_NumericWidth.CustomInputTypeString = Nothing
        Me.txt_NumericWidth.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_NumericWidth.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_NumericWidth.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_NumericWidth.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_NUMERIC
        Me.txt_NumericWidth.IsValidated = False
        Me.txt_NumericWidth.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_NumericWidth.Location = New System.Drawing.Point(535, 33)
        Me.txt_NumericWidth.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_NumericWidth.MandatoryField = False
        Me.txt_NumericWidth.MaxLength = 1
        Me.txt_NumericWidth.Name = "txt_NumericWidth"
        Me.txt_NumericWidth.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_NumericWidth.RegularExpression = Nothing
        Me.txt_NumericWidth.RegularExpressionErrorMessage = Nothing
        Me.txt_NumericWidth.ShowMessage = True
        Me.txt_NumericWidth.Size = New System.Drawing.Size(30, 22)
        Me.txt_NumericWidth.TabIndex = 4
        '
        'txt_StartingNo
        '
        Me.txt_StartingNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_StartingNo.CustomInputTypeString = Nothing
        Me.txt_StartingNo.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_StartingNo.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_StartingNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_StartingNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_NUMERIC
        Me.txt_StartingNo.IsValidated = False
        Me.txt_StartingNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_StartingNo.Location = New System.Drawing.Point(164, 117)
        Me.txt_StartingNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_StartingNo.MandatoryField = False
        Me.txt_StartingNo.MaxLength = 5
        Me.txt_StartingNo.Name = "txt_StartingNo"
        Me.txt_StartingNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_StartingNo.RegularExpression = Nothing
        Me.txt_StartingNo.RegularExpressionErrorMessage = Nothing
        Me.txt_StartingNo.ShowMessage = True
        Me.txt_StartingNo.Size = New System.Drawing.Size(12, 22)
        Me.txt_StartingNo.TabIndex = 3
        Me.txt_StartingNo.Visible = False
        '
        'txt_Prefix
        '
        Me.txt_Prefix.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_Prefix.CustomInputTypeString = Nothing
        Me.txt_Prefix.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Prefix.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Prefix.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Prefix.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_EMAIL
        Me.txt_Prefix.IsValidated = False
        Me.txt_Prefix.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Prefix.Location = New System.Drawing.Point(80, 32)
        Me.txt_Prefix.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Prefix.MandatoryField = False
        Me.txt_Prefix.MaxLength = 10
        Me.txt_Prefix.Name = "txt_Prefix"
        Me.txt_Prefix.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_Prefix.RegularExpression = Nothing
        Me.txt_Prefix.RegularExpressionErrorMessage = Nothing
        Me.txt_Prefix.ShowMessage = True
        Me.txt_Prefix.Size = New System.Drawing.Size(73, 22)
        Me.txt_Prefix.TabIndex = 1
        '
        'txt_Suffix
        '
        Me.txt_Suffix.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_Suffix.CustomInputTypeString = Nothing
        Me.txt_Suffix.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Suffix.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Suffix.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Suffix.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_EMAIL
        Me.txt_Suffix.IsValidated = False
        Me.txt_Suffix.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Suffix.Location = New System.Drawing.Point(294, 32)
        Me.txt_Suffix.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Suffix.MandatoryField = False
        Me.txt_Suffix.MaxLength = 10
        Me.txt_Suffix.Name = "txt_Suffix"
        Me.txt_Suffix.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_Suffix.RegularExpression = Nothing
        Me.txt_Suffix.RegularExpressionErrorMessage = Nothing
        Me.txt_Suffix.ShowMessage = True
        Me.txt_Suffix.Size = New System.Drawing.Size(69, 22)
        Me.txt_Suffix.TabIndex = 2
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(56, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 14)
        Me.Label11.TabIndex = 88
        Me.Label11.Text = "*"
        '
        'grp_EmpCode
        '
        Me.grp_EmpCode.Controls.Add(Me.chk_AutoEmpCode)
        Me.grp_EmpCode.Controls.Add(Me.Label6)
        Me.grp_EmpCode.Controls.Add(Me.Label4)
        Me.grp_EmpCode.Controls.Add(Me.Label3)
        Me.grp_EmpCode.Controls.Add(Me.Label5)
        Me.grp_EmpCode.Controls.Add(Me.txt_NumericWidth)
        Me.grp_EmpCode.Controls.Add(Me.txt_Suffix)
        Me.grp_EmpCode.Controls.Add(Me.Label2)
        Me.grp_EmpCode.Controls.Add(Me.txt_padChar)
        Me.grp_EmpCode.Controls.Add(Me.txt_StartingNo)
        Me.grp_EmpCode.Controls.Add(Me.txt_Prefix)
        Me.grp_EmpCode.Location = New System.Drawing.Point(1, 271)
        Me.grp_EmpCode.Name = "grp_EmpCode"
        Me.grp_EmpCode.Size = New System.Drawing.Size(802, 29)
        Me.grp_EmpCode.TabIndex = 3
        Me.grp_EmpCode.TabStop = False
        Me.grp_EmpCode.Text = "Automatic Employee Code Generation Required "
        '
        'chk_AutoEmpCode
        '
        Me.chk_AutoEmpCode.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_AutoEmpCode.BackColor = System.Drawing.Color.Yellow
        Me.chk_AutoEmpCode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_AutoEmpCode.FlatAppearance.BorderSize = 0
        Me.chk_AutoEmpCode.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_AutoEmpCode.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.chk_AutoEmpCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_AutoEmpCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AutoEmpCode.ForeColor = System.Drawing.Color.Black
        Me.chk_AutoEmpCode.Location = New System.Drawing.Point(272, 1)
        Me.chk_AutoEmpCode.Name = "chk_AutoEmpCode"
        Me.chk_AutoEmpCode.Size = New System.Drawing.Size(27, 23)
        Me.chk_AutoEmpCode.TabIndex = 89
        Me.chk_AutoEmpCode.Text = "+"
        Me.chk_AutoEmpCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_AutoEmpCode.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(2, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 14)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "PF Applicable"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(2, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 14)
        Me.Label12.TabIndex = 92
        Me.Label12.Text = "PF No"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(2, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 14)
        Me.Label13.TabIndex = 93
        Me.Label13.Text = "PF Start Date"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(2, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 14)
        Me.Label14.TabIndex = 94
        Me.Label14.Text = "PF Office"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(0, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 14)
        Me.Label15.TabIndex = 95
        Me.Label15.Text = "ESI Applicable"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(0, 37)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 14)
        Me.Label16.TabIndex = 96
        Me.Label16.Text = "ESI No"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(0, 61)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(86, 14)
        Me.Label17.TabIndex = 97
        Me.Label17.Text = "ESI Start Date"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(0, 88)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 14)
        Me.Label18.TabIndex = 98
        Me.Label18.Text = "ESI Office"
        '
        'ddl_PF
        '
        Me.ddl_PF.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PF.ArrowColor = System.Drawing.Color.Black
        Me.ddl_PF.BindedControl = Nothing
        Me.ddl_PF.BorderStyle = CustomComboBox.TipiBordi.Singolo
        Me.ddl_PF.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_PF.ColumnNum = 1
        Me.ddl_PF.ColumnWidth = "121"
        Me.ddl_PF.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PF.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_PF.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_PF.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_PF.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_PF.DisplayMember = "Text"
        Me.ddl_PF.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_PF.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_PF.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_PF.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_PF.DropDownStyle = CustomComboBox.CustomDropDownStyle.ListDefault
        Me.ddl_PF.DropDownWidth = 141
        Me.ddl_PF.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_PF.GridLineHorizontal = False
        Me.ddl_PF.GridLineVertical = False
        Me.ddl_PF.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_PF.HighlightBorderOnMouseEvents = True
        Me.ddl_PF.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_PF.Location = New System.Drawing.Point(89, 9)
        Me.ddl_PF.ManagingFastMouseMoving = True
        Me.ddl_PF.ManagingFastMouseMovingInterval = 30
        Me.ddl_PF.Name = "ddl_PF"
        Me.ddl_PF.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_PF.SelectedItem = Nothing
        Me.ddl_PF.SelectedValue = Nothing
        Me.ddl_PF.Size = New System.Drawing.Size(72, 23)
        Me.ddl_PF.TabIndex = 0
        '
        'ddl_ESI
        '
        Me.ddl_ESI.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ESI.ArrowColor = System.Drawing.Color.Black
        Me.ddl_ESI.BindedControl = Nothing
        Me.ddl_ESI.BorderStyle = CustomComboBox.TipiBordi.Singolo
        Me.ddl_ESI.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_ESI.ColumnNum = 1
        Me.ddl_ESI.ColumnWidth = "121"
        Me.ddl_ESI.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ESI.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_ESI.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_ESI.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_ESI.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_ESI.DisplayMember = "Text"
        Me.ddl_ESI.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_ESI.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_ESI.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_ESI.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_ESI.DropDownStyle = CustomComboBox.CustomDropDownStyle.ListDefault
        Me.ddl_ESI.DropDownWidth = 141
        Me.ddl_ESI.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ESI.GridLineHorizontal = False
        Me.ddl_ESI.GridLineVertical = False
        Me.ddl_ESI.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ESI.HighlightBorderOnMouseEvents = True
        Me.ddl_ESI.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_ESI.Location = New System.Drawing.Point(88, 7)
        Me.ddl_ESI.ManagingFastMouseMoving = True
        Me.ddl_ESI.ManagingFastMouseMovingInterval = 30
        Me.ddl_ESI.Name = "ddl_ESI"
        Me.ddl_ESI.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ESI.SelectedItem = Nothing
        Me.ddl_ESI.SelectedValue = Nothing
        Me.ddl_ESI.Size = New System.Drawing.Size(70, 23)
        Me.ddl_ESI.TabIndex = 0
        '
        'txt_PfNo
        '
        Me.txt_PfNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_PfNo.CustomInputTypeString = Nothing
        Me.txt_PfNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_PfNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_PfNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PfNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_EMAIL
        Me.txt_PfNo.IsValidated = False
        Me.txt_PfNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PfNo.Location = New System.Drawing.Point(87, 34)
        Me.txt_PfNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PfNo.MandatoryField = False
        Me.txt_PfNo.MaxLength = 25
        Me.txt_PfNo.Name = "txt_PfNo"
        Me.txt_PfNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_PfNo.RegularExpression = Nothing
        Me.txt_PfNo.RegularExpressionErrorMessage = Nothing
        Me.txt_PfNo.ShowMessage = True
        Me.txt_PfNo.Size = New System.Drawing.Size(199, 22)
        Me.txt_PfNo.TabIndex = 1
        '
        'txt_EsiNo
        '
        Me.txt_EsiNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_EsiNo.CustomInputTypeString = Nothing
        Me.txt_EsiNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EsiNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EsiNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EsiNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_EMAIL
        Me.txt_EsiNo.IsValidated = False
        Me.txt_EsiNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EsiNo.Location = New System.Drawing.Point(88, 32)
        Me.txt_EsiNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EsiNo.MandatoryField = False
        Me.txt_EsiNo.MaxLength = 25
        Me.txt_EsiNo.Name = "txt_EsiNo"
        Me.txt_EsiNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_EsiNo.RegularExpression = Nothing
        Me.txt_EsiNo.RegularExpressionErrorMessage = Nothing
        Me.txt_EsiNo.ShowMessage = True
        Me.txt_EsiNo.Size = New System.Drawing.Size(199, 22)
        Me.txt_EsiNo.TabIndex = 1
        '
        'txt_PfOffice
        '
        Me.txt_PfOffice.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_PfOffice.CustomInputTypeString = Nothing
        Me.txt_PfOffice.DisabledBackColor = System.Drawing.Color.White
        Me.txt_PfOffice.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_PfOffice.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PfOffice.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_EMAIL
        Me.txt_PfOffice.IsValidated = False
        Me.txt_PfOffice.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PfOffice.Location = New System.Drawing.Point(87, 83)
        Me.txt_PfOffice.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PfOffice.MandatoryField = False
        Me.txt_PfOffice.MaxLength = 100
        Me.txt_PfOffice.Name = "txt_PfOffice"
        Me.txt_PfOffice.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_PfOffice.RegularExpression = Nothing
        Me.txt_PfOffice.RegularExpressionErrorMessage = Nothing
        Me.txt_PfOffice.ShowMessage = True
        Me.txt_PfOffice.Size = New System.Drawing.Size(200, 22)
        Me.txt_PfOffice.TabIndex = 3
        '
        'txt_EsiOffice
        '
        Me.txt_EsiOffice.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_EsiOffice.CustomInputTypeString = Nothing
        Me.txt_EsiOffice.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EsiOffice.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EsiOffice.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EsiOffice.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_EMAIL
        Me.txt_EsiOffice.IsValidated = False
        Me.txt_EsiOffice.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EsiOffice.Location = New System.Drawing.Point(88, 80)
        Me.txt_EsiOffice.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EsiOffice.MandatoryField = False
        Me.txt_EsiOffice.MaxLength = 100
        Me.txt_EsiOffice.Name = "txt_EsiOffice"
        Me.txt_EsiOffice.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PR_INTEGER
        Me.txt_EsiOffice.RegularExpression = Nothing
        Me.txt_EsiOffice.RegularExpressionErrorMessage = Nothing
        Me.txt_EsiOffice.ShowMessage = True
        Me.txt_EsiOffice.Size = New System.Drawing.Size(199, 22)
        Me.txt_EsiOffice.TabIndex = 3
        '
        'dtp_PfStartDate
        '
        Me.dtp_PfStartDate.CustomFormat = "dd/MM/yyyy"
        Me.dtp_PfStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_PfStartDate.Location = New System.Drawing.Point(87, 58)
        Me.dtp_PfStartDate.Name = "dtp_PfStartDate"
        Me.dtp_PfStartDate.Size = New System.Drawing.Size(101, 22)
        Me.dtp_PfStartDate.TabIndex = 2
        '
        'dtp_EsiStartDate
        '
        Me.dtp_EsiStartDate.CustomFormat = "dd/MM/yyyy"
        Me.dtp_EsiStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_EsiStartDate.Location = New System.Drawing.Point(88, 56)
        Me.dtp_EsiStartDate.Name = "dtp_EsiStartDate"
        Me.dtp_EsiStartDate.Size = New System.Drawing.Size(105, 22)
        Me.dtp_EsiStartDate.TabIndex = 2
        '
        'pnlPfConfig
        '
        Me.pnlPfConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPfConfig.Controls.Add(Me.Label7)
        Me.pnlPfConfig.Controls.Add(Me.Label12)
        Me.pnlPfConfig.Controls.Add(Me.dtp_PfStartDate)
        Me.pnlPfConfig.Controls.Add(Me.Label13)
        Me.pnlPfConfig.Controls.Add(Me.Label14)
        Me.pnlPfConfig.Controls.Add(Me.txt_PfOffice)
        Me.pnlPfConfig.Controls.Add(Me.ddl_PF)
        Me.pnlPfConfig.Controls.Add(Me.txt_PfNo)
        Me.pnlPfConfig.Location = New System.Drawing.Point(504, 42)
        Me.pnlPfConfig.Name = "pnlPfConfig"
        Me.pnlPfConfig.Size = New System.Drawing.Size(292, 112)
        Me.pnlPfConfig.TabIndex = 1
        '
        'pnlEsicConfig
        '
        Me.pnlEsicConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEsicConfig.Controls.Add(Me.Label15)
        Me.pnlEsicConfig.Controls.Add(Me.Label16)
        Me.pnlEsicConfig.Controls.Add(Me.dtp_EsiStartDate)
        Me.pnlEsicConfig.Controls.Add(Me.Label17)
        Me.pnlEsicConfig.Controls.Add(Me.txt_EsiOffice)
        Me.pnlEsicConfig.Controls.Add(Me.Label18)
        Me.pnlEsicConfig.Controls.Add(Me.txt_EsiNo)
        Me.pnlEsicConfig.Controls.Add(Me.ddl_ESI)
        Me.pnlEsicConfig.Location = New System.Drawing.Point(504, 156)
        Me.pnlEsicConfig.Name = "pnlEsicConfig"
        Me.pnlEsicConfig.Size = New System.Drawing.Size(292, 109)
        Me.pnlEsicConfig.TabIndex = 2
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.Label33)
        Me.pnlMain.Controls.Add(Me.Label32)
        Me.pnlMain.Controls.Add(Me.Label34)
        Me.pnlMain.Controls.Add(Me.Label11)
        Me.pnlMain.Controls.Add(Me.txt_Add2)
        Me.pnlMain.Controls.Add(Me.txt_Remarks)
        Me.pnlMain.Controls.Add(Me.txt_Add1)
        Me.pnlMain.Controls.Add(Me.LabelRemarks)
        Me.pnlMain.Controls.Add(Me.Label31)
        Me.pnlMain.Controls.Add(Me.txt_MobileNo)
        Me.pnlMain.Controls.Add(Me.Label35)
        Me.pnlMain.Controls.Add(Me.Label8)
        Me.pnlMain.Controls.Add(Me.txt_Pincode)
        Me.pnlMain.Controls.Add(Me.txt_email)
        Me.pnlMain.Controls.Add(Me.txt_Branch)
        Me.pnlMain.Controls.Add(Me.Label10)
        Me.pnlMain.Controls.Add(Me.ddl_Country)
        Me.pnlMain.Controls.Add(Me.ddl_City)
        Me.pnlMain.Controls.Add(Me.txt_PhoneNo)
        Me.pnlMain.Controls.Add(Me.ddl_State)
        Me.pnlMain.Controls.Add(Me.Label9)
        Me.pnlMain.Location = New System.Drawing.Point(8, 42)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(491, 223)
        Me.pnlMain.TabIndex = 0
        '
        'frm_BranchMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 302)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlEsicConfig)
        Me.Controls.Add(Me.pnlPfConfig)
        Me.Controls.Add(Me.grp_EmpCode)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BranchMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Branch/Location"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_EmpCode.ResumeLayout(False)
        Me.grp_EmpCode.PerformLayout()
        Me.pnlPfConfig.ResumeLayout(False)
        Me.pnlPfConfig.PerformLayout()
        Me.pnlEsicConfig.ResumeLayout(False)
        Me.pnlEsicConfig.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents txt_Branch As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txt_Pincode As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Add2 As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Add1 As CustomTextBox.CustomTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_NumericWidth As CustomTextBox.CustomTextBox
    Friend WithEvents txt_StartingNo As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Suffix As CustomTextBox.CustomTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_Prefix As CustomTextBox.CustomTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_padChar As CustomTextBox.CustomTextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents txt_Remarks As CustomTextBox.CustomTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_email As CustomTextBox.CustomTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_MobileNo As CustomTextBox.CustomTextBox
    Friend WithEvents txt_PhoneNo As CustomTextBox.CustomTextBox
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents ddl_Country As CustomComboBox
    Friend WithEvents ddl_State As CustomComboBox
    Friend WithEvents ddl_City As CustomComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents chk_AutoEmpCode As System.Windows.Forms.CheckBox
    Friend WithEvents grp_EmpCode As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ddl_PF As CustomComboBox
    Friend WithEvents ddl_ESI As CustomComboBox
    Friend WithEvents txt_PfNo As CustomTextBox.CustomTextBox
    Friend WithEvents txt_EsiNo As CustomTextBox.CustomTextBox
    Friend WithEvents txt_EsiOffice As CustomTextBox.CustomTextBox
    Friend WithEvents txt_PfOffice As CustomTextBox.CustomTextBox
    Friend WithEvents dtp_EsiStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_PfStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlEsicConfig As System.Windows.Forms.Panel
    Friend WithEvents pnlPfConfig As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
End Class
